Imports Microsoft.Office.Tools.Ribbon

''' <summary>
''' The start: Word creates it with its Application, then shows the ribbons it hands back.
''' </summary>
Public Class ThisAddIn
    Public ReadOnly Application As Microsoft.Office.Interop.Word.Application

    Public Sub New(ByVal application As Microsoft.Office.Interop.Word.Application)
        Me.Application = application
        Globals.ThisAddIn = Me
    End Sub

    Public Function CreateRibbonObjects() As RibbonBase()
        Globals.Ribbons.Ribbon1 = New Ribbon1()
        Return {Globals.Ribbons.Ribbon1}
    End Function
End Class

Friend NotInheritable Class Globals
    Friend Shared ThisAddIn As ThisAddIn
    Friend Shared ReadOnly Factory As New Microsoft.Office.Tools.Word.ApplicationFactory()
    Friend Shared ReadOnly Ribbons As New ThisRibbonCollection()
End Class

Friend NotInheritable Class ThisRibbonCollection
    Friend Ribbon1 As Ribbon1
End Class
