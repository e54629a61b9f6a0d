' Handles the form's keyboard shortcuts and its startup display. Ctrl+M saves a setting from a
' yes/no prompt and closes the form. Ctrl+T opens the active workbook's saved file as a zip and
' compares the active cell's live value with the value stored in that file. Ctrl+F runs
' CleanUpWorksheetRows. Any exception in the key handler disposes the zip if one was opened, calls
' RestoreExcelState and shows the error message.
Imports ExcelTools.ExcelHelper
Imports System.IO
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools.Excel
Imports Microsoft.Office.Interop.Excel
Imports System.Threading.Thread
Imports Ionic.Zip.ZipFile'DotnetZip ZIP压缩驱动
Imports Microsoft.Win32
Partial Public Class About
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label

    '------------------窗体事件----------------------------------'

    Private Sub HandleShortcutKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Declared outside the Try so the Catch block can dispose the zip if it was opened before
        ' a later step threw.
        Dim zip As Ionic.Zip.ZipFile = Nothing
        Dim wb As Excel.Workbook
        Dim fullName As String
        Try
            '----------------Ctrl+M-------------'
            If e.KeyCode = Keys.M And e.Control Then
                If MsgBox("您是否想制作一个xlam加载宏?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "提示：") = MsgBoxResult.Yes Then
                    ' Answering Yes stores a resource string under the setting key, and No stores
                    ' an empty string, so the form closes with the setting written either way.
                    WriteSetting(CStr(GetResourceString(458314)), CStr(GetResourceString(7694)))
                Else
                    WriteSetting(CStr(GetResourceString(458314)), "")
                End If
                Me.Close()
            End If

            '----------------Ctrl+T-------------'
            If e.KeyCode = Keys.T And e.Control Then
                ' Without a workbook, or with one never saved (empty Path), there is no file on
                ' disk to read, so the shortcut does nothing.
                If ExcelApp.Workbooks.Count = 0 Then
                    Exit Sub
                End If
                wb = ExcelApp.ActiveWorkbook
                If wb.Path = "" Then
                    Exit Sub
                End If
                fullName = wb.FullName
                ' Only files whose lowercased name ends with one of two resource suffixes are
                ' opened. Any other file makes the shortcut exit silently.
                If fullName.ToLower.EndsWith(CStr(GetResourceString(58700))) OrElse fullName.ToLower.EndsWith(CStr(GetResourceString(58714))) Then
                    ' Reads the file on disk, so the comparison is against the last saved state
                    ' and not against unsaved edits.
                    zip = New Ionic.Zip.ZipFile(fullName, System.Text.Encoding.Default)
                    Dim xml As New xmlClass(zip)
                    Dim sheetDic As Dictionary(Of String, String) = xml.GetSheetNameDic(True)
                    Dim cellValue As Object = ExcelApp.ActiveCell.Value
                    Dim sheetFile As String = ""
                    ' If the active sheet's name is missing from the dictionary, sheetFile stays
                    ' empty when passed to GetValue.
                    If sheetDic.Keys.Contains(CStr(ExcelApp.ActiveSheet.Name)) Then
                        sheetFile = sheetDic(CStr(ExcelApp.ActiveSheet.Name))
                    End If
                    Dim savedValue As Object = xml.GetValue(sheetFile, ExcelApp.ActiveCell.Address(, , Excel.XlReferenceStyle.xlA1))
                    Dim isSame As Boolean = False
                    ' Both the type name and the value must match. For example, a live Double 5
                    ' against a stored String "5" differs by TypeName and counts as not the same.
                    If TypeName(cellValue) = TypeName(savedValue) AndAlso cellValue = savedValue Then
                        isSame = True
                    End If
                    ' One of two messages is chosen by isSame, and the stored value and its type
                    ' name follow it.
                    MsgBox(IIf(isSame, CStr(GetResourceString(548132)), CStr(GetResourceString(548144))) & CStr(GetResourceString(10494)) & CStr(GetResourceString(10494)) & CStr(GetResourceString(548158)) & CStr(savedValue) & CStr(GetResourceString(82762)) & CStr(GetResourceString(548186)) & TypeName(savedValue), MsgBoxStyle.Information, "提示：")
                    zip.Dispose()
                    xml.Dispose()
                Else
                    Exit Sub
                End If
            End If

            '----------------Ctrl+F-------------'
            If e.KeyCode = Keys.F And e.Control Then
                CleanUpWorksheetRows()
            End If

        Catch ex As Exception
            ' Only the zip is disposed here. The xml object is not disposed on this path.
            If zip Is Nothing Then
            Else
                zip.Dispose()
            End If
            RestoreExcelState()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "提示：")
        End Try
    End Sub


    Private Sub InitializeForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Owner = GetOwnerForm(Me)
        Dim ThisPath As String = CStr(ReadSetting(CStr(GetResourceString(400864))))
        ' When enabled, ZCHE is hidden and Label6 and LinkLabel2 are shown instead.
        If IsEnabled Then
            ZCHE.Visible = False
            Label6.Visible = True
            LinkLabel2.Visible = True
        End If

        If ThisPath <> "" Then
            InfoLabel.Text = ThisPath & CStr(GetResourceString(458344))
        End If

        ' ZCHE's caption depends on whether SourceFolder is set.
        If SourceFolder <> "" Then
            ZCHE.Text = CStr(GetResourceString(504080))
        Else
            ZCHE.Text = CStr(GetResourceString(502150))
        End If

        ThisPath = CStr(ReadSetting(CStr(GetResourceString(319856))))
        Dim HasXml As Boolean = True

        ' RadioButton2 is checked only when this setting matches, the path is set, and the file at
        ' ThisPath plus the suffix exists. If the setting matches but the file check fails,
        ' neither button is changed here.
        If ReadSetting(CStr(GetResourceString(319876))) = CStr(GetResourceString(7694)) Then
            If ThisPath <> "" Then
                If Dir(ThisPath & CStr(GetResourceString(548198)), FileAttribute.Normal) = "" Then
                    HasXml = False
                End If
            Else
                HasXml = False
            End If

            If HasXml Then
                RadioButton2.Checked = True
            End If
        Else
            RadioButton1.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Clicking this label closes the form.
    ''' </summary>
    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
