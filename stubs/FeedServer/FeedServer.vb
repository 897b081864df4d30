' Stand-in for the question site's feed server, which can't be reached here. It is not the real
' site: it serves /feeds/tag?tagnames=TAG&sort=newest as an Atom feed computed from a question
' file that it reads again on every request, and it listens on 127.0.0.1 only. SO-Notifier reaches
' it through the http_proxy environment variable, with no change to the program's URL.
'
' Question file: one line a question under one tag, oldest first:
'   tag|question number|title|author|summary
' A later line is a newer question, so appending a line adds a new question. The same number under
' two tags is the same question.
'
' Start: mono FeedServer.exe QUESTION_FILE PORT
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Public Module FeedServer

    Private Const ENTR_PER_TAG As Integer = 15
    Private ReadOnly firstQuestion As New DateTime(2026, 1, 1, 0, 0, 0, DateTimeKind.Utc)

    Public Sub Main(ByVal args() As String)

        Dim listener As TcpListener = Start(args(0), Integer.Parse(args(1)))
        Console.WriteLine("Serving " + args(0) + " on " + listener.LocalEndpoint.ToString())
        Threading.Thread.Sleep(Threading.Timeout.Infinite)

    End Sub

    ''' <summary>
    ''' Listens on the given port (0 picks a free one) and answers requests on a background thread.
    ''' </summary>
    Public Function Start(ByVal questionFile As String, ByVal port As Integer) As TcpListener

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim worker As New Threading.Thread(Sub() Serve(listener, questionFile))
        worker.IsBackground = True
        worker.Start()
        Return listener

    End Function

    Private Sub Serve(ByVal listener As TcpListener, ByVal questionFile As String)

        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream)
                ' Through a proxy the request line holds the whole URL; directly, only its path.
                Dim target As String = reader.ReadLine().Split(" "c)(1)
                Do While reader.ReadLine() <> ""
                Loop

                Dim url As New Uri(New Uri("http://localhost/"), target)
                Dim status As String = "404 Not Found"
                Dim body As String = ""
                If url.AbsolutePath = "/feeds/tag" Then
                    For Each pair As String In url.Query.TrimStart("?"c).Split("&"c)
                        If pair.StartsWith("tagnames=") Then
                            status = "200 OK"
                            body = Feed(questionFile, Uri.UnescapeDataString(pair.Substring(9)), url.AbsoluteUri)
                        End If
                    Next
                End If

                Dim content() As Byte = Text.Encoding.UTF8.GetBytes(body)
                Dim head() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " + status + vbCrLf +
                    "Content-Type: application/atom+xml; charset=utf-8" + vbCrLf +
                    "Content-Length: " + content.Length.ToString() + vbCrLf +
                    "Connection: close" + vbCrLf + vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(content, 0, content.Length)
            End Using
        Loop

    End Sub

    ''' <summary>
    ''' The tag's newest questions, newest first. The feed's own title, id and updated come before
    ''' the entries; its updated is that of the newest question.
    ''' </summary>
    Public Function Feed(ByVal questionFile As String, ByVal tag As String, ByVal feedId As String) As String

        Dim lines() As String = File.ReadAllLines(questionFile)
        Dim entries As New List(Of XElement)
        Dim updated As String = Stamp(0)

        For n As Integer = lines.Length - 1 To 0 Step -1
            Dim fields() As String = lines(n).Split("|"c)
            If fields.Length = 5 AndAlso fields(0) = tag AndAlso entries.Count < ENTR_PER_TAG Then
                If entries.Count = 0 Then updated = Stamp(n)
                entries.Add(<entry xmlns="http://www.w3.org/2005/Atom">
                                <id>http://stackoverflow.com/questions/<%= fields(1) %></id>
                                <title type="text"><%= fields(2) %></title>
                                <author>
                                    <name><%= fields(3) %></name>
                                    <uri>http://stackoverflow.com/users/<%= Uri.EscapeDataString(fields(3)) %></uri>
                                </author>
                                <updated><%= Stamp(n) %></updated>
                                <summary type="html"><%= fields(4) %></summary>
                            </entry>)
            End If
        Next

        Dim atom As XDocument = <?xml version="1.0" encoding="utf-8"?>
                                <feed xmlns="http://www.w3.org/2005/Atom">
                                    <title type="text">newest questions tagged <%= tag %> - Stack Overflow</title>
                                    <id><%= feedId %></id>
                                    <updated><%= updated %></updated>
                                    <%= entries %>
                                </feed>
        Return atom.Declaration.ToString() + vbLf + atom.ToString()

    End Function

    Private Function Stamp(ByVal line As Integer) As String

        Return firstQuestion.AddMinutes(line).ToString("yyyy-MM-ddTHH:mm:ssZ")

    End Function

End Module
