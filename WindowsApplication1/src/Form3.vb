''' <summary>
''' Saves non-empty text as a new line at the end of tags.txt in Documents\SONotifier, then clears
''' the box and hides the window; empty text does nothing and leaves no file.
''' </summary>
Public Class Form3

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'SAVE THE TAG WHERE FORM1 READS IT
        If TextBox1.Text <> "" Then

            Dim savePath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

            ' CreateDirectory leaves an existing folder alone, so the first save has a folder to
            ' append into.
            System.IO.Directory.CreateDirectory(savePath + "\SONotifier")
            System.IO.File.AppendAllText(savePath + "\SONotifier\tags.txt", TextBox1.Text + Environment.NewLine)

            TextBox1.Clear()
            Me.Hide()

        End If

    End Sub
End Class
