' Stand-in for Word's object model (Microsoft.Office.Interop.Word): the open document and the
' text selected in it, kept up to date by the host that stands in for Word.
Namespace Microsoft.Office.Interop.Word

    Public Class Application
        Public Sub New(ByVal document As Document)
            ActiveDocument = document
        End Sub

        Public ReadOnly Property ActiveDocument As Document
        Public ReadOnly Property Selection As New Selection
    End Class

    Public Class Selection
        Public Property Text As String = ""
    End Class

    Public Class Document
        ''' <summary>Opens the file at fullName; an empty fullName gives a new, never-saved document.</summary>
        Public Sub New(ByVal fullName As String)
            If fullName.Length > 0 Then
                Me.FullName = System.IO.Path.GetFullPath(fullName)
                Path = System.IO.Path.GetDirectoryName(Me.FullName)
                Saved = True
            Else
                Me.FullName = "Document1"
                Path = ""
            End If
        End Sub

        ''' <summary>The folder the document was saved in; empty while it was never saved.</summary>
        Public ReadOnly Property Path As String
        Public ReadOnly Property FullName As String
        ''' <summary>False while the document has changes that are not saved.</summary>
        Public Property Saved As Boolean
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class Tables
        Private ReadOnly list As New List(Of Table)

        ''' <summary>Word counts tables from 1; a plain text document has none.</summary>
        Public Function Item(ByVal index As Integer) As Table
            Return list(index - 1)
        End Function
    End Class

    Public Class Table
    End Class
End Namespace
