' Stand-in for the VSTO ribbon runtime (Microsoft.Office.Tools.Ribbon), written for this project: the
' ribbon is drawn by the host program, which can't be had here. Controls keep their properties and
' raise Click when the host stand-in clicks them.
Imports System.ComponentModel
Imports System.Drawing

Namespace Microsoft.Office.Tools.Ribbon

    Public Enum RibbonControlIdType
        Custom
        Office
    End Enum

    Public Class RibbonControlId
        Public Property ControlIdType As RibbonControlIdType = RibbonControlIdType.Custom
        Public Property OfficeId As String
    End Class

    Public Class RibbonControlEventArgs
        Inherits EventArgs

        Public Sub New(control As RibbonControl)
            Me.Control = control
        End Sub

        Public ReadOnly Property Control As RibbonControl
    End Class

    Public Delegate Sub RibbonControlEventHandler(sender As Object, e As RibbonControlEventArgs)

    Public MustInherit Class RibbonComponent
        Inherits Component

        Public Property Name As String
        Public Property Tag As Object

        ''' <summary>
        ''' These three layout calls do nothing in this stub; in VSTO they suspend, resume and force
        ''' the component's layout logic.
        ''' </summary>
        Public Sub SuspendLayout()
        End Sub

        Public Sub ResumeLayout(performLayout As Boolean)
        End Sub

        Public Sub PerformLayout()
        End Sub
    End Class

    Public MustInherit Class RibbonControl
        Inherits RibbonComponent

        Public Property Label As String
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property Image As Image
        Public Property ShowImage As Boolean
        Public Property ShowLabel As Boolean = True
        Public Property OfficeImageId As String
        Public Property ScreenTip As String
        Public Property SuperTip As String
        Public Property Description As String
        Public Property KeyTip As String
        ''' <summary>
        ''' A plain Integer here, where the VSTO ControlSize property takes the RibbonControlSize
        ''' enumeration from the Office core library.
        ''' </summary>
        Public Property ControlSize As Integer

        Public ReadOnly Property Id As String
            Get
                Return Name
            End Get
        End Property
    End Class

    ''' <summary>A control the user can click: Click is raised by PerformClick (the host's click).</summary>
    Public MustInherit Class RibbonClickable
        Inherits RibbonControl

        Public Event Click As RibbonControlEventHandler

        Public Overridable Sub PerformClick()
            RaiseEvent Click(Me, New RibbonControlEventArgs(Me))
        End Sub
    End Class

    Public Class RibbonButton
        Inherits RibbonClickable
    End Class

    Public Class RibbonToggleButton
        Inherits RibbonClickable

        Public Property Checked As Boolean

        Public Overrides Sub PerformClick()
            Checked = Not Checked
            MyBase.PerformClick()
        End Sub
    End Class

    Public Class RibbonCheckBox
        Inherits RibbonToggleButton
    End Class

    Public Class RibbonSplitButton
        Inherits RibbonClickable

        Public ReadOnly Property Items As IList(Of RibbonControl) = New List(Of RibbonControl)
        Public Property ButtonEnabled As Boolean = True
    End Class

    Public Class RibbonMenu
        Inherits RibbonControl

        Public ReadOnly Property Items As IList(Of RibbonControl) = New List(Of RibbonControl)
    End Class

    Public Class RibbonDropDownItem
        Inherits RibbonComponent

        Public Property Label As String
        Public Property Image As Image
    End Class

    Public Class RibbonGallery
        Inherits RibbonClickable

        Public ReadOnly Property Buttons As IList(Of RibbonButton) = New List(Of RibbonButton)
        Public ReadOnly Property Items As IList(Of RibbonDropDownItem) = New List(Of RibbonDropDownItem)
        Public Property ColumnCount As Integer
        Public Property RowCount As Integer
        Public Property SelectedItem As RibbonDropDownItem
    End Class

    Public Class RibbonSeparator
        Inherits RibbonControl
    End Class

    Public Class RibbonDialogLauncher
        Inherits RibbonComponent
    End Class

    Public Class RibbonGroup
        Inherits RibbonControl

        Public ReadOnly Property Items As IList(Of RibbonControl) = New List(Of RibbonControl)
        Public Property DialogLauncher As RibbonDialogLauncher

        Public Event DialogLauncherClick As RibbonControlEventHandler

        Public Sub PerformDialogLauncherClick()
            RaiseEvent DialogLauncherClick(Me, New RibbonControlEventArgs(Me))
        End Sub
    End Class

    Public Class RibbonTab
        Inherits RibbonControl

        Public ReadOnly Property Groups As IList(Of RibbonGroup) = New List(Of RibbonGroup)
        Public ReadOnly Property ControlId As New RibbonControlId
    End Class

    ''' <summary>Makes the ribbon's controls and keeps the ribbons made with it, for the ribbon collection.</summary>
    Public Class RibbonFactory
        Friend ReadOnly Ribbons As New List(Of RibbonBase)

        Public Function CreateRibbonTab() As RibbonTab
            Return New RibbonTab()
        End Function

        Public Function CreateRibbonGroup() As RibbonGroup
            Return New RibbonGroup()
        End Function

        Public Function CreateRibbonButton() As RibbonButton
            Return New RibbonButton()
        End Function

        Public Function CreateRibbonToggleButton() As RibbonToggleButton
            Return New RibbonToggleButton()
        End Function

        Public Function CreateRibbonCheckBox() As RibbonCheckBox
            Return New RibbonCheckBox()
        End Function

        Public Function CreateRibbonSplitButton() As RibbonSplitButton
            Return New RibbonSplitButton()
        End Function

        Public Function CreateRibbonMenu() As RibbonMenu
            Return New RibbonMenu()
        End Function

        Public Function CreateRibbonGallery() As RibbonGallery
            Return New RibbonGallery()
        End Function

        Public Function CreateRibbonDropDownItem() As RibbonDropDownItem
            Return New RibbonDropDownItem()
        End Function

        Public Function CreateRibbonGalleryItem() As RibbonDropDownItem
            Return New RibbonDropDownItem()
        End Function

        Public Function CreateRibbonSeparator() As RibbonSeparator
            Return New RibbonSeparator()
        End Function

        Public Function CreateRibbonDialogLauncher() As RibbonDialogLauncher
            Return New RibbonDialogLauncher()
        End Function
    End Class

    Public Class RibbonBase
        Inherits Component

        Public Sub New(factory As RibbonFactory)
            Me.Factory = factory
            factory.Ribbons.Add(Me)
        End Sub

        Public ReadOnly Property Factory As RibbonFactory
        Public ReadOnly Property Tabs As IList(Of RibbonTab) = New List(Of RibbonTab)
        Public Property Name As String
        Public Property RibbonType As String

        Public Sub SuspendLayout()
        End Sub

        Public Sub ResumeLayout(performLayout As Boolean)
        End Sub

        Public Sub PerformLayout()
        End Sub
    End Class

    ''' <summary>The add-in's typed ribbon holder (Globals.Ribbons): finds a ribbon made with its factory.</summary>
    Public MustInherit Class RibbonCollectionBase
        Private ReadOnly _factory As RibbonFactory

        Protected Sub New(factory As RibbonFactory)
            _factory = factory
        End Sub

        Protected Function GetRibbon(Of T As RibbonBase)() As T
            Return _factory.Ribbons.OfType(Of T)().FirstOrDefault()
        End Function
    End Class
End Namespace
