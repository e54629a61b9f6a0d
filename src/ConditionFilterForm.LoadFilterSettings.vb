' Fills the condition-filter form from Excel when it opens. It makes sure a workbook exists, loads
' the active sheet's column names into the three column pickers, sets default selections and
' presets the first condition from the active cell. It then scans the active workbook's custom
' document properties, matching each one by a resource-derived prefix joined to the active sheet's
' name, so each sheet keeps its own saved settings. A matching property overwrites the default on
' one control, so saved values win over the active-cell defaults. Finally, the second and third
' condition groups are enabled if their checkboxes were restored as checked.
Imports ExcelTools
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class ConditionFilterForm
    Inherits Form

    ''' <summary>
    ''' Any exception while loading goes to the Catch, which calls ReleaseExcel and does not
    ''' rethrow, so controls filled before the failure keep their values and the rest stay at their
    ''' defaults.
    ''' </summary>
    Private Sub ExportDocumentProperties(sender As Object, e As EventArgs)
        Try
            WindowOwnerHelper.RunSlot(Me, ExcelHelper.GetOwnerForm(Me), WindowOwnerHelper.SetOwner)

            ' Adding a workbook when none is open gives ActiveSheet and ActiveWorkbook something
            ' to return for the reads below.
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                ExcelHelper.ExcelApp.Workbooks.Add()
            End If

            Dim sheet As Excel.Worksheet = CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            ' GetColumnNames returns one comma-separated string, and splitting on ',' turns
            ' "A,B,C" into three picker entries that all three column combos share.
            Dim columnNames() As String = ExcelHelper.GetColumnNames(True).Split(","c)

            cCOL1.Items.AddRange(columnNames)
            ' Selecting index 0 needs at least one item, so an empty column list raises an
            ' exception that lands in the Catch.
            cCOL1.SelectedIndex = 0
            ' Turning IntegralHeight off lets MaxDropDownItems cap the open list at 12 visible
            ' rows, with scrolling beyond that.
            cCOL1.IntegralHeight = False
            cCOL1.MaxDropDownItems = 12

            cCOL2.Items.AddRange(columnNames)
            cCOL2.SelectedIndex = 0
            cCOL2.IntegralHeight = False
            cCOL2.MaxDropDownItems = 12

            cCOL3.Items.AddRange(columnNames)
            cCOL3.SelectedIndex = 0
            cCOL3.IntegralHeight = False
            cCOL3.MaxDropDownItems = 12

            ' These defaults are set before the property loops, so any saved value found below
            ' replaces them.
            fieldCombo1.SelectedIndex = 0
            fieldCombo2.SelectedIndex = 0
            fieldCombo3.SelectedIndex = 0
            comAndOR2.SelectedIndex = 0
            comAndOR3.SelectedIndex = 0

            Dim cell As Excel.Range = ExcelHelper.ExcelApp.ActiveCell
            ' The active cell's column is turned into the same letter form as the picker items, so
            ' the Contains checks below can match it.
            Dim columnName As String = ExcelHelper.ColumnNumberToLetters(cell.Column)

            ' A picker is preselected only when the letter is among its items; otherwise it keeps
            ' index 0.
            If cCOL1.Items.Contains(columnName) Then
                cCOL1.Text = columnName
            End If
            If cCOL2.Items.Contains(columnName) Then
                cCOL2.Text = columnName
            End If
            If cCOL3.Items.Contains(columnName) Then
                cCOL3.Text = columnName
            End If

            ' An empty cell's Value is Nothing, which CStr turns into an empty string.
            valueBox1.Text = CStr(cell.Value)

            ' Each loop walks every custom property and stops at the first whose name equals its
            ' key prefix plus the sheet name. When nothing matches, the control keeps its default,
            ' so a sheet with no saved settings shows the defaults set above.
            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = ResourceLoader.StringResources.MNqA3mNKj59(43252) & sheet.Name Then
                    searchBox.Text = CStr(prop.Value)
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43280)) & sheet.Name Then
                    ' Val reads the leading number and gives 0 for non-numeric text, so "12abc"
                    ' gives 12 and "abc" gives 0.
                    keywordBox.Value = CDec(Val(prop.Value))
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43310)) & sheet.Name Then
                    ' The box is checked only when the stored value is an empty string; any other
                    ' text unchecks it.
                    If prop.Value = "" Then
                        headerCheck.Checked = True
                    Else
                        headerCheck.Checked = False
                    End If
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43340)) & sheet.Name Then
                    cCOL1.Text = CStr(prop.Value)
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43370)) & sheet.Name Then
                    ' Val("2") gives 2, which selects the third entry. An index outside the
                    ' combo's range raises an exception, and the Catch then skips all remaining
                    ' loading.
                    fieldCombo1.SelectedIndex = CInt(Val(prop.Value))
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = ResourceLoader.StringResources.MNqA3mNKj59(43402) & sheet.Name Then
                    valueBox1.Text = CStr(prop.Value)
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = ResourceLoader.StringResources.MNqA3mNKj59(43430) & sheet.Name Then
                    ' Only a value equal to the resource string at key 7694 checks the
                    ' second-condition box; anything else clears it.
                    If prop.Value = ResourceLoader.StringResources.MNqA3mNKj59(7694) Then
                        cUseTJ2.Checked = True
                    Else
                        cUseTJ2.Checked = False
                    End If
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43464)) & sheet.Name Then
                    comAndOR2.Text = CStr(prop.Value)
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43502)) & sheet.Name Then
                    cCOL2.Text = CStr(prop.Value)
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = ResourceLoader.StringResources.MNqA3mNKj59(43532) & sheet.Name Then
                    fieldCombo2.SelectedIndex = CInt(Val(prop.Value))
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43564)) & sheet.Name Then
                    valueBox2.Text = CStr(prop.Value)
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = ResourceLoader.StringResources.MNqA3mNKj59(43592) & sheet.Name Then
                    ' This uses the same key 7694 as the second-condition check, but read through
                    ' GetLocalizedText.
                    If prop.Value = GetLocalizedText(7694) Then
                        cUseTJ3.Checked = True
                    Else
                        cUseTJ3.Checked = False
                    End If
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43626)) & sheet.Name Then
                    comAndOR3.Text = CStr(prop.Value)
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43664)) & sheet.Name Then
                    cCOL3.Text = CStr(prop.Value)
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43694)) & sheet.Name Then
                    fieldCombo3.SelectedIndex = CInt(Val(prop.Value))
                    Exit For
                End If
            Next

            For Each prop As DocumentProperty In ExcelHelper.ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If prop.Name = CStr(GetLocalizedText(43726)) & sheet.Name Then
                    valueBox3.Text = CStr(prop.Value)
                    Exit For
                End If
            Next

            ' The groups are only ever enabled here, never disabled, so an unchecked box leaves
            ' the group's existing Enabled state unchanged.
            If cUseTJ2.Checked Then
                criteriaGroup2.Enabled = True
            End If
            If cUseTJ3.Checked Then
                criteriaGroup3.Enabled = True
            End If

            ' _isBusy is cleared only when loading finishes without an exception.
            _isBusy = False
        Catch ex As Exception
            ReleaseExcel()
        End Try
    End Sub

End Class
