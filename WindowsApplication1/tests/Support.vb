Imports System.Reflection

''' <summary>
''' Reaches the program's forms as the program does (its default instances) and raises the events
''' its handlers are wired to.
''' </summary>
Public MustInherit Class FormsTest
    Implements IDisposable

    Friend Shared ReadOnly Property Forms() As WindowsApplication1.My.MyProject.MyForms
        Get
            Return WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    Protected Shared ReadOnly Property TagsFile() As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "SONotifier", "tags.txt")
        End Get
    End Property

    ''' <summary>Form1 as it starts, with its timers stopped so that only the test ticks them.</summary>
    Protected Shared Function StartMain() As WindowsApplication1.Form1
        Dim main As WindowsApplication1.Form1 = Forms.Form1
        main.Show()
        main.Timer1.Stop()
        main.Timer2.Stop()
        main.Timer3.Stop()
        Return main
    End Function

    ''' <summary>Runs a private event handler such as Timer2_Tick.</summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {target, If(e, EventArgs.Empty)})
    End Sub

    Protected Shared Function Field(Of T)(ByVal target As Object, ByVal name As String) As T
        Return CType(target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target), T)
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Forms.Form1 = Nothing
        Forms.Form2 = Nothing
        Forms.Form3 = Nothing
        Forms.Form4 = Nothing
        Forms.Form5 = Nothing
        Forms.Form6 = Nothing
        Forms.Form8 = Nothing
        Forms.Form9 = Nothing
        If Directory.Exists(Path.GetDirectoryName(TagsFile)) Then Directory.Delete(Path.GetDirectoryName(TagsFile), True)
    End Sub

End Class
