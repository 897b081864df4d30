''' <summary>
''' Returns slot 3, so Form2's Load places this notice third from the bottom.
''' </summary>
Public Class Form6

    Protected Overrides ReadOnly Property Slot() As Integer
        Get
            Return 3
        End Get
    End Property

End Class
