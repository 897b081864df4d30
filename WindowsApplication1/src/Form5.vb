''' <summary>
''' Returns slot 2, so Form2's Load places this notice second from the bottom.
''' </summary>
Public Class Form5

    Protected Overrides ReadOnly Property Slot() As Integer
        Get
            Return 2
        End Get
    End Property

End Class
