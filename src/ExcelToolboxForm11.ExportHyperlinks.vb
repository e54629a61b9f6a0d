' Writes each hyperlink's target into the linked cells as text, for one of three scopes: the
' selection, the active sheet, or every worksheet of the active workbook. One Click handler picks
' the scope from radio buttons and backs up the affected area through UndoRecord before any write.
' It then records the operation, shows a message only if something was written, and closes or
' reactivates the form.
Imports System.Reflection
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub ExportHyperlinks(sender As Object, e As EventArgs) Handles 读取超链接内容.Click
        Dim i As Integer
        Dim rg As Excel.Range
        Dim T As Boolean
        Dim _Application As Excel.Application
        Dim TOPi As Integer
        Dim mr As Integer
        Dim wc As Integer
        Dim ws As Excel.Worksheet
        Dim re As Excel.Range

        ' The work runs only when the key-state check returns a non-negative value; otherwise a
        ' MessageDialog opens, tagged with a property of the clicked control read by name.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Try
                Dim strText As String = ""
                Dim MY_URL As String = ""
                Dim MY_SubURL As String = ""
                i = 0
                _Application = ExcelTools.ExcelHelper.ExcelApp

                If SelectionRadio.Checked Then
                    ' Any other selection type ends the handler early, which also skips the undo
                    ' record, the message and the close step.
                    If TypeName(_Application.Selection) <> ResourceLoader.StringResources.GetString(3388) Then
                        Exit Sub
                    End If
                    rg = CType(_Application.Selection, Excel.Range)
                    If rg.Hyperlinks.Count = 0 Then
                        Exit Sub
                    End If
                    ' The backup is taken before any cell changes so that the undo record covers
                    ' the edits.
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(rg, 0)
                    ' The hyperlink count is read once, and the collection is 1-based, so indices
                    ' run from 1 to Count.
                    TOPi = rg.Hyperlinks.Count
                    For i = 1 To TOPi
                        ' Only hyperlinks whose Type is 0 are converted; others are skipped.
                        If rg.Hyperlinks.Item(i).Type = 0 Then
                            re = rg.Hyperlinks.Item(i).Range
                            MY_URL = rg.Hyperlinks.Item(i).Address
                            MY_SubURL = rg.Hyperlinks.Item(i).SubAddress
                            ' With only Address set, the text is the address; with only SubAddress
                            ' set, it is the subaddress; with both, it is Address, a resource
                            ' separator, then SubAddress. If both are empty, strText keeps the
                            ' previous link's text, or "" for the first link.
                            If MY_URL <> "" Then
                                strText = MY_URL
                            End If
                            If MY_SubURL <> "" Then
                                strText = MY_SubURL
                            End If
                            If MY_URL <> "" And MY_SubURL <> "" Then
                                strText = MY_URL & ResourceLoader.StringResources.GetString(544842) & MY_SubURL
                            End If
                            ' Every cell in the hyperlink's range is written here, while the sheet
                            ' and workbook scopes write only the range's first cell.
                            For Each rc As Excel.Range In re
                                ' The property of the first cell is read late-bound with arguments
                                ' 0 and 1, and the result's second resource-named property is set
                                ' to strText.
                                CallByName(CallByName(rc.Cells(1, Missing.Value), GetLocalizedString(402446), CallType.Get, 0, 1), ResourceLoader.StringResources.GetString(10206), CallType.Let, strText)
                                T = True
                            Next
                        End If
                    Next
                End If

                If ActiveSheetRadio.Checked Then
                    ws = CType(_Application.ActiveSheet, Excel.Worksheet)
                    If ws.Hyperlinks.Count = 0 Then
                        Exit Sub
                    End If
                    ' UsedRange is backed up because the sheet's hyperlinks can lie anywhere in
                    ' it.
                    ExcelTools.ExcelHelper.UndoRecord.BackupRange(ws.UsedRange, 0)
                    mr = ws.Hyperlinks.Count
                    For i = 1 To mr
                        If ws.Hyperlinks.Item(i).Type = 0 Then
                            re = ws.Hyperlinks.Item(i).Range
                            MY_URL = ws.Hyperlinks.Item(i).Address
                            MY_SubURL = ws.Hyperlinks.Item(i).SubAddress
                            If MY_URL <> "" Then
                                strText = MY_URL
                            End If
                            If MY_SubURL <> "" Then
                                strText = MY_SubURL
                            End If
                            If MY_URL <> "" And MY_SubURL <> "" Then
                                strText = MY_URL & GetLocalizedString(544842) & MY_SubURL
                            End If
                            CallByName(CallByName(re.Cells(1, Missing.Value), GetLocalizedString(402446), CallType.Get, 0, 1), GetLocalizedString(10206), CallType.Let, strText)
                            T = True
                        End If
                    Next
                End If

                If WorkbookRadio.Checked Then
                    ' No early exit happens here, so the undo record and close still run even when
                    ' no sheet has links.
                    ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(_Application.ActiveWorkbook, 1)
                    For Each ws In _Application.ActiveWorkbook.Worksheets
                        wc = ws.Hyperlinks.Count
                        For i = 1 To wc
                            If ws.Hyperlinks.Item(i).Type = 0 Then
                                re = ws.Hyperlinks.Item(i).Range
                                MY_URL = ws.Hyperlinks.Item(i).Address
                                MY_SubURL = ws.Hyperlinks.Item(i).SubAddress
                                If MY_URL <> "" Then
                                    strText = MY_URL
                                End If
                                If MY_SubURL <> "" Then
                                    strText = MY_SubURL
                                End If
                                If MY_URL <> "" And MY_SubURL <> "" Then
                                    strText = MY_URL & GetLocalizedString(544842) & MY_SubURL
                                End If
                                CallByName(CallByName(re.Cells(1, Missing.Value), GetLocalizedString(402446), CallType.Get, 0, 1), ResourceLoader.StringResources.GetString(10206), CallType.Let, strText)
                                T = True
                            End If
                        Next
                    Next
                End If

                _Application = Nothing
                ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(544852))
                ' T is set only after a write, so the success message appears only when at least
                ' one cell changed.
                If T Then
                    MsgBox(GetLocalizedString(544878), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                End If
                ' The checkbox keeps the form open and focused for repeated use.
                If Not chk_PLnotClosing.Checked Then
                    Me.Close()
                Else
                    Me.Activate()
                End If

            Catch ex As Exception
                ' Any COM or conversion failure lands here, which leaves the form open and skips
                ' the undo record.
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        Else
            Dim helpDialog As New MessageDialog
            helpDialog.Tag = CallByName(sender, GetLocalizedString(36224), CallType.Get)
            helpDialog.Show()
        End If
    End Sub
End Class
