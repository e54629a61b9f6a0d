' Passes the form's filter settings to SetSheetDocumentProperty when the form loads and at least
' one workbook is open. ApplyFilter writes the search text, the keyword, a header flag, and the
' column text, selected field index and value for each of three conditions. Conditions 2 and 3
' also store an enable marker and their And/Or choice. Each property name and marker value is
' looked up by number through GetLocalizedText. The two checkbox handlers enable or disable the
' matching criteria group unless _isBusy is set.
Partial Public Class ConditionFilterForm
    Inherits System.Windows.Forms.Form

#Region "综合排序和筛选"
    Private Sub ApplyFilter()
        Dim index1 As Integer, index2 As Integer, index3 As Integer

        Try
            SetSheetDocumentProperty(GetLocalizedText(43252), searchBox.Text)
            SetSheetDocumentProperty(GetLocalizedText(43280), CStr(keywordBox.Text))
            ' Checked stores an empty string and unchecked stores the localized text, so a reader
            ' must treat empty as checked.
            SetSheetDocumentProperty(GetLocalizedText(43310), CStr(IIf(headerCheck.Checked, "", GetLocalizedText(3142))))

            index1 = fieldCombo1.SelectedIndex
            SetSheetDocumentProperty(GetLocalizedText(43340), cCOL1.Text)
            ' SelectedIndex is -1 when no field is chosen, so "-1" is written in that case.
            SetSheetDocumentProperty(GetLocalizedText(43370), CStr(index1))
            SetSheetDocumentProperty(GetLocalizedText(43402), valueBox1.Text)

            index2 = fieldCombo2.SelectedIndex
            ' A checked box stores the localized marker and an unchecked box stores an empty
            ' string; condition 3 uses the same pair.
            SetSheetDocumentProperty(GetLocalizedText(43430), CStr(IIf(cUseTJ2.Checked, GetLocalizedText(7694), "")))
            SetSheetDocumentProperty(GetLocalizedText(43464), comAndOR2.Text)
            SetSheetDocumentProperty(GetLocalizedText(43502), cCOL2.Text)
            SetSheetDocumentProperty(GetLocalizedText(43532), CStr(index2))
            SetSheetDocumentProperty(GetLocalizedText(43564), valueBox2.Text)

            index3 = fieldCombo3.SelectedIndex
            SetSheetDocumentProperty(GetLocalizedText(43592), CStr(IIf(cUseTJ3.Checked, GetLocalizedText(7694), "")))
            SetSheetDocumentProperty(GetLocalizedText(43626), comAndOR3.Text)
            SetSheetDocumentProperty(GetLocalizedText(43664), cCOL3.Text)
            SetSheetDocumentProperty(GetLocalizedText(43694), CStr(index3))
            SetSheetDocumentProperty(GetLocalizedText(43726), valueBox3.Text)

        Catch ex As Exception
            ' A failure at any write skips every property after it, so a partial set can remain.
            ReleaseExcel()
        End Try

    End Sub
#End Region

    Private Sub HandleCheckBox2Changed(sender As System.Object, e As System.EventArgs)
        If _isBusy Then Exit Sub

        If cUseTJ2.Checked Then
            criteriaGroup2.Enabled = True
        Else
            criteriaGroup2.Enabled = False
        End If
    End Sub

    Private Sub HandleCheckBox3Changed(sender As System.Object, e As System.EventArgs)
        If _isBusy Then Exit Sub

        If cUseTJ3.Checked Then
            criteriaGroup3.Enabled = True
        Else
            criteriaGroup3.Enabled = False
        End If
    End Sub

    Private Sub OnFormLoad(sender As System.Object, e As System.EventArgs)
        Try
            ' With no workbook open nothing is written, and any exception here is ignored.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count > 0 Then
                Call ApplyFilter()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Shared Function GetLocalizedText(index As Integer) As String
        Return ResourceStrings.StringTable.MNqA3mNKj59(index)
    End Function

    Private Shared Sub ReleaseExcel()
        ExcelTools.ExcelHelper.MsgErr()
    End Sub
End Class
