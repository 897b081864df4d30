Imports System.Net

''' <summary>
''' Polls through Timer1 against the feed stand-in, which serves a question file the test writes.
''' </summary>
Public Class PollTests
    Inherits FormsTest

    ''' <summary>
    ''' The feed server reads this file again on every request, so appending a line publishes a
    ''' newer question.
    ''' </summary>
    Private ReadOnly questions As String = Path.GetTempFileName()
    Private ReadOnly main As WindowsApplication1.Form1

    Public Sub New()
        ' Port 0 picks a free port; every web request then goes through the server as a proxy, so
        ' the program's own feed URL reaches it.
        Dim server As Sockets.TcpListener = FeedServer.FeedServer.Start(questions, 0)
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" + CType(server.LocalEndpoint, IPEndPoint).Port.ToString())
        ' Sixteen questions per tag is one more than the server's 15-entry feed, so the oldest one
        ' is already out of the feed.
        For n As Integer = 1 To 16
            Ask("c#", n)
            Ask("python", 100 + n)
        Next
        main = StartMain()
    End Sub

    Private Sub Ask(ByVal tag As String, ByVal number As Integer)
        File.AppendAllText(questions, tag + "|" + number.ToString() + "|Title " + number.ToString() + "|user" + number.ToString() + "|Summary " + number.ToString() + vbLf)
    End Sub

    Private Sub Follow(ByVal ParamArray tags() As String)
        Directory.CreateDirectory(Path.GetDirectoryName(TagsFile))
        File.WriteAllLines(TagsFile, tags)
    End Sub

    ''' <summary>One Timer1 tick, waiting for the pass that it starts.</summary>
    Private Function Poll() As String()
        Raise(main, "Timer1_Tick")
        ' Timer1_Tick starts BackgroundWorker1; the message loop is kept running until the pass is
        ' no longer busy, then the queue is read.
        Do While main.BackgroundWorker1.IsBusy
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Dim queued As Queue(Of String) = Field(Of Queue(Of String))(main, "quesQueue")
        Dim strings() As String = queued.ToArray()
        ' Clearing the queue makes each Poll return only the strings of its own pass.
        queued.Clear()
        Return strings
    End Function

    <Fact>
    Public Sub FirstPassRecordsBaselineAndLaterPassQueuesOnlyNewQuestions()
        Follow("c#")
        ' The first pass only records what the feed already holds, so nothing is queued.
        Assert.Empty(Poll())

        Ask("c#", 17)
        Ask("python", 117)
        Ask("c#", 18)

        ' Newest first: 18, then 17. Python's 117 is skipped because only c# is followed, and the
        ' author uri is the users/ path with the name.
        Assert.Equal(New String() {
            "c#", "http://stackoverflow.com/questions/18", "user18", "http://stackoverflow.com/users/user18", "Title 18", "Summary 18",
            "c#", "http://stackoverflow.com/questions/17", "user17", "http://stackoverflow.com/users/user17", "Title 17", "Summary 17"}, Poll())
        ' With nothing new, a third pass queues nothing.
        Assert.Empty(Poll())
    End Sub

    <Fact>
    Public Sub QuestionSeenUnderAnotherTagLastPassIsNotQueuedAgain()
        Follow("c#", "python")
        Poll()
        Ask("c#", 50)
        ' Index 1 of each six strings is the question URL.
        Assert.Equal("http://stackoverflow.com/questions/50", Poll()(1))

        ' Question 50 now also shows under python, but it was seen under c# last pass, so only 51
        ' is queued: six strings.
        Ask("python", 50)
        Ask("python", 51)

        Dim queued() As String = Poll()
        Assert.Equal(6, queued.Length)
        Assert.Equal("python", queued(0))
        Assert.Equal("http://stackoverflow.com/questions/51", queued(1))
    End Sub

    <Fact>
    Public Sub OnlyTheFirstTenTagsArePolled()
        Dim tags As New List(Of String)
        For t As Integer = 1 To 10
            tags.Add("tag" + t.ToString())
            For n As Integer = 1 To 15
                Ask("tag" + t.ToString(), 1000 * t + n)
            Next
        Next
        tags.Add("c#")
        Follow(tags.ToArray())
        Poll()
        Ask("tag10", 10050)
        Ask("c#", 50)

        Dim queued() As String = Poll()

        Assert.Equal(New String() {"tag10", "http://stackoverflow.com/questions/10050"}, queued.Take(2))
        Assert.Equal(6, queued.Length)
    End Sub

    <Fact>
    Public Sub RemovedTagIsNoLongerPolled()
        Follow("c#", "python")
        Poll()
        ' Rewriting the tags file between passes drops python, so its new question 117 must not be
        ' queued.
        Follow("c#")
        Ask("python", 117)
        Ask("c#", 17)

        Dim queued() As String = Poll()

        Assert.Equal(6, queued.Length)
        Assert.Equal("http://stackoverflow.com/questions/17", queued(1))
    End Sub

    <Fact>
    Public Sub ShortFeedOrRepeatedTagCostsNoOtherTagItsBaselineOrSeenIds()
        ' With 3 questions, tiny's feed is shorter than 15 entries; c# is also listed twice.
        For n As Integer = 1 To 3
            Ask("tiny", 900 + n)
        Next
        Follow("tiny", "c#", "c#", "python")
        Poll()
        Ask("tiny", 904)
        Ask("python", 117)

        Dim queued() As String = Poll()

        ' Two questions give twelve strings, tiny's 904 and then python's 117, in tags-file order;
        ' the short feed and the repeated c# must not cost python its baseline.
        Assert.Equal(12, queued.Length)
        Assert.Equal(New String() {"tiny", "http://stackoverflow.com/questions/904", "user904"}, queued.Take(3))
        Assert.Equal(New String() {"python", "http://stackoverflow.com/questions/117", "user117"}, queued.Skip(6).Take(3))
    End Sub

    ''' <summary>
    ''' The question file is deleted after FormsTest has dropped the forms and the tags folder.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        File.Delete(questions)
    End Sub

End Class
