' Polls a per-tag question feed in the background and shows each newly seen question in one of
' three fading popup forms. Timer1 starts BackgroundWorker1, which reads up to MAX_TAG tags from
' tags.txt and loads each tag's feed. When a feed's first updated value differs from the one kept
' in oldTable, it queues entries whose ids are not in oldEntryId. After each run the kept values
' are rebuilt from the loaded documents, and then the documents are replaced. Timer2 moves queued
' questions into a free popup and into dataGridQueue on the UI thread, and Timer3 fades the popups
' in, holds them and fades them out. Option Compare Text makes the String = and <> comparisons
' below case-insensitive.
Option Compare Text

Public Class Form1

    ''' <summary>
    ''' Sizes both tagArray and xmlDoc, and tag slot s always loads into document s.
    ''' </summary>
    Private Const MAX_TAG As Integer = 10
    ''' <summary>
    ''' At most this many entries per feed are compared on a run and remembered for the next one.
    ''' </summary>
    Private Const ENTR_PER_TAG As Integer = 15
    ''' <summary>
    ''' Holds six strings per shown question in the order tag label, author name, title, id, author
    ''' uri, summary. Timer2 keeps it at no more than 126 strings, which is 21 questions.
    ''' </summary>
    Public dataGridQueue As New Queue(Of String)
    ''' <summary>
    ''' Filled on the worker thread and emptied by Timer2, six strings per question. Both sides lock
    ''' it.
    ''' </summary>
    Private quesQueue As New Queue(Of String)
    Private tagArray(MAX_TAG - 1) As String
    Private savePath As String
    ''' <summary>
    ''' Maps each escaped tag to the text of the first updated element from the previous run. A tag
    ''' with no entry here announces nothing on that run.
    ''' </summary>
    Private oldTable As New Hashtable
    ''' <summary>
    ''' Ids at entry indexes 1 to ENTR_PER_TAG of every tag's feed from the previous run only.
    ''' </summary>
    Private oldEntryId As New ArrayList
    Private xmlDoc(MAX_TAG - 1) As Xml.XmlDataDocument
    Private xmlNodeId, xmlNodeAuthorName, xmlNodeTitle, xmlNodeSummary, xmlNodeUri As Xml.XmlNodeList
    Private notify As New System.Media.SoundPlayer
    Private xmlEntryId As Xml.XmlNodeList
    Private arrInd As Integer
    Private objReader As System.IO.StreamReader
    ''' <summary>
    ''' Set to 1 while a popup fades in and to 0 once it has reached full opacity.
    ''' </summary>
    Private fade2Flag, fade5Flag, fade6Flag As Integer
    ''' <summary>
    ''' Running opacity for each popup, carried over from one showing to the next.
    ''' </summary>
    Private form2Opa, form5Opa, form6Opa As Double
    ''' <summary>
    ''' Timer3 ticks left before a popup starts fading out.
    ''' </summary>
    Private waitforFade2, waitforFade5, waitforFade6 As Integer

    Private Sub RemoveTagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveTagToolStripMenuItem.Click

        Form4.Visible = True
        Form4.BringToFront()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Timer2 plays this once for each question it shows.
        notify.Stream = My.Resources.notification
        Me.BringToFront()

        ' Each slot needs a document before the first run, because the worker loads into the
        ' existing ones.
        For i As Integer = 0 To xmlDoc.Length - 1
            xmlDoc(i) = New Xml.XmlDataDocument
        Next

        Timer1.Start()
        Timer2.Start()
        Timer3.Start()

    End Sub

    Private Sub NewTagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTagToolStripMenuItem.Click

        Form3.Visible = True
        Form3.BringToFront()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        'CHECK FOR UPDATES
        If Not (BackgroundWorker1.IsBusy) And My.Computer.Network.IsAvailable Then

            ' The IsBusy check allows only one run at a time, so the fields the worker uses are
            ' never shared by two runs.
            BackgroundWorker1.RunWorkerAsync()

        End If

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' Any failing statement, such as a feed that cannot be loaded, is skipped and the run goes
        ' on.
        On Error Resume Next

        savePath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        arrInd = 0
        ' The array is cleared on every run, so a tag taken out of tags.txt drops out of polling.
        Array.Clear(tagArray, 0, tagArray.Length)

        If System.IO.Directory.Exists(savePath + "\SONotifier") Then

            If System.IO.File.Exists(savePath + "\SONotifier\tags.txt") Then

                'get the tags from the file

                objReader = New System.IO.StreamReader(savePath + "\SONotifier\tags.txt")

                Do Until objReader.Peek = -1

                    ' Only the first MAX_TAG lines become tags, and later lines are read and
                    ' dropped. Each tag is escaped for the query string, so oldTable is keyed by
                    ' the escaped form.
                    If arrInd < MAX_TAG Then

                        tagArray(arrInd) = Uri.EscapeDataString(objReader.ReadLine())

                        arrInd += 1

                    Else

                        objReader.ReadLine()

                    End If

                Loop

                objReader.Close()

                objReader.Dispose()

            End If

        End If

        ' Times the whole run, and the result is printed at the end.
        Dim startTime As DateTime = Now

        For s As Integer = 0 To tagArray.Length - 1 'dims are max number of tags

            If tagArray(s) <> vbNullString Then

                If My.Computer.Network.IsAvailable Then

                    ' With no resolver, external resources named inside the document are not
                    ' fetched while it loads.
                    xmlDoc(s).XmlResolver = Nothing
                    xmlDoc(s).Load("http://stackoverflow.com/feeds/tag?tagnames=" + tagArray(s) + "&sort=newest")

                    ' A tag seen for the first time, or one whose previous document had no updated
                    ' element, has no key yet. This run only records its baseline and announces
                    ' nothing.
                    If oldTable.Contains(tagArray(s)) Then

                        ' If the first updated element matches the value from the previous run,
                        ' the entries are not scanned at all.
                        If Not oldTable(tagArray(s)) = xmlDoc(s).GetElementsByTagName("updated").Item(0).InnerText Then

                            xmlNodeId = xmlDoc(s).GetElementsByTagName("id")
                            xmlNodeAuthorName = xmlDoc(s).GetElementsByTagName("name")
                            xmlNodeUri = xmlDoc(s).GetElementsByTagName("uri")
                            xmlNodeTitle = xmlDoc(s).GetElementsByTagName("title")
                            xmlNodeSummary = xmlDoc(s).GetElementsByTagName("summary")

                            ' Each entry k sits at index k in the id and title lists but at k-1 in
                            ' the name, uri and summary lists, because the id and title lists
                            ' start with one element outside the entries.
                            ' A feed with fewer entries is walked only as far as it goes.
                            For k As Integer = 1 To Math.Min(ENTR_PER_TAG, xmlNodeId.Count - 1)

                                ' An entry is announced on the first run where its id appears
                                ' within the first ENTR_PER_TAG entries of a changed feed and was
                                ' absent on the previous run.
                                If Not oldEntryId.Contains(xmlNodeId(k).InnerText) Then

                                    ' Timer2 takes questions out on the UI thread, so the six strings
                                    ' go in under the queue's lock.
                                    SyncLock quesQueue
                                        quesQueue.Enqueue(Uri.UnescapeDataString(tagArray(s)))
                                        quesQueue.Enqueue(xmlNodeId(k).InnerText)
                                        quesQueue.Enqueue(xmlNodeAuthorName(k - 1).InnerText)
                                        quesQueue.Enqueue(xmlNodeUri(k - 1).InnerText)
                                        quesQueue.Enqueue(xmlNodeTitle(k).InnerText)
                                        quesQueue.Enqueue(xmlNodeSummary(k - 1).InnerText)
                                    End SyncLock

                                    ' Writes each queued id to the console as a trace.
                                    Console.WriteLine(xmlNodeId(k).InnerText)

                                End If

                            Next

                        End If

                    End If

                End If

            End If

        Next

        ' Both updates read the documents loaded above, so they must run before clearXmlDocArray
        ' replaces them.
        updateOldHashTable()
        updateOldEntryId()
        clearXmlDocArray()

        Dim elapsedTime As TimeSpan = Now - startTime

        Console.WriteLine(elapsedTime.ToString())

    End Sub

    ''' <summary>
    ''' If a tag's document has no updated element, its Add statement fails and is skipped. That tag
    ''' is then treated as new on the next run.
    ''' </summary>
    Private Sub updateOldHashTable()

        ' A failing statement is skipped here too, so one bad tag does not end the loop for the rest.
        On Error Resume Next

        ' Rebuilt from scratch, so tags no longer listed lose their stored values.
        oldTable.Clear()

        For t As Integer = 0 To tagArray.Length - 1

            If tagArray(t) <> vbNullString Then

                ' Hashtable.Add throws on a key already present, so a tag listed twice in tags.txt
                ' keeps its first value.
                oldTable.Add(tagArray(t), xmlDoc(t).GetElementsByTagName("updated").Item(0).InnerText)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the id list from indexes 1 to ENTR_PER_TAG of each tag's id list. Index 0 is passed
    ''' over, matching the worker's indexing.
    ''' </summary>
    Private Sub updateOldEntryId()

        ' A feed with fewer entries, or none, is skipped past without ending the loop.
        On Error Resume Next

        oldEntryId.Clear()

        For e As Integer = 0 To tagArray.Length - 1

            If tagArray(e) <> vbNullString Then

                xmlEntryId = xmlDoc(e).GetElementsByTagName("id")

                For f As Integer = 1 To ENTR_PER_TAG

                    oldEntryId.Add(xmlEntryId.Item(f).InnerText)

                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Gives every slot an empty document, so the next run loads fresh and no entries from this run
    ''' linger.
    ''' </summary>
    Private Sub clearXmlDocArray()

        Array.Clear(xmlDoc, 0, xmlDoc.Length)

        For i As Integer = 0 To xmlDoc.Length - 1
            xmlDoc(i) = New Xml.XmlDataDocument
        Next

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        ' quesQueue holds six strings per question in this order: tag, id, author name, author
        ' uri, title, summary. Each branch must dequeue all six in that order.
        ' The worker adds questions on its own thread, so they are taken out under the queue's lock.
        SyncLock quesQueue
            ' Popups are tried in the order Form2, Form5, Form6. If all three are visible, the
            ' question stays queued until Timer3 hides one.
            If quesQueue.Count > 0 Then
                If Not Form2.Visible Then
                    ' The form starts nearly transparent. Timer3 then sets its opacity from
                    ' form2Opa, which carries on from its last value.
                    Form2.Opacity = 0.01
                    fade2Flag = 1
                    Form2.Visible = True
                    Form2.Label1.Text = quesQueue.Dequeue() + " - StackOverflow"
                    Form2.id.Text = quesQueue.Dequeue()
                    Form2.LinkLabel3.Text = quesQueue.Dequeue()
                    Form2.authoruri.Text = quesQueue.Dequeue()
                    Form2.LinkLabel2.Text = quesQueue.Dequeue()
                    Form2.summary.Text = quesQueue.Dequeue()

                    ' Trace: at 120 strings nothing is dropped and six are added, giving 126. At
                    ' 126 the oldest six go first, so the queue stays at 126.
                    If dataGridQueue.Count > 120 Then
                        For i As Integer = 1 To 6
                            dataGridQueue.Dequeue()
                        Next
                    End If
                    ' The stored order differs from quesQueue's order, with author name and title
                    ' placed before id.
                    dataGridQueue.Enqueue(Form2.Label1.Text)
                    dataGridQueue.Enqueue(Form2.LinkLabel3.Text)
                    dataGridQueue.Enqueue(Form2.LinkLabel2.Text)
                    dataGridQueue.Enqueue(Form2.id.Text)
                    dataGridQueue.Enqueue(Form2.authoruri.Text)
                    dataGridQueue.Enqueue(Form2.summary.Text)

                    notify.Play()

                ElseIf Not Form5.Visible Then
                    ' Restarts Form2's hold countdown so the older popup stays up for another 140
                    ' Timer3 ticks. If Form2 was already fading out, its fade pauses at the
                    ' current opacity until the count runs down again.
                    waitforFade2 = 140
                    Form5.Opacity = 0.01
                    fade5Flag = 1
                    Form5.Visible = True
                    Form5.Label1.Text = quesQueue.Dequeue() + " - StackOverflow"
                    Form5.id.Text = quesQueue.Dequeue()
                    Form5.LinkLabel3.Text = quesQueue.Dequeue()
                    Form5.authoruri.Text = quesQueue.Dequeue()
                    Form5.LinkLabel2.Text = quesQueue.Dequeue()
                    Form5.summary.Text = quesQueue.Dequeue()

                    If dataGridQueue.Count > 120 Then
                        For i As Integer = 1 To 6
                            dataGridQueue.Dequeue()
                        Next
                    End If
                    dataGridQueue.Enqueue(Form5.Label1.Text)
                    dataGridQueue.Enqueue(Form5.LinkLabel3.Text)
                    dataGridQueue.Enqueue(Form5.LinkLabel2.Text)
                    dataGridQueue.Enqueue(Form5.id.Text)
                    dataGridQueue.Enqueue(Form5.authoruri.Text)
                    dataGridQueue.Enqueue(Form5.summary.Text)

                    notify.Play()

                ElseIf Not Form6.Visible Then
                    ' Restarts the holds of both older popups, in the same way as the Form5 branch
                    ' does for Form2.
                    waitforFade2 = 140
                    waitforFade5 = 140
                    Form6.Opacity = 0.01
                    fade6Flag = 1
                    Form6.Visible = True
                    Form6.Label1.Text = quesQueue.Dequeue() + " - StackOverflow"
                    Form6.id.Text = quesQueue.Dequeue()
                    Form6.LinkLabel3.Text = quesQueue.Dequeue()
                    Form6.authoruri.Text = quesQueue.Dequeue()
                    Form6.LinkLabel2.Text = quesQueue.Dequeue()
                    Form6.summary.Text = quesQueue.Dequeue()

                    If dataGridQueue.Count > 120 Then
                        For i As Integer = 1 To 6
                            dataGridQueue.Dequeue()
                        Next
                    End If
                    dataGridQueue.Enqueue(Form6.Label1.Text)
                    dataGridQueue.Enqueue(Form6.LinkLabel3.Text)
                    dataGridQueue.Enqueue(Form6.LinkLabel2.Text)
                    dataGridQueue.Enqueue(Form6.id.Text)
                    dataGridQueue.Enqueue(Form6.authoruri.Text)
                    dataGridQueue.Enqueue(Form6.summary.Text)

                    notify.Play()

                End If

            End If
        End SyncLock

        ' Runs on every tick, so the main form is kept hidden whether or not a question was shown.
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Each popup goes through three phases. It fades in by 0.05 per tick while its flag is 1,
    ''' which takes 20 ticks from 0. It then holds for 140 ticks, then fades out by 0.05 per tick
    ''' until it is hidden.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        If Form2.Visible Then
            If fade2Flag = 1 Then
                form2Opa += 0.05
                Form2.Opacity = form2Opa
                ' The form holds Opacity within 0 to 1, so a running sum that passes 1 still ends
                ' the fade-in.
                If Form2.Opacity = 1 Then
                    fade2Flag = 0
                    waitforFade2 = 140
                End If
            End If

            If fade2Flag = 0 Then
                ' Fading out begins only after the countdown reaches zero. Timer2 can push it back
                ' to 140 when a newer popup appears.
                If waitforFade2 = 0 Then
                    form2Opa -= 0.05
                    Form2.Opacity = form2Opa
                Else
                    waitforFade2 -= 1
                End If
            End If

            ' Hiding the form frees this slot for Timer2's next question.
            If Form2.Opacity = 0 Then
                Form2.Visible = False
            End If
        End If

        ' Same phases as Form2, with Form5's own flag, opacity and countdown.
        If Form5.Visible Then
            If fade5Flag = 1 Then
                form5Opa += 0.05
                Form5.Opacity = form5Opa
                If Form5.Opacity = 1 Then
                    fade5Flag = 0
                    waitforFade5 = 140
                End If
            End If

            If fade5Flag = 0 Then
                If waitforFade5 = 0 Then
                    form5Opa -= 0.05
                    Form5.Opacity = form5Opa
                Else
                    waitforFade5 -= 1
                End If
            End If

            If Form5.Opacity = 0 Then
                Form5.Visible = False
            End If
        End If

        ' Same phases as Form2, with Form6's own flag, opacity and countdown.
        If Form6.Visible Then
            If fade6Flag = 1 Then
                form6Opa += 0.05
                Form6.Opacity = form6Opa
                If Form6.Opacity = 1 Then
                    fade6Flag = 0
                    waitforFade6 = 140
                End If
            End If

            If fade6Flag = 0 Then
                If waitforFade6 = 0 Then
                    form6Opa -= 0.05
                    Form6.Opacity = form6Opa
                Else
                    waitforFade6 -= 1
                End If
            End If

            If Form6.Opacity = 0 Then
                Form6.Visible = False
            End If
        End If

    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

    End Sub

    Private Sub LatestQuestionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LatestQuestionsToolStripMenuItem.Click

        ' populateGrid is called on every open, before the form is made visible.
        Form8.populateGrid()
        Form8.Visible = True
        Form8.BringToFront()

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        Form9.Visible = True
        Form9.BringToFront()

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
