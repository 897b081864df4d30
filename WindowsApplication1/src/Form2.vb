Public Class Form2

    ''' <summary>
    ''' Which notice this is, counted from the bottom of the screen. Form5 and Form6 stand above it.
    ''' </summary>
    Protected Overridable ReadOnly Property Slot() As Integer
        Get
            Return 1
        End Get
    End Property

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Location = New Point(area.Right - Me.Width, area.Bottom - Me.Height * Slot)

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        'OPEN THE QUESTION
        OpenInBrowser(id.Text)

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        'OPEN THE AUTHOR'S PAGE
        OpenInBrowser(authoruri.Text)

    End Sub

    Private Sub OpenInBrowser(ByVal address As String)

        ' Windows opens an address in the user's browser by itself; elsewhere xdg-open does.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", address)
        Else
            Process.Start(address)
        End If

    End Sub
End Class
