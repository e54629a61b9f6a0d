' Fills a chosen target range on a worksheet by looking up each of its cell values in a key column
' and replacing it with the value from a paired value column. RunLookup first validates the
' selected ranges and clears any sheet filter. It then builds the key and value columns from one
' of two tab layouts and reads both into arrays in a single pass. Those arrays become a
' dictionary, each target cell is replaced from it, and the finished array is written back in one
' call, with an undo backup taken before the write.
Option Explicit On
Option Strict On
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class VlookupDialog
    Inherits System.Windows.Forms.Form

    Private Sub RunLookup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Try
            ' The mode defaults to the first resource string, and the radio buttons override it.
            ' It is compared again per cell later to decide what happens to a value that has no
            ' key match.
            Dim mode As String = ResourceLoader.StringResources.GetString(18008)
            If RadioButton2.Checked = True Then
                mode = ResourceLoader.StringResources.GetString(18118)
            End If
            If RadioButton3.Checked = True Then
                mode = ResourceLoader.StringResources.GetString(18042)
            End If

            If _headerRange Is Nothing Then
                MsgBox(GetResourceByIndex(31290), MsgBoxStyle.Information, GetResourceByIndex(3290))
                Me.Activate()
                Exit Sub
            End If
            If Not IsRangeEditable(_headerRange) Then
                MsgBox(ResourceLoader.StringResources.GetString(31320), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Me.Activate()
                Exit Sub
            End If

            Dim targetSheet As Excel.Worksheet = CType(_headerRange.Parent, Excel.Worksheet)
            ' Only the first area of a multi-area selection is used, trimmed to the sheet's used
            ' range. Intersect returns Nothing when the two do not overlap, which the next check
            ' catches.
            _headerRange = ExcelTools.ExcelHelper.ExcelApp.Intersect(_headerRange.Areas(1), targetSheet.UsedRange)
            If _headerRange Is Nothing Then
                MsgBox(GetResourceByIndex(31124), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Me.Activate()
                Exit Sub
            End If

            ' An active filter is cleared before any data is read or written. If ShowAllData
            ' throws, the whole run is abandoned with a message.
            Try
                If Not targetSheet.FilterMode Then
                Else
                    targetSheet.ShowAllData()
                End If
            Catch ex As Exception
                MsgBox(GetResourceByIndex(31398), MsgBoxStyle.Information, GetResourceByIndex(3290))
                Me.Activate()
                Exit Sub
            End Try

            Dim sourceSheet As Excel.Worksheet = Nothing
            Dim keyColumn As Excel.Range = Nothing
            Dim valueColumn As Excel.Range = Nothing

            ' On a tab other than the first, the key column is the selected first range and the
            ' value column is rebuilt so it has the same rows as the key column. Those rows sit in
            ' the column of the result range's first cell, so keys(i, 1) and values(i, 1) refer to
            ' the same row. Both ranges must be on the same sheet.
            If TabControl1.SelectedIndex <> 0 Then
                If _firstRange Is Nothing Then
                    MsgBox(ResourceLoader.StringResources.GetString(31604), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Me.Activate()
                    Exit Sub
                End If
                If _resultRange Is Nothing Then
                    MsgBox(GetResourceByIndex(31630), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Me.Activate()
                    Exit Sub
                End If
                sourceSheet = CType(_firstRange.Parent, Excel.Worksheet)
                If Not sourceSheet.Equals(_resultRange.Parent) Then
                    MsgBox(GetResourceByIndex(31656), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Me.Activate()
                    Exit Sub
                End If
                keyColumn = _firstRange
                valueColumn = sourceSheet.Range(
                    sourceSheet.Cells(
                        CallByName(_firstRange.Cells(1), ResourceLoader.StringResources.GetString(12928), CallType.Get),
                        CallByName(_resultRange.Cells(1), DirectCast(GetResourceByIndex(13948), String), CallType.Get)),
                    sourceSheet.Cells(
                        CallByName(_firstRange.Cells(_firstRange.Rows.Count), DirectCast(GetResourceByIndex(12928), String), CallType.Get),
                        CallByName(_resultRange.Cells(1), ResourceLoader.StringResources.GetString(13948), CallType.Get)))
            Else
                ' N1 and N2 are column positions within the source range. Only the upper bound is
                ' checked here; CInt throws on non-numeric text, which the outer Catch handles.
                Dim keyColumnIndex As Integer = CInt(N1.Text)
                Dim valueColumnIndex As Integer = CInt(N2.Text)
                If _sourceRange Is Nothing Then
                    MsgBox(ResourceLoader.StringResources.GetString(31464), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Me.Activate()
                    Exit Sub
                End If
                If keyColumnIndex > _sourceRange.Columns.Count Then
                    MsgBox(GetResourceByIndex(31492), MsgBoxStyle.Information, GetResourceByIndex(3290))
                    Me.Activate()
                    Exit Sub
                End If
                If valueColumnIndex > _sourceRange.Columns.Count Then
                    MsgBox(ResourceLoader.StringResources.GetString(31548), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    Me.Activate()
                    Exit Sub
                End If
                sourceSheet = CType(_sourceRange.Parent, Excel.Worksheet)
                keyColumn = CType(_sourceRange.Columns(keyColumnIndex), Excel.Range)
                valueColumn = CType(_sourceRange.Columns(valueColumnIndex), Excel.Range)
            End If

            Dim targetCount As Integer = CInt(ExcelTools.ExcelHelper.CountRangeCells(_headerRange))
            Dim sourceCount As Integer = CInt(ExcelTools.ExcelHelper.CountRangeCells(keyColumn))
            SetControlsEnabled(True)
            ProgressBar1.Value = 0
            ' Each source row and each target cell advance the bar by one, so its maximum is the
            ' sum of both counts.
            ProgressBar1.Maximum = targetCount + sourceCount

            Dim keys As Object(,) = Nothing
            ' Reading Value from a single cell returns a scalar rather than a 2-D array. It is
            ' wrapped in a 1-based one-element array so the loops below can index both cases the
            ' same way.
            If sourceCount <> 1 Then
                keys = CType(keyColumn.Value, Object(,))
            Else
                keys = New Object(1, 1) {}
                keys(1, 1) = keyColumn.Value
            End If
            keyColumn = Nothing

            Dim values As Object(,) = Nothing
            If sourceCount <> 1 Then
                values = CType(valueColumn.Value, Object(,))
            Else
                values = New Object(1, 1) {}
                values(1, 1) = valueColumn.Value
            End If
            valueColumn = Nothing

            Dim lookup As New Dictionary(Of Object, Object)
            Dim progress As Integer = 0
            ' Every 250 steps, pending UI events are processed so the form stays responsive. If
            ' _isBusy is set at that point, the application settings are restored and the run
            ' stops without writing anything.
            For i As Integer = 1 To sourceCount
                progress += 1
                ProgressBar1.Value = progress
                If progress Mod 250 = 0 Then
                    Application.DoEvents()
                    If _isBusy Then
                        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                        ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                        ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                        Exit Sub
                    End If
                End If
                ' Empty key cells are skipped. A repeated key overwrites the earlier entry, so the
                ' last occurrence wins: rows A→10, B→20, A→30 leave A mapped to 30.
                If keys(i, 1) IsNot Nothing Then
                    lookup(keys(i, 1)) = values(i, 1)
                End If
            Next
            keys = Nothing
            values = Nothing

            Dim data As Object(,) = Nothing
            If targetCount <> 1 Then
                data = CType(_headerRange.Value, Object(,))
            Else
                data = New Object(1, 1) {}
                data(1, 1) = _headerRange.Value
            End If

            Dim cellValue As Object = Nothing
            ' Keys are boxed Objects, so a match needs the same type as well as the same value.
            ' For example, a numeric 1 does not match the text "1".
            For row As Integer = 1 To _headerRange.Rows.Count
                For col As Integer = 1 To _headerRange.Columns.Count
                    progress += 1
                    ProgressBar1.Value = progress
                    If progress Mod 250 = 0 Then
                        Application.DoEvents()
                        If _isBusy Then
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                            ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                            Exit Sub
                        End If
                    End If
                    cellValue = data(row, col)
                    ' Empty target cells are left untouched. For an unmatched value, the first
                    ' mode writes a fixed resource string, the second clears the cell, and the
                    ' third keeps the original value after conversion.
                    If cellValue IsNot Nothing Then
                        If lookup.Keys.Contains(cellValue) Then
                            data(row, col) = ExcelTools.ExcelHelper.ConvertValue(lookup(cellValue), True)
                        ElseIf mode = DirectCast(GetResourceByIndex(18008), String) Then
                            data(row, col) = ResourceLoader.StringResources.GetString(31706)
                        ElseIf mode = ResourceLoader.StringResources.GetString(18118) Then
                            data(row, col) = Nothing
                        ElseIf mode = DirectCast(GetResourceByIndex(18042), String) Then
                            data(row, col) = ExcelTools.ExcelHelper.ConvertValue(cellValue, True)
                        End If
                    End If
                Next
            Next

            ' The original contents are backed up for undo before the single array write. Screen
            ' updating is turned off only around that write.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(_headerRange, 0)
            ' The single-cell case mirrors the read above, so the scalar is written back rather
            ' than the 1x1 array.
            If targetCount <> 1 Then
                _headerRange.Value = data
            Else
                _headerRange.Value = data(1, 1)
            End If
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            SetControlsEnabled(False)
            ' The operation is recorded after the write, so the undo entry pairs with the backup
            ' taken just before it.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(31718))
            MsgBox(GetResourceByIndex(31744), MsgBoxStyle.Information, GetResourceByIndex(3290))
        Catch ex As Exception
            ' Any unexpected exception in the run, including interop and conversion failures, ends
            ' here with a generic error message.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
