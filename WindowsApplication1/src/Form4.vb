''' <summary>
''' Rebuilds the list from tags.txt every time the window becomes visible; Button1 drops the
''' selected line from the list and then overwrites the file with what the list still holds.
''' </summary>
Public Class Form4

    Private tagsPath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\SONotifier\tags.txt"

    Private Sub Form4_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged

        'LIST THE TAGS EACH TIME THE FORM IS OPENED
        If Me.Visible Then

            ListBox1.Items.Clear()

            If System.IO.File.Exists(tagsPath) Then
                ListBox1.Items.AddRange(System.IO.File.ReadAllLines(tagsPath))
            End If

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'REMOVE THE SELECTED TAG AND REWRITE THE FILE
        If ListBox1.SelectedIndex >= 0 Then

            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)

            ' The array is sized from the list after removal: three tags leave two, so Count - 1
            ' is 1 and the array has two slots; an emptied list gives an empty array and an empty
            ' file.
            Dim tags(ListBox1.Items.Count - 1) As String
            ListBox1.Items.CopyTo(tags, 0)
            System.IO.File.WriteAllLines(tagsPath, tags)

        End If

    End Sub
End Class
