' Stand-in for the Office ribbon runtime (Microsoft.Office.Tools.Ribbon), which the add-in's host
' normally provides: the ribbon's controls as plain objects, with the calls a host needs to raise
' their Load, Close and Click events.
Namespace Microsoft.Office.Tools.Ribbon

    Public Class RibbonUIEventArgs
        Inherits EventArgs
    End Class

    Public Class RibbonControlEventArgs
        Inherits EventArgs
    End Class

    Public Class RibbonComponent
        Public Property Name As String
        Public Property Label As String

        ''' <summary>
        ''' These layout calls have empty bodies here, so suspending and resuming layout changes
        ''' nothing. In the Office ribbon runtime they hold back and then redo the layout of the
        ''' ribbon's controls.
        ''' </summary>
        Public Sub SuspendLayout()
        End Sub

        Public Sub ResumeLayout(ByVal performLayout As Boolean)
        End Sub

        Public Sub PerformLayout()
        End Sub
    End Class

    Public Class RibbonTab
        Inherits RibbonComponent
        Public ReadOnly Property Groups As New List(Of RibbonGroup)
    End Class

    Public Class RibbonGroup
        Inherits RibbonComponent
        Public ReadOnly Property Items As New List(Of RibbonComponent)
    End Class

    ''' <summary>A box and a button group hold their items as a group does.</summary>
    Public Class RibbonBox
        Inherits RibbonGroup
    End Class

    Public Class RibbonButtonGroup
        Inherits RibbonGroup
    End Class

    Public Class RibbonButton
        Inherits RibbonComponent
        Public Property Image As System.Drawing.Image
        Public Property ShowImage As Boolean
        Public Event Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs)

        Public Sub PerformClick()
            RaiseEvent Click(Me, New RibbonControlEventArgs())
        End Sub
    End Class

    Public Class RibbonEditBox
        Inherits RibbonComponent
        Public Property SizeString As String
        Public Property Text As String
    End Class

    Public Class RibbonDropDownItem
        Inherits RibbonComponent
    End Class

    Public Class RibbonDropDown
        Inherits RibbonComponent
        Public Property SizeString As String
        Public ReadOnly Property Items As New List(Of RibbonDropDownItem)
        ''' <summary>-1 while no item is chosen.</summary>
        Public Property SelectedItemIndex As Integer = -1
    End Class

    Public Class RibbonFactory
        Public Function CreateRibbonTab() As RibbonTab
            Return New RibbonTab()
        End Function

        Public Function CreateRibbonGroup() As RibbonGroup
            Return New RibbonGroup()
        End Function

        Public Function CreateRibbonBox() As RibbonBox
            Return New RibbonBox()
        End Function

        Public Function CreateRibbonButtonGroup() As RibbonButtonGroup
            Return New RibbonButtonGroup()
        End Function

        Public Function CreateRibbonButton() As RibbonButton
            Return New RibbonButton()
        End Function

        Public Function CreateRibbonEditBox() As RibbonEditBox
            Return New RibbonEditBox()
        End Function

        Public Function CreateRibbonDropDown() As RibbonDropDown
            Return New RibbonDropDown()
        End Function

        Public Function CreateRibbonDropDownItem() As RibbonDropDownItem
            Return New RibbonDropDownItem()
        End Function
    End Class

    Public Class RibbonBase
        Inherits System.ComponentModel.Component
        Public Event Load(ByVal sender As Object, ByVal e As RibbonUIEventArgs)
        Public Event Close(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New(ByVal factory As RibbonFactory)
            Me.Factory = factory
        End Sub

        Public ReadOnly Property Factory As RibbonFactory
        Public Property Name As String
        Public Property RibbonType As String
        Public ReadOnly Property Tabs As New List(Of RibbonTab)

        Public Sub PerformLoad()
            RaiseEvent Load(Me, New RibbonUIEventArgs())
        End Sub

        Public Sub PerformClose()
            RaiseEvent Close(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Tools.Word
    ''' <summary>The factory that Word's add-in runtime hands to the add-in's Globals.</summary>
    Public Class ApplicationFactory
        Private ReadOnly ribbonFactory As New Microsoft.Office.Tools.Ribbon.RibbonFactory()

        Public Function GetRibbonFactory() As Microsoft.Office.Tools.Ribbon.RibbonFactory
            Return ribbonFactory
        End Function
    End Class
End Namespace
