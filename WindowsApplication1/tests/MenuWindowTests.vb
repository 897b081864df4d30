''' <summary>
''' Clicks the tray menu items of Form1 and checks the windows they open. Add Tag appends lines to
''' the tags file and ignores empty text. View All Tags re-reads the file at each opening and
''' rewrites it when a tag is removed. Latest Questions builds one grid row per six history strings,
''' and About shows the name.
''' </summary>
Public Class MenuWindowTests
    Inherits FormsTest

    ''' <summary>
    ''' Form3 hides itself after each save, so it is shown again before every click.
    ''' </summary>
    Private Shared Sub Confirm(ByVal form As Form, ByVal button As Button)
        form.Show()
        button.PerformClick()
    End Sub

    <Fact>
    Public Sub AddTagAppendsALineAndSavesNoEmptyEntry()
        Dim main As WindowsApplication1.Form1 = StartMain()
        main.NewTagToolStripMenuItem.PerformClick()
        Dim addTag As WindowsApplication1.Form3 = Forms.Form3
        Assert.True(addTag.Visible)

        Confirm(addTag, addTag.Button1)
        ' Empty text skips the whole save, so not even the folder is created and the file is still
        ' missing.
        Assert.False(File.Exists(TagsFile))

        addTag.TextBox1.Text = "c#"
        Confirm(addTag, addTag.Button1)
        addTag.TextBox1.Text = "python"
        Confirm(addTag, addTag.Button1)

        Assert.Equal(New String() {"c#", "python"}, File.ReadAllLines(TagsFile))
    End Sub

    <Fact>
    Public Sub ViewAllTagsListsTheFileEachTimeAndRemovesTheSelectedTag()
        ' The file is seeded before Form4 opens, because Form4 reads it only when it becomes
        ' visible.
        Directory.CreateDirectory(Path.GetDirectoryName(TagsFile))
        File.WriteAllLines(TagsFile, New String() {"c#", "java"})
        Dim main As WindowsApplication1.Form1 = StartMain()
        main.RemoveTagToolStripMenuItem.PerformClick()
        Dim tags As WindowsApplication1.Form4 = Forms.Form4
        Assert.Equal(2, tags.ListBox1.Items.Count)

        ' Hiding and reopening raises VisibleChanged again, so the appended line must appear; the
        ' list is cleared first, so the three tags appear once each.
        tags.Hide()
        File.AppendAllText(TagsFile, "python" + Environment.NewLine)
        main.RemoveTagToolStripMenuItem.PerformClick()
        Assert.Equal(New Object() {"c#", "java", "python"}, tags.ListBox1.Items.Cast(Of Object)())

        ' Removing index 1, "java", must change both the list and the file, since the file is
        ' rewritten from the list.
        tags.ListBox1.SelectedIndex = 1
        tags.Button1.PerformClick()

        Assert.Equal(New Object() {"c#", "python"}, tags.ListBox1.Items.Cast(Of Object)())
        Assert.Equal(New String() {"c#", "python"}, File.ReadAllLines(TagsFile))
    End Sub

    <Fact>
    Public Sub LatestQuestionsShowsOneRowPerQuestionInForm1Order()
        Dim main As WindowsApplication1.Form1 = StartMain()
        For Each text As String In New String() {"c# - StackOverflow", "alice", "First", "http://q/1", "http://u/alice", "one",
                                                 "java - StackOverflow", "bob", "Second", "http://q/2", "http://u/bob", "two"}
            main.dataGridQueue.Enqueue(text)
        Next

        ' A second click must leave two rows, not four, because populateGrid clears the grid
        ' before adding.
        main.LatestQuestionsToolStripMenuItem.PerformClick()
        main.LatestQuestionsToolStripMenuItem.PerformClick()

        Dim latest As WindowsApplication1.Form8 = Forms.Form8
        Assert.True(latest.Visible)
        Assert.Equal(New String() {"Tag", "Author", "Title", "Question", "Author Page", "Summary"},
                     latest.DataGridView1.Columns.Cast(Of DataGridViewColumn)().Select(Function(column) column.HeaderText))
        ' Twelve queued strings make two rows of six.
        Assert.Equal(2, latest.DataGridView1.Rows.Count)
        Assert.Equal(New Object() {"java - StackOverflow", "bob", "Second", "http://q/2", "http://u/bob", "two"},
                     latest.DataGridView1.Rows(1).Cells.Cast(Of DataGridViewCell)().Select(Function(cell) cell.Value))
    End Sub

    <Fact>
    Public Sub AboutOpensWithNameAndVersion()
        Dim main As WindowsApplication1.Form1 = StartMain()

        main.AboutToolStripMenuItem.PerformClick()

        Dim about As WindowsApplication1.Form9 = Forms.Form9
        Assert.True(about.Visible)
        Assert.Equal("SO-Notifier", about.Label1.Text)
        ' About's second label must include whatever Form1's Label2 shows.
        Assert.Contains(main.Label2.Text, about.Label2.Text)
    End Sub

End Class
