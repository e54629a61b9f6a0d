' Ribbon event handlers that each open a Windows Forms window, picking one of two windows by what
' WorkbookHelpers.AddInHelpers.GetKeyState(17) returns at the moment of the click. When that value
' is zero or more, the handler creates and shows its own form. When it is negative, every handler
' instead shows a MessageDialog carrying the clicked control's Tag, so one dialog type serves all
' buttons and tells them apart only by that Tag. Forms open modeless through Show, so each handler
' returns at once and every click opens a fresh instance. Only the toggle handler changes ribbon
' state, relabelling rbQYYC before its form opens.
Option Explicit On
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Partial Public Class ExcelToolsRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' Parameter e is the clicked control and m the event arguments, which no handler here reads. A
    ''' non-negative key-state result opens a new HelpForm.
    ''' </summary>
    Private Sub HandleSaveClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As HelpForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            C = New HelpForm
            C.Show()
        Else
            x = New MessageDialog
            ' e is typed Object, so Tag is looked up at run time through late binding, and the
            ' sender must expose a Tag member or the call raises a missing-member error. This Tag
            ' is the dialog's only clue to which button was clicked.
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same branching as HandleSaveClick; the non-negative branch opens ReportForm4.
    ''' </summary>
    Private Sub HandleExportClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim k As ReportForm4
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            k = New ReportForm4
            k.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens ExportForm2; the negative branch matches every other handler
    ''' in this class.
    ''' </summary>
    Private Sub HandlePrintClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim k As ExportForm2
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            k = New ExportForm2
            k.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens ImportForm.
    ''' </summary>
    Private Sub HandleRefreshClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As ImportForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            C = New ImportForm
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    Private Sub HandleToggleChanged(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As OptionsForm2
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' The label follows the toggle's current Checked value: checked gives the hide-steps
            ' text, unchecked gives the show-steps text. The relabel only runs in this branch, so
            ' after a toggle with a negative key-state result the control changes state but keeps
            ' its previous label until a later non-negative toggle.
            If Me.rbQYYC.Checked = True Then rbQYYC.Label = "隐藏操作步骤" Else rbQYYC.Label = "显示操作步骤"
            C = New OptionsForm2
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens AboutForm2.
    ''' </summary>
    Private Sub HandleFormatClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As AboutForm2
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            C = New AboutForm2
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens FormatForm.
    ''' </summary>
    Private Sub HandleSortClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As FormatForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            C = New FormatForm
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    Private Sub HandleFilterClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As FilterForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            C = New FilterForm
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens ChartForm2.
    ''' </summary>
    Private Sub HandleChartClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As ChartForm2
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            C = New ChartForm2
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    Private Sub HandleColorClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ColorForm is declared inside the branch, so the variable is scoped to this block;
            ' the window stays open after the handler returns.
            Dim C As New ColorForm
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens ExcelToolboxForm15.
    ''' </summary>
    Private Sub HandleSearchClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As ExcelToolboxForm15
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            C = New ExcelToolboxForm15
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens PrintForm.
    ''' </summary>
    Private Sub HandleImportClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim h As PrintForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            h = New PrintForm
            h.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens MacroForm.
    ''' </summary>
    Private Sub HandleMacroClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim h As MacroForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            h = New MacroForm
            h.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens LogForm.
    ''' </summary>
    Private Sub HandleLogClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As LogForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            C = New LogForm
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    Private Sub HandleProgressClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' As in HandleColorClick, the form variable lives only inside this branch.
            Dim C As New ProgressForm
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens TableForm.
    ''' </summary>
    Private Sub HandleTableClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim h As TableForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            h = New TableForm
            h.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub

    ''' <summary>
    ''' The non-negative branch opens SearchForm2; a negative result falls back to the
    ''' MessageDialog, as in every handler above.
    ''' </summary>
    Private Sub HandleAboutClick(ByVal e As System.Object, ByVal m As RibbonControlEventArgs)
        Dim C As SearchForm2
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            C = New SearchForm2
            C.Show()
        Else
            x = New MessageDialog
            x.Tag = e.Tag
            x.Show()
        End If
    End Sub
End Class
