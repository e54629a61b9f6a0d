' Exports a finished workbook and keeps the form's controls in step with the chosen export mode.
' ExportWorkbook either appends the target's first-sheet rows to an existing file or saves the
' target under a new name, then closes the target without saving. The two handlers read a property
' of the sender, by the name GetLocalizedText returns, and when it is true they switch between the
' numeric input and the column and option controls, clearing InputText each time.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelToolboxForm6
    Inherits System.Windows.Forms.Form

    Public WithEvents Check2 As CheckBox
    Public WithEvents XlsFormatRadio As RadioButton
    Public WithEvents Option3 As RadioButton
    Public WithEvents CheckBox2 As CheckBox

    Private Sub ExportWorkbook(ByRef wbTarget As Excel.Workbook, ByVal f_MergeFsp As Boolean, ByVal f_NewFile As String, ByVal f_NewBook As Boolean)
        Dim lastRow As Integer
        Try
            ' Appending falls back to a plain save when the file to append to does not exist, so a
            ' missing path creates the file instead of failing.
            If f_NewBook Then
                If Not File.Exists(f_NewFile) Then
                    f_NewBook = False
                End If
            End If

            If f_NewBook Then
                Try
                    Dim wbExisting As Excel._Workbook = ExcelTools.ExcelHelper.ExcelApp.Workbooks.Open(f_NewFile, False)
                    Dim shExisting As Excel.Worksheet = CType(wbExisting.Sheets(1), Excel.Worksheet)
                    Dim shSource As Excel.Worksheet = CType(wbTarget.Sheets(1), Excel.Worksheet)
                    lastRow = ExcelTools.ExcelHelper.GetLastRow(shExisting, 0)
                    ' Rows are pasted just below the row GetLastRow reports; a result of 10 starts
                    ' the block at row 11. Whole rows are copied so the data keeps its column
                    ' positions.
                    shSource.UsedRange.EntireRow.Copy(shExisting.Rows(lastRow + 1))
                    ExcelTools.ExcelHelper.ExcelApp.CutCopyMode = CType(0, Excel.XlCutCopyMode)
                    wbExisting.Close(True)
                Catch ex As Exception
                    ' An append error is reported here, but the target is still closed below.
                    ExcelTools.ExcelHelper.MsgErr()
                End Try
            Else
                ' With f_MergeFsp set, SaveAs uses the default format; otherwise it forces the
                ' Excel 97-2003 format.
                If f_MergeFsp Then
                    CType(wbTarget, Excel._Workbook).SaveAs(f_NewFile)
                Else
                    CType(wbTarget, Excel._Workbook).SaveAs(f_NewFile, Excel.XlFileFormat.xlExcel8)
                End If
            End If

            ' Closed unsaved because its content is already in f_NewFile or in the existing
            ' workbook.
            CType(wbTarget, Excel._Workbook).Close(False)

        Catch oExp As System.Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub ShowInfoMessage(sender As Object, e As EventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(496034), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3080))

    End Sub

    Private Sub CloseForm(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The two checks on Option3 are complementary, so exactly one set of Enabled values is
    ''' applied.
    ''' </summary>
    Private Sub ApplyInitialState(sender As Object, e As EventArgs)
        If CBool(CallByName(sender, CStr(GetLocalizedText(321604)), CallType.Get)) Then
            If Option3.Checked = True Then
                NumericUpDown1.Enabled = True
                cCOL.Enabled = False
                Check2.Enabled = False
                CheckBox2.Enabled = False
                ZDBZ.Enabled = False
                InputText = ""
            End If
            If Option3.Checked = False Then
                NumericUpDown1.Enabled = False
                cCOL.Enabled = True
                Check2.Enabled = True
                CheckBox2.Enabled = True
                ZDBZ.Enabled = True
                InputText = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ApplyInitialState with the test inverted: an unchecked XlsFormatRadio enables the
    ''' numeric box and disables the other options.
    ''' </summary>
    Private Sub UpdateControlStates(sender As Object, e As EventArgs)

        If CBool(CallByName(sender, CStr(GetLocalizedText(321604)), CallType.Get)) Then

            If XlsFormatRadio.Checked = False Then

                NumericUpDown1.Enabled = True
                cCOL.Enabled = False
                Check2.Enabled = False
                CheckBox2.Enabled = False
                ZDBZ.Enabled = False
                InputText = ""

            End If

            If XlsFormatRadio.Checked = True Then

                NumericUpDown1.Enabled = False
                cCOL.Enabled = True
                Check2.Enabled = True
                CheckBox2.Enabled = True
                ZDBZ.Enabled = True
                InputText = ""

            End If

        End If

    End Sub
End Class
