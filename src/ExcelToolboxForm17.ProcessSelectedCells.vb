' Converts the text of cells in the active sheet with ConvertFormulaNotation and writes each
' result either back into the same cell or into the cell one column to its right.
' ProcessSelectedCells first checks for an open workbook, a matching selection type, a non-empty
' used selection and an unprotected sheet. It then backs up the used range, converts the cells and
' records the operation. The form's check box and radio button decide whether formula cells are
' skipped and where results go.
Option Strict Off

Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm17
    Inherits System.Windows.Forms.Form

    Private Sub ProcessSelectedCells(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim m As String, r As String
        Dim ws As Excel.Worksheet
        Dim rng As Excel.Range
        Dim targetCell As Excel.Range
        Dim doneRange As Excel.Range

        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count <> 0 Then

                If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) = ResourceStrings.StringTable.GetString(3388) Then

                    ws = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet

                    ' Limits the loop to the used part of the selection. Intersect returns Nothing
                    ' when the selection lies wholly outside the used range, and that case is
                    ' reported below.
                    rng = ExcelTools.ExcelHelper.ExcelApp.Intersect(ExcelTools.ExcelHelper.ExcelApp.Selection, ws.UsedRange)

                    If rng Is Nothing Then
                        MsgBox(ResourceStrings.StringTable.GetString(338312), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                        Exit Sub
                    End If

                    If ws.ProtectContents Then
                        MsgBox(ResourceStrings.StringTable.GetString(338356), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                        Exit Sub
                    End If

                    doneRange = Nothing
                    targetCell = Nothing

                    ' The backup is taken before any cell is written, so the RecordOperation call
                    ' after the loop covers every change.
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(ws.UsedRange, 0)

                    m = ""
                    r = ""

                    ' In offset mode, outputs are collected in doneRange so they are not converted
                    ' again. For example, with A1:B2 selected, A1's result goes into B1, and B1 is
                    ' then skipped when the loop reaches it.
                    For Each rngAddress As Excel.Range In rng

                        If Not doneRange Is Nothing Then
                            If Not ExcelTools.ExcelHelper.ExcelApp.Intersect(rngAddress, doneRange) Is Nothing Then
                                Continue For
                            End If
                        End If

                        ' When lbCheckBox is checked, a cell is skipped if the first character of
                        ' its formula equals the table string.
                        If lbCheckBox.Checked Then
                            If Mid(CStr(rngAddress.Formula), 1, 1) = ResourceStrings.StringTable.GetString(5196) Then
                                Continue For
                            End If
                        End If

                        ' Error values and values whose type name matches the table string are
                        ' left untouched. Empty text is skipped below.
                        If Not ExcelToolbox.ToolboxModule.IsErrorValue(rngAddress.Value) And TypeName(rngAddress.Value) <> ResourceStrings.StringTable.GetString(21124) Then

                            m = CStr(rngAddress.Value)

                            If m <> "" Then
                                r = ConvertFormulaNotation(m)

                                If lbFgRadio.Checked Then
                                    rngAddress.Value = r
                                Else
                                    targetCell = rngAddress.Offset(0, 1)

                                    If Not doneRange Is Nothing Then
                                        doneRange = ExcelTools.ExcelHelper.ExcelApp.Union(doneRange, targetCell)
                                    Else
                                        doneRange = targetCell
                                    End If

                                    targetCell.Value = r
                                End If
                            End If
                        End If
                    Next rngAddress

                    ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceStrings.StringTable.GetString(338574))

                End If

            Else

                MsgBox(ResourceStrings.StringTable.GetString(325964), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))

            End If

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

    Private Sub ExcelToolboxForm17_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormMethodRunner.Invoke(Me, FormMethodRunner.Close)
    End Sub

    Private Sub AttachToApplication(sender As System.Object, e As System.EventArgs)
        ' Sets the owner window through GetOwnerForm so the form is tied to the host application.
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
    End Sub
End Class
