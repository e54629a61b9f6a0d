' Applies TransformText, with the separator typed into the form, to each usable cell in the part
' of the selection that lies inside the active sheet's used range. It either overwrites each cell
' or writes the result one column to the right. A chain of checks runs first, each showing a
' message and exiting. The used range is backed up before any write, and the change is recorded
' for undo after the loop. Any exception goes to MsgErr.
Imports Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm17
    Inherits Form

    Private Sub ProcessSelectedRange(sender As Object, e As EventArgs)
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(ResourceLoader.StringResources.GetString(325964), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            ' Exits with no message when the selection's type name differs from the resource
            ' string.
            If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) <> ResourceLoader.StringResources.GetString(3388) Then Exit Sub

            Dim Sht As Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            ' Clipping to the used range keeps the loop from walking blank cells of a whole-column
            ' selection. Intersect gives Nothing when there is no overlap.
            Dim RR As Range = ExcelTools.ExcelHelper.ExcelApp.Intersect(ExcelTools.ExcelHelper.ExcelApp.Selection, Sht.UsedRange)
            If RR Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(338312), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            If Sht.ProtectContents Then
                MsgBox(ResourceLoader.StringResources.GetString(338356), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            Dim TX1 As String = SeparatorTextBox.Text
            If TX1 = "" Then
                MsgBox(ResourceLoader.StringResources.GetString(338396), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                SeparatorTextBox.Focus()
                Exit Sub
            End If

            If OptionTwoRadio.Checked Then
                If OptionTwoSecondCount.Value < OptionTwoFirstCount.Value Then
                    MsgBox(ResourceLoader.StringResources.GetString(338426), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                    OptionTwoSecondCount.Focus()
                    Exit Sub
                End If
            End If

            Dim XY As Range = Nothing
            Dim KK As Range = Nothing
            ' The backup comes before any cell changes. If an exception stops the loop,
            ' RecordOperation is skipped.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(Sht.UsedRange, 0)
            Dim TX4 As String = ""
            Dim TX8 As String = ""

            For Each C As Range In RR
                ' XY gathers every cell already written to the right, so those outputs are not
                ' transformed again. For example, in a selection of A1:B1, A1 writes B1, and B1 is
                ' then skipped.
                If Not XY Is Nothing Then
                    If Not ExcelTools.ExcelHelper.ExcelApp.Intersect(C, XY) Is Nothing Then Continue For
                End If
                If HighlightCheck.Checked Then
                    ' When HighlightCheck is set, a cell is skipped if the first character of its
                    ' formula matches the resource string.
                    If Mid(CStr(C.Formula), 1, 1) = ResourceLoader.StringResources.GetString(5196) Then Continue For
                End If
                If Not IsErrorValue(C.Value) And TypeName(C.Value) <> ResourceLoader.StringResources.GetString(21124) Then
                    TX4 = CStr(C.Value)
                    If TX4 <> "" Then
                        TX8 = TransformText(TX4, TX1)
                        If ForegroundRadio.Checked Then
                            C.Value = TX8
                        Else
                            ' The cell to the right is overwritten whatever it already holds.
                            KK = C.Offset(0, 1)
                            If XY Is Nothing Then
                                XY = KK
                            Else
                                XY = ExcelTools.ExcelHelper.ExcelApp.Union(XY, KK)
                            End If
                            KK.Value = TX8
                        End If
                    End If
                End If
            Next

            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(338482))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
