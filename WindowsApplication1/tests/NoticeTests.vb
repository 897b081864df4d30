Imports System.Reflection

''' <summary>
''' Puts questions straight into Form1's private queue and ticks Form1's timers by hand, to check
''' how notices are filled, shown, faded and linked.
''' </summary>
Public Class NoticeTests
    Inherits FormsTest

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets a fresh Form1 with its timers
    ''' stopped.
    ''' </summary>
    Private ReadOnly main As WindowsApplication1.Form1 = StartMain()

    ''' <summary>Queues a question as a pass does: tag, id, author name, author uri, title, summary.</summary>
    Private Sub Queue(ByVal tag As String, ByVal number As Integer)
        ' Writes six strings per question in the order a poll pass queues them; the notice labels
        ' and the history each use a different order.
        Dim queued As Queue(Of String) = Field(Of Queue(Of String))(main, "quesQueue")
        For Each text As String In New String() {tag, "http://q/" + number.ToString(), "user" + number.ToString(), "http://u/" + number.ToString(), "Title " + number.ToString(), "Summary " + number.ToString()}
            queued.Enqueue(text)
        Next
    End Sub

    <Fact>
    Public Sub QueuedQuestionsFillTheFreeNoticesInTurnAndEnterTheHistory()
        Queue("c#", 1)
        Queue("java", 2)
        Queue("python", 3)

        ' Form2, Form5 and Form6 are slots 1 to 3, and each tick must fill the next of them in
        ' turn.
        Dim notices() As WindowsApplication1.Form2 = {Forms.Form2, Forms.Form5, Forms.Form6}
        For n As Integer = 1 To 3
            Raise(main, "Timer2_Tick")
            Dim notice As WindowsApplication1.Form2 = notices(n - 1)
            Assert.True(notice.Visible)
            ' Label1 gets the tag plus " - StackOverflow"; the title goes on LinkLabel2 and the
            ' author name on LinkLabel3.
            Assert.Equal(New String() {New String() {"c#", "java", "python"}(n - 1) + " - StackOverflow", "Title " & n, "user" & n, "http://q/" & n, "http://u/" & n, "Summary " & n},
                         New String() {notice.Label1.Text, notice.LinkLabel2.Text, notice.LinkLabel3.Text, notice.id.Text, notice.authoruri.Text, notice.summary.Text})
        Next
        ' The ticks also hide the splash Form1 that StartMain showed.
        Assert.False(main.Visible)

        ' History order is label text, author, title, id, author uri, summary; three questions
        ' give 3 x 6 = 18 strings.
        Assert.Equal(New String() {"c# - StackOverflow", "user1", "Title 1", "http://q/1", "http://u/1", "Summary 1"}, main.dataGridQueue.Take(6))
        Assert.Equal(18, main.dataGridQueue.Count)
    End Sub

    <Fact>
    Public Sub TickWaitsForAQuestionThatIsStillBeingQueued()
        Dim queued As Queue(Of String) = Field(Of Queue(Of String))(main, "quesQueue")
        ' Set once three of the six strings are in, while the worker still holds the queue's lock
        ' for another 300 ms.
        Dim halfQueued As New Threading.ManualResetEvent(False)
        Dim worker As New Threading.Thread(
            Sub()
                SyncLock queued
                    queued.Enqueue("c#")
                    queued.Enqueue("http://q/1")
                    queued.Enqueue("user1")
                    halfQueued.Set()
                    Threading.Thread.Sleep(300)
                    queued.Enqueue("http://u/1")
                    queued.Enqueue("Title 1")
                    queued.Enqueue("Summary 1")
                End SyncLock
            End Sub)
        worker.Start()
        halfQueued.WaitOne()

        ' The tick must wait until the worker releases the queue and then take the whole question;
        ' reading only the three strings already there would leave the queue out of step.
        Raise(main, "Timer2_Tick")

        Assert.Equal("Summary 1", Forms.Form2.summary.Text)
        Assert.Empty(queued)
        worker.Join()
    End Sub

    <Fact>
    Public Sub Timer3FadesANoticeInHoldsItFadesItOutAndHidesIt()
        Queue("c#", 1)
        Raise(main, "Timer2_Tick")
        Dim notice As WindowsApplication1.Form2 = Forms.Form2

        Dim ticks As Integer = 0
        ' Fade-in must reach full opacity in about 20 ticks, roughly 0.05 a tick; the cap of 40
        ' stops the loop if it never does.
        Do While notice.Opacity < 1 AndAlso ticks < 40
            Raise(main, "Timer3_Tick")
            ticks += 1
        Loop
        Assert.InRange(ticks, 19, 21)

        ' A further 139 ticks must still leave the notice fully opaque, so it holds at least that
        ' long.
        For hold As Integer = 1 To 139
            Raise(main, "Timer3_Tick")
        Next
        Assert.Equal(1.0, notice.Opacity)

        ticks = 0
        ' Fade-out must then take about 20 ticks and end with the notice hidden at opacity 0.
        Do While notice.Visible AndAlso ticks < 40
            Raise(main, "Timer3_Tick")
            ticks += 1
        Loop
        Assert.InRange(ticks, 19, 22)
        Assert.Equal(0.0, notice.Opacity)
    End Sub

    <Fact>
    Public Sub NoticeLinksOpenTheQuestionAndTheAuthorsPage()
        ' A fake xdg-open put first on PATH appends each address it receives to a temp file,
        ' showing what OpenInBrowser passes on the Unix branch.
        Dim opened As String = Path.GetTempFileName()
        Dim bin As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(bin)
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" + vbLf + "echo ""$1"" >> '" + opened + "'" + vbLf)
        Process.Start("chmod", "+x " + Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin + ":" + oldPath)
        Try
            Queue("c#", 7)
            Raise(main, "Timer2_Tick")
            Dim notice As WindowsApplication1.Form2 = Forms.Form2

            Dim links() As LinkLabel = {notice.LinkLabel2, notice.LinkLabel3}
            For n As Integer = 1 To 2
                ' OnLinkClicked is protected, so reflection raises LinkClicked with the label's
                ' first link, as a real click would.
                GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(links(n - 1), New Object() {New LinkLabelLinkClickedEventArgs(links(n - 1).Links(0))})
                Dim waited As Integer = 0
                ' xdg-open runs as its own process, so the file is polled for up to 100 x 50 ms =
                ' 5 s until the n-th address appears.
                Do While File.ReadAllLines(opened).Length < n AndAlso waited < 100
                    Threading.Thread.Sleep(50)
                    waited += 1
                Loop
            Next
            Assert.Equal(New String() {"http://q/7", "http://u/7"}, File.ReadAllLines(opened))
        Finally
            ' PATH is put back even if an assertion fails, so later tests see the original value.
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

End Class
