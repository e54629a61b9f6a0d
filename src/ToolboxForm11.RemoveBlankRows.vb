' Removes rows from the active Excel sheet when the first column of the used range holds either of
' two looked-up texts. RemoveBlankRows checks the workbook and sheet state, reads that column into
' an array, and gathers the matching rows into one union range. It clears manual page breaks,
' records an undo entry, then deletes all the gathered rows in one call. Messages and CallByName
' member names all come from LookupText by numeric id.
Imports Microsoft.Office.Interop.Excel

Partial Public Class ToolboxForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True when the form starts closing; nothing shown here resets it.
    ''' </summary>
    Private gbcancel As Boolean
    Friend Shared Instance As ToolboxForm11

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button

    Private Sub OnSettingsClick(ByVal a As Object, ByVal b As System.EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnCloseClick(ByVal a As Object, ByVal b As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' True shows the progress bar and locks the tab control, group box and print button; the
    ''' default False reverses each of those.
    ''' </summary>
    Private Sub SetControlsEnabled(Optional ByVal enterForm As Boolean = False)
        TabControl1.Enabled = Not enterForm

        GroupBox3.Enabled = Not enterForm

        CType(GetProgressBar(Me), System.Windows.Forms.Control).Visible = enterForm

        CType(GetPrintButton(Me), System.Windows.Forms.Control).Enabled = Not enterForm
    End Sub

    Private Sub RemoveBlankRows(ByVal a As Object, ByVal b As System.EventArgs)

        Dim wu As Range
        Dim rmax As Integer
        Dim r1 As String
        Dim aq As Range

        Dim i As Integer, r As Integer
        Dim ws_Paste As Worksheet
        Dim arr(,) As Object
        Dim bDelete As Boolean

        Try
            '是否有工作簿
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(LookupText(114882), MsgBoxStyle.Information, LookupText(3290))
                Exit Sub
            End If

            ws_Paste = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet

            ' Members are reached late-bound through CallByName, with their names supplied by
            ' LookupText; a result of 0 stops the command.
            If CallByName(CallByName(ExcelTools.ExcelHelper.ExcelApp.Cells(1), CStr(LookupText(52612)), CallType.Get), CStr(LookupText(35692)), CallType.Get) = 0 Then
                MsgBox(LookupText(114922), MsgBoxStyle.Information, LookupText(3290))
                Exit Sub
            End If

            bDelete = False
            Try
                If CallByName(CallByName(ExcelTools.ExcelHelper.ExcelApp.Cells(1), CStr(LookupText(52612)), CallType.Get, 1), CStr(LookupText(52648)), CallType.Get) = LookupText(114526) Then
                    bDelete = True
                End If
            Catch
            End Try

            ' Unlike the check above, a failed match here only shows a message, and processing
            ' continues.
            If Not bDelete Then
                MsgBox(LookupText(114922), MsgBoxStyle.Information, LookupText(3290))
            End If

            If ws_Paste.ProtectContents Then
                MsgBox(LookupText(114974), MsgBoxStyle.Information, LookupText(3290))
                Exit Sub
            End If

            If bDelete Then
                Try
                    CallByName(CallByName(ExcelTools.ExcelHelper.ExcelApp.Cells(1), CStr(LookupText(52612)), CallType.Get, 1), CStr(LookupText(53062)), CallType.Method)
                Catch
                End Try
            End If

            ' Only the first column of the used range is scanned, so array rows line up with
            ' wu.Rows. If the used range starts at sheet row 4, arr(1,1) holds row 4's value and
            ' wu.Rows(1) is sheet row 4.
            wu = ws_Paste.UsedRange.Columns(1)

            ' A single-cell range's Value is a scalar, not a 2-D array, so fewer than two rows
            ' ends the command before the array is read.
            If wu.Rows.Count >= 2 Then
                arr = wu.Value
            Else
                MsgBox(LookupText(115018), MsgBoxStyle.Information, LookupText(3290))
                Exit Sub
            End If

            r1 = ""
            aq = Nothing
            rmax = UBound(arr, 1)

            ' Matching rows are collected rather than deleted here, so no row shifts while r still
            ' indexes the array. For matches at r = 3 and 5, aq becomes the union of both rows.
            For r = 1 To rmax
                r1 = CStr(arr(r, 1))
                If r1 = CStr(LookupText(114808)) OrElse r1 = CStr(LookupText(114820)) Then
                    If aq Is Nothing Then
                        aq = wu.Rows(r)
                    Else
                        aq = ExcelTools.ExcelHelper.ExcelApp.Union(aq, wu.Rows(r))
                    End If
                End If
            Next r

            If aq Is Nothing Then
                MsgBox(LookupText(115018), MsgBoxStyle.Information, LookupText(3290))
                Exit Sub
            End If

            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

            ' Walks from the last break down, so deleting break i leaves the indexes of the breaks
            ' below it unchanged. A break that fails to read or delete is skipped.
            For i = ws_Paste.HPageBreaks.Count To 1 Step (-1)
                Try
                    If ws_Paste.HPageBreaks(i).Type = XlPageBreak.xlPageBreakManual Then
                        DeletePageBreak(ws_Paste.HPageBreaks(i))
                    End If
                Catch
                End Try
            Next i

            ExcelTools.ExcelHelper.UndoRecord.RecordDeletion(wu, True)

            ' Alerts are suppressed only around the deletion, so Excel's confirmation prompts
            ' don't interrupt it.
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = False
            aq.EntireRow.Delete()
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True

            ShowMessage(LookupText(115058))
            MsgBox(LookupText(115078), MsgBoxStyle.Information, LookupText(3290))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub OnFormShown(ByVal a As Object, ByVal b As System.EventArgs)
    End Sub

    Private Sub OnFormClosing(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs)
        gbcancel = True
    End Sub

    ''' <summary>
    ''' Returns Object, so callers wrap the result in CStr where a string is needed.
    ''' </summary>
    Friend Shared Function LookupText(ByVal id As Integer) As Object
        Return ResourceLoader.StringResources.MNqA3mNKj59(id)
    End Function

End Class
