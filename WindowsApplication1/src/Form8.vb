Public Class Form8

    Public Sub populateGrid()

        DataGridView1.Rows.Clear()

        ' Form1 keeps six strings per question: label text, author name, title, id, author uri,
        ' summary. Each question is one row, its strings in that order.
        Dim history() As String = Form1.dataGridQueue.ToArray()

        For i As Integer = 0 To history.Length - 6 Step 6
            DataGridView1.Rows.Add(history(i), history(i + 1), history(i + 2), history(i + 3), history(i + 4), history(i + 5))
        Next

    End Sub
End Class
