''' <summary>
''' Checks Form1 as it first shows: a splash with the name and a picture, a tray icon carrying the
''' five-item menu, and Timer2 at 6 seconds, whose first tick hides the splash. Also checks that
''' Exit disposes Form1.
''' </summary>
Public Class StartTests
    Inherits FormsTest

    <Fact>
    Public Sub SplashShowsTrayMenuAndHidesOnFirstTimer2Tick()
        ' Uses Form1 directly rather than StartMain, so Timer2 is still enabled when it is
        ' checked.
        Dim main As WindowsApplication1.Form1 = Forms.Form1
        main.Show()

        Assert.True(main.Visible)
        Assert.True(main.Timer2.Enabled)
        Assert.Equal(6000, main.Timer2.Interval)
        Assert.Equal("SO-Notifier", main.Label1.Text)
        Assert.NotNull(main.PictureBox1.Image)
        Assert.True(main.NotifyIcon1.Visible)
        Assert.NotNull(main.NotifyIcon1.Icon)
        Assert.Same(main.ContextMenuStrip1, main.NotifyIcon1.ContextMenuStrip)
        Assert.Equal(New String() {"Add Tag", "View All Tags", "Latest Questions", "About", "Exit"},
                     main.ContextMenuStrip1.Items.Cast(Of ToolStripItem)().Select(Function(item) item.Text))

        Raise(main, "Timer2_Tick")

        Assert.False(main.Visible)
    End Sub

    <Fact>
    Public Sub ExitClosesForm1()
        Dim main As WindowsApplication1.Form1 = StartMain()

        main.ExitToolStripMenuItem.PerformClick()

        Assert.True(main.IsDisposed)
    End Sub

End Class
