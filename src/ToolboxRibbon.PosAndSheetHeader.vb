' Ribbon callbacks for an Excel add-in, plus a lookup that finds a gallery button's index by name.
' Each Show handler first checks GetKeyState(17): a negative result opens a MessageDialog, and
' otherwise the handler opens its own form, usually handing it the clicked control's Tag.
' FormatSheetHeader reformats the whole active sheet and writes range addresses into cells A1 and
' A2. It then freezes panes and records the sheet's name in SheetHelpers.RangeHelper, along with
' whether a new sheet was added.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools.Ribbon
Imports WorkbookHelpers

Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' Linear search that returns the index of the first button whose Name equals Name exactly, or
    ''' -1 when there is no match or the gallery has no buttons. For example, with buttons named A,
    ''' B, B, searching for B returns 1.
    ''' </summary>
    Public Function POS(ByVal RG As RibbonGallery, ByVal Name As String) As Integer
        Dim I, J, N As Integer
        POS = -1
        J = 0
        N = RG.Buttons.Count - 1
        For I = 0 To N
            If Name = RG.Buttons(I).Name Then
                ' The GoTo leaves the loop at the first match, so later duplicates never overwrite
                ' J.
                J = I : GoTo K
            End If
        Next
        GoTo L
K:      POS = J
L:
    End Function

    Private Sub ShowTaggedDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        ' A negative key state diverts every handler in this class to MessageDialog instead of its
        ' normal form.
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim F As New MessageDialog
            F.Tag = sender.Tag
            F.Show()
        Else
            ' 报数值赋值 is called with the new form and this ribbon before the form is shown.
            Dim F As New TaggedItem
            F.Tag = sender.Tag
            报数值赋值(F, Me)
            F.Show()
        End If
    End Sub

    Private Sub ShowAboutForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim F As New MessageDialog
            ' Unlike the other handlers, the MessageDialog here gets no Tag.
            F.Show()
        Else
            Dim F As New About
            F.Tag = sender.Tag
            F.Show()
        End If
    End Sub

    Private Sub ShowInfoForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim F As New MessageDialog
            F.Tag = sender.Tag
            F.Show()
        Else
            Dim F As New InfoForm2
            F.Tag = sender.Tag
            F.Show()
        End If
    End Sub

    Private Sub ShowPanelDialog(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim F As New MessageDialog
            F.Tag = sender.Tag
            F.Show()
        Else
            Dim F As New TaggedPanel
            F.Tag = sender.Tag
            F.Show()
        End If
    End Sub

    Private Sub FormatSheetHeader(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        Dim RowCount, ColCount As Integer
        Dim Added As Boolean
        Dim App As Excel.Application
        Dim Rg As Excel.Range
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim F As New MessageDialog
            F.Tag = sender.Tag
            F.Show()
            Exit Sub
        End If
        Try
            ' Stops with a message when no workbook is open, because all later steps use the
            ' active sheet.
            If AddInHelpers._excelApp.Workbooks.Count = 0 Then
                MsgBox("", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
            Added = False
            App = AddInHelpers._excelApp
            App.ScreenUpdating = False
            ' The full grid size bounds the addresses written below; for example, a grid of
            ' 1048576 rows by 16384 columns gives "A3:XFD1048576".
            RowCount = App.Cells.Rows.Count
            ColCount = App.Cells.Columns.Count
            If CallByName(CallByName(App.ActiveSheet, "", CallType.Get), "", CallType.Get) <> "" Then
                If CallByName(App.Cells(1, 1), "", CallType.Get) = "" & RowCount & "" Then
                    ' A new sheet is added only when both checks pass, and Added tells RecordSheet
                    ' that this happened.
                    App.Worksheets.Add()
                    Added = True
                End If
            End If
            Rg = App.Cells
            Rg.Font.Name = ""
            Rg.Locked = False
            Rg.NumberFormatLocal = ""
            Rg.ColumnWidth = 22
            CallByName(CallByName(Rg.Rows(""), "", CallType.Get), "", CallType.Let, 5)
            CallByName(Rg.Rows(""), "", CallType.Let, 25)
            CallByName(Rg.Rows(""), "", CallType.Let, True)
            Rg = Nothing
            CallByName(App.Cells(1, 1), "", CallType.Let, "" & App.Range(App.Cells(3, 1), App.Cells(RowCount, ColCount)).Address(False, False, Excel.XlReferenceStyle.xlA1) & "")
            CallByName(App.Cells(2, 1), "", CallType.Let, "" & App.Range(App.Cells(3, 1), App.Cells(RowCount, 1)).Address(False, False, Excel.XlReferenceStyle.xlA1) & "")
            ' The second range covers at most 100 columns once the grid is wider than 255 columns.
            ' For example, 16384 columns gives 100, while 255 columns stays 255.
            CallByName(App.Cells(2, 1), "", CallType.Method, App.Range(App.Cells(2, 1), App.Cells(2, IIf(ColCount > 255, 100, ColCount))))
            App.ScreenUpdating = True
            ' SkipCheck decides the header height: the frozen area ends after row 4 when it is
            ' set, or after row 2 otherwise.
            If AddInHelpers.SkipCheck Then
                App.ActiveWindow.SplitRow = 4
            Else
                App.ActiveWindow.SplitRow = 2
            End If
            App.ActiveWindow.SplitColumn = 1
            App.ActiveWindow.FreezePanes = True
            If AddInHelpers.SkipCheck Then
                AddInHelpers._excelApp.ActiveWindow.ScrollRow = 2
            End If
            CallByName(AddInHelpers._excelApp.Cells(3, 1), "", CallType.Method)
            SheetHelpers.RangeHelper.RecordSheet(CStr(CallByName(App.ActiveSheet, "", CallType.Get)), Added)
            ShowStatus("")
            App = Nothing
        Catch ex As Exception
            ' App is still Nothing if the failure happened before it was assigned. In every other
            ' case, screen updating is turned back on so Excel does not stay frozen after the
            ' error.
            If App IsNot Nothing Then App.ScreenUpdating = True
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
        End Try
    End Sub

    Private Sub ShowViewForm(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim F As New MessageDialog
            F.Tag = sender.Tag
            F.Show()
        Else
            Dim F As New ViewForm
            F.Tag = sender.Tag
            F.Show()
        End If
    End Sub
End Class
