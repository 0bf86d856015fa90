''' <summary>
''' Keeps a table of the document.
''' </summary>
Public Class TableSerializing
    Dim table As Microsoft.Office.Interop.Word.Table

    Public Sub New(ByVal table As Microsoft.Office.Interop.Word.Table)
        Me.table = table
    End Sub
End Class
