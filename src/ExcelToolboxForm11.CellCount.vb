' Counts cells in the selection, the active sheet or the whole workbook whose formula text starts
' with a marker string and whose value is that same text, and re-enters each one so Excel reads it
' again. RunCellCount picks the range from the radio buttons, backs it up through UndoRecord and
' passes it to CountMatchingCells. CountMatchingCells counts and rewrites the matching cells. The
' total is then recorded and shown in a message box.
Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Private Sub RunCellCount(sender As Object, e As System.EventArgs) Handles Command47.Click
        Dim myrange As Excel.Range
        Dim ActSheet As Excel.Worksheet
        Dim Result As Long
        Dim bk As excel.Workbook

        Try
            ' A negative GetKeyState result for key code 17 means that key is held down. In that
            ' case the handler opens a MessageDialog, tagged with a property of the clicked
            ' control read by name, and counts nothing.
            If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
                Dim NewForm As New MessageDialog()
                NewForm.Tag = CallByName(sender, ResourceStrings.StringTable.GetString(36224), CallType.Get)
                NewForm.Show()
                Exit Sub
            End If

            ' With no workbook open, ActiveWorkbook and ActiveSheet have nothing to return, so the
            ' handler stops silently.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                Exit Sub
            End If

            bk = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
            ActSheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            bk.Windows(1).DisplayFormulas = False
            myrange = Nothing

            Result = 0

            ' A protected active sheet ends the run in every mode, even though workbook mode would
            ' otherwise just skip protected sheets.
            If ActSheet.ProtectContents Then
                MsgBox(ResourceStrings.StringTable.GetString(545606), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                Exit Sub
            End If

            If SelectionRadio.Checked Then
                If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> ResourceStrings.StringTable.GetString(3388) Then
                    MsgBox(ResourceStrings.StringTable.GetString(44738), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If

                myrange = ExcelTools.ExcelHelper.ExcelApp.Selection
                ' Intersecting with UsedRange keeps a whole-column selection from looping over
                ' empty cells. Intersect yields Nothing when the two ranges don't overlap.
                myrange = ExcelTools.ExcelHelper.ExcelApp.Intersect(myrange, ActSheet.UsedRange)
                If myrange Is Nothing Then
                    MsgBox(ResourceStrings.StringTable.GetString(545658), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If

                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                ' The range is backed up before CountMatchingCells rewrites any cell, so
                ' RecordOperation at the end has a prior state to register.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(myrange, 0)
                Result = CountMatchingCells(myrange)
            End If

            If ActiveSheetRadio.Checked Then
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                myrange = ActSheet.UsedRange
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(myrange, 0)
                Result = CountMatchingCells(myrange)
            End If

            If WorkbookRadio.Checked Then
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(bk, 1)

                ' ActSheet is reused as the loop variable, and Result adds up across sheets:
                ' sheets with 2, 0 and 5 matches give 7.
                For Each ActSheet In bk.Worksheets
                    If Not ActSheet.ProtectContents Then
                        myrange = ActSheet.UsedRange
                        Result = Result + CountMatchingCells(myrange)
                    End If
                Next
            End If

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceStrings.StringTable.GetString(545694))

            ' Closing the form or reactivating it happens before the result box, so the box
            ' appears over Excel or over the still-open form.
            If chk_PLnotClosing.Checked = False Then
                Me.Close()
            Else
                Me.Activate()
            End If

            MsgBox(String.Format(ResourceStrings.StringTable.GetString(545722), Result), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub


    ''' <summary>
    ''' Returns how many cells in p matched and were rewritten, or 0 when p is Nothing.
    ''' </summary>
    Private Function CountMatchingCells(ByVal p As Excel.Range) As Long
        Dim mycell As Excel.Range
        Dim Z As Long
        Dim str As String = ""
        Z = 0

        Try
            If p IsNot Nothing Then
                For Each mycell In p
                    ' A cell qualifies only if its formula starts with the marker, its value's
                    ' type name matches the table entry, and the value equals the formula, meaning
                    ' Excel kept the formula as literal text.
                    If Strings.Left(CStr(mycell.Formula), 1) = ResourceStrings.StringTable.GetString(5196) Then
                        If TypeName(mycell.Value) = ResourceStrings.StringTable.GetString(11418) Then
                            If mycell.Value = mycell.Formula Then
                                str = CStr(mycell.NumberFormatLocal)
                                ' Switching to a temporary format and reassigning Formula makes
                                ' Excel parse the text again. The old format is restored only if
                                ' it was non-empty.
                                mycell.NumberFormatLocal = ResourceStrings.StringTable.GetString(40498)
                                mycell.Formula = mycell.Formula
                                If str <> "" Then
                                    mycell.NumberFormatLocal = str
                                End If
                                Z = Z + 1
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' An error ends the loop early, but the count reached so far is still returned.
            ExcelTools.ExcelHelper.MsgErr()
        End Try

        Return Z
    End Function

End Class
