' Lets the user pick up to five whole columns with Excel's range input box and saves their A1
' address in the search box and in a custom workbook property for the active sheet. The property
' name is a fixed prefix plus the sheet name, so each worksheet keeps its own value. The form
' hides while the input box is open and reappears on every path except a reported exception.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Class ConditionFilterForm
    Inherits System.Windows.Forms.Form

    Private Sub HandleCloseClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub HandleOpenSettingsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub


    Private Sub SetSheetDocumentProperty(ByVal namePrefix As String, ByVal propertyValue As String)
        Dim target As DocumentProperty
        Dim sheet As Excel.Worksheet
        target = Nothing
        sheet = CType(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
        ' Linear search by exact name, so the first match wins; if none matches, an empty string
        ' property is created and then overwritten.
        For Each prop As DocumentProperty In ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
            If prop.Name = namePrefix & sheet.Name Then
                target = prop
                Exit For
            End If
        Next
        If target Is Nothing Then
            target = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties.Add(Name:=namePrefix & sheet.Name, LinkToContent:=False, Type:=MsoDocProperties.msoPropertyTypeString, Value:="")
        End If
        target.Value = propertyValue
    End Sub


    Private Sub SelectAndProcessColumns(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selection As Object
        Dim columnsRange As Excel.Range
        Dim columnTotal, areaIndex, areaCount As Integer
        Try
            Me.Hide()
            ' Type 8 makes the input box return a Range; on cancel it returns False, so the type
            ' check below skips processing.
            selection = ExcelTools.ExcelHelper.ExcelApp.InputBox(CStr(GetLocalizedText(42148)), GetLocalizedText(3290), , , , , , 8)
            If TypeName(selection) = CStr(GetLocalizedText(3388)) Then
                columnsRange = CType(selection, Excel.Range)
                columnsRange = columnsRange.EntireColumn
                ' If this property of the range's parent matches the active sheet's, the selection
                ' is rejected and the form is reshown.
                If CallByName(columnsRange.Parent, CStr(GetLocalizedText(14736)), CallType.Get) = CallByName(ExcelTools.ExcelHelper.ExcelApp.ActiveSheet, CStr(GetLocalizedText(14736)), CallType.Get) Then
                    MsgBox(GetLocalizedText(43754), MsgBoxStyle.Information, GetLocalizedText(3290))
                    Me.Show()
                    Exit Sub
                End If
                columnTotal = 0
                areaCount = columnsRange.Areas.Count
                For areaIndex = 1 To areaCount
                    ' Columns are summed over all areas, so A:B plus D:D gives 3.
                    columnTotal += columnsRange.Areas(areaIndex).Columns.Count
                Next
                If columnTotal > 5 Then
                    MsgBox(GetLocalizedText(43794), MsgBoxStyle.Information, GetLocalizedText(3290))
                    Me.Show()
                    Exit Sub
                End If
                ' Relative addresses, for example "A:B,D:D", carry no $ markers.
                searchBox.Text = columnsRange.EntireColumn.Address(False, False, Excel.XlReferenceStyle.xlA1)
                SetSheetDocumentProperty("额外的辅助区域数据", searchBox.Text)
            End If
            Me.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub RunGuardedAction(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Late-bound Name lookup on the sender.
            RunWorksheetTask(CStr(sender.Name))
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
