' Rewrites every cell in the active workbook that has the active cell's fill color so that it
' holds a formula pointing at the same sheet and cell in other collected workbooks. The click
' handler runs three passes. First it records the marked cells on each sheet. Then it probes each
' collected file to learn which of those sheet names a reference into that file keeps. Last it
' writes one combined formula into every marked cell. Between steps it pumps messages and checks
' _isClosing, and before leaving early it restores screen updating, alerts, link prompts and
' automatic calculation.
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class ToolboxForm27
    Inherits Form

    ''' <summary>
    ''' Runs the whole job on one click. Each early exit after pass 2 has begun resets the Excel
    ''' application settings it changed, so the ordering of those resets relative to the passes
    ''' matters when adding new exits.
    ''' </summary>
    Private Sub UpdateWorkbookFormulas() Handles Command1.Click
        Dim cellCount As Integer
        Dim warned As Boolean
        Dim workbook As Excel.Workbook
        Dim sheetName As String
        Dim fileName As String
        Dim sheet As Excel.Worksheet
        ' Maps a sheet name to the joined relative addresses of its marked cells, in scan order.
        ' Only sheets with at least one marked cell get a key, and pass 3 iterates these keys.
        Dim addressMap As Dictionary(Of String, String)
        ' Maps a collected file path to the joined names of marked sheets whose trial reference
        ' into that file kept the sheet name. Files where no trial succeeded never get a key.
        Dim sheetsByFile As Dictionary(Of String, String)
        Dim formulaTemplate As String
        Dim targetRange As Excel.Range
        Dim area As Excel.Range
        Dim cell As Excel.Range
        Dim formulas(,) As Object
        Dim address As String
        Dim currentPath As String
        ' Fill color read from the active cell. Every used cell whose interior color equals it is
        ' treated as marked.
        Dim markColor As Integer
        Dim formulaText As String
        Dim originalFormula As Object
        Dim fileIndex As Integer
        Dim areaIndex As Integer
        Dim rowIndex As Integer
        Dim colIndex As Integer

        Try
            ' LoadSourceFolder may set SourceFolder. The form closes only if it is still empty
            ' afterwards.
            If ExcelTools.ExcelHelper.SourceFolder = "" Then
                ExcelTools.ExcelHelper.LoadSourceFolder()
                If ExcelTools.ExcelHelper.SourceFolder = "" Then
                    Close()
                    Call New ZCTIP().Show()
                    Exit Sub
                End If
            End If
            If ExcelTools.ExcelHelper.SourceFolder = "" Then Exit Sub

            ' ActiveCell and ActiveWorkbook are read next, so at least one workbook must be open.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("", MsgBoxStyle.Information, "")
                Exit Sub
            End If

            ' The active cell's fill color becomes the marker. Two specific color values are
            ' refused, and the form then closes, because any color accepted here is matched
            ' against every used cell.
            markColor = CInt(ExcelTools.ExcelHelper.ExcelApp.ActiveCell.Interior.Color)
            If markColor = -4142 OrElse markColor = 16777215 Then
                MsgBox("", MsgBoxStyle.Critical, "")
                Close()
                Exit Sub
            End If

            If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.No Then
                Close()
                Exit Sub
            End If

            cellCount = 0
            warned = False
            workbook = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook
            sheetName = ""
            fileName = ""
            currentPath = workbook.FullName
            address = ""
            formulaText = ""
            sheet = Nothing
            ' Gathers the candidate files using the folder and export options on the form. State
            ' is read right after as the list of file paths, with the active workbook's own path
            ' passed in.
            ExcelTools.ExcelHelper.CollectFiles(RadioFold.Checked, ExportCzmlCheck.Checked, True, currentPath, "", "")

            If TypeName(ExcelTools.ExcelHelper.State) = "" Then
                If ExcelTools.ExcelHelper.State = False Then
                    Activate()
                    Exit Sub
                End If
            End If

            ' State is used as an array whose entries start at index 1. An upper bound of 0 leaves
            ' no file to link to, so the user is told and the form stays open.
            If ExcelTools.ExcelHelper.State Is Nothing OrElse UBound(ExcelTools.ExcelHelper.State, 1) = 0 Then
                MsgBox("", MsgBoxStyle.Information, "")
                Activate()
                Exit Sub
            End If

            SummaryLabel.Text = ""
            DetailLabel.Text = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Name
            addressMap = New Dictionary(Of String, String)
            SetControlsEnabled(True)
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = workbook.Worksheets.Count

            ' Pass 1 walks every worksheet's used range. The progress bar advances once per sheet,
            ' so its maximum is the sheet count.
            For Each sheet In workbook.Worksheets
                sheetName = sheet.Name
                StatusLabel.Text = sheetName
                ProgressBar1.Value += 1
                Application.DoEvents()
                If _isClosing Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
                    Exit Sub
                End If

                For Each cell In sheet.UsedRange
                    ' Only an exact color match counts. A cell with a similar but different shade
                    ' is not marked.
                    If cell.Interior.Color = markColor Then
                        cellCount += 1
                        address = cell.Address(False, False)
                        ' The prompt appears once, when the 10001st marked cell is reached.
                        ' Answering Yes abandons the run before anything has been written.
                        ' Answering No continues with no further warnings.
                        If Not warned AndAlso cellCount > 10000 Then
                            warned = True
                            If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "") = MsgBoxResult.Yes Then
                                Close()
                                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                                ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                                ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
                                Exit Sub
                            End If
                        End If
                        ' The first marked cell on a sheet creates the key. Later cells are
                        ' appended, so each sheet's entry grows as its cells are found.
                        If Not addressMap.Keys.Contains(sheetName) Then
                            addressMap(sheetName) = address
                        Else
                            addressMap(sheetName) = addressMap(sheetName) & "" & address
                        End If
                    End If
                Next
            Next

            sheetsByFile = New Dictionary(Of String, String)
            SummaryLabel.Text = ""
            ' Calculation, screen updating and alerts are switched off before any cell is written,
            ' including the trial formulas of pass 2.
            ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationManual
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = False
            ' The workbook is backed up through UndoRecord before its first modification, which is
            ' the trial formula in pass 2.
            ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(workbook, 1)
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = UBound(ExcelTools.ExcelHelper.State, 1)

            ' Pass 2 reads State from index 1 up to its upper bound. Index 0 is never used as a
            ' file.
            For fileIndex = 1 To UBound(ExcelTools.ExcelHelper.State, 1)
                fileName = CStr(ExcelTools.ExcelHelper.State(fileIndex))
                ' The active workbook's own path is skipped, so a sheet is never linked back to
                ' itself.
                If fileName <> currentPath Then
                    DetailLabel.Text = fileName
                    ProgressBar1.Value += 1
                    Application.DoEvents()
                    If _isClosing Then
                        ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                        ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                        ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                        ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
                        Exit Sub
                    End If

                    For Each sheetName In addressMap.Keys
                        StatusLabel.Text = sheetName
                        Application.DoEvents()
                        If _isClosing Then
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                            ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                            ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
                            Exit Sub
                        End If
                        sheet = workbook.Worksheets(sheetName)
                        ' Only the first marked cell on the sheet serves as the probe. For
                        ' example, an entry beginning "B3" probes B3.
                        address = addressMap(sheetName).Split(","c)(0)
                        ' A trial formula naming the file's folder, file, sheet and the probe
                        ' address is written into the cell. Excel's stored text is read back, and
                        ' the original formula is put back. Any exception is swallowed, so a
                        ' rejected reference simply leaves that sheet unrecorded for the file.
                        Try
                            originalFormula = sheet.Range(address).Formula
                            sheet.Range(address).Formula = "" & Path.GetDirectoryName(fileName) & "" & Path.GetFileName(fileName) & "" & sheetName & "" & address
                            formulaText = CStr(sheet.Range(address).Formula)
                            sheet.Range(address).Formula = originalFormula
                            ' The sheet name surviving in the stored formula is taken as proof
                            ' that this file can serve that sheet, and the file-to-sheet entry is
                            ' then extended.
                            If formulaText.Contains("" & sheetName & "") OrElse formulaText.Contains("" & sheetName & "") Then
                                If Not sheetsByFile.Keys.Contains(fileName) Then
                                    sheetsByFile(fileName) = sheetName
                                Else
                                    sheetsByFile(fileName) = sheetsByFile(fileName) & "" & sheetName
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                End If
            Next

            SummaryLabel.Text = ""
            DetailLabel.Text = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Name
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = addressMap.Keys.Count
            formulaTemplate = ""
            targetRange = Nothing
            area = Nothing

            For Each sheetName In addressMap.Keys
                StatusLabel.Text = sheetName
                formulaTemplate = ""
                For Each fileName In sheetsByFile.Keys
                    ' Pass 3 builds one template per sheet from every file that recorded the
                    ' sheet. A sheet with no matching file keeps an empty template.
                    If sheetsByFile(fileName).Split("|"c).Contains(sheetName) Then
                        If formulaTemplate = "" Then
                            formulaTemplate = "" & Path.GetDirectoryName(fileName) & "" & Path.GetFileName(fileName) & "" & sheetName & ""
                        Else
                            formulaTemplate = formulaTemplate & "" & Path.GetDirectoryName(fileName) & "" & Path.GetFileName(fileName) & "" & sheetName & ""
                        End If
                    End If
                Next

                ProgressBar1.Value += 1
                Application.DoEvents()
                If _isClosing Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
                    Exit Sub
                End If

                sheet = workbook.Worksheets(sheetName)
                targetRange = Nothing
                ' All marked addresses on the sheet are unioned into one range, so contiguous
                ' marked cells can be handled area by area.
                For Each address In addressMap(sheetName).Split(","c)
                    area = sheet.Range(address)
                    If targetRange Is Nothing Then
                        targetRange = area
                    Else
                        targetRange = ExcelTools.ExcelHelper.ExcelApp.Union(targetRange, area)
                    End If
                Next

                If targetRange IsNot Nothing Then
                    ' Clearing the whole marked range first removes the old contents of
                    ' every marked cell.
                    targetRange.Value = Nothing
                    For areaIndex = 1 To targetRange.Areas.Count
                        Application.DoEvents()
                        If _isClosing Then
                            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                            ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                            ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
                            Exit Sub
                        End If
                        area = targetRange.Areas(areaIndex)
                        ' A single cell gets its formula directly, with the template's placeholder
                        ' replaced by that cell's relative address.
                        If area.Rows.Count = 1 AndAlso area.Columns.Count = 1 Then
                            address = area.Address(False, False)
                            area.Formula = formulaTemplate.Replace("", address)
                        Else
                            ' For a larger area, the formulas are read as a 1-based
                            ' two-dimensional array. Each element is filled with the template
                            ' localized to its cell's own address, and the array is written back
                            ' in one assignment instead of one write per cell.
                            formulas = area.Formula
                            For rowIndex = 1 To area.Rows.Count
                                For colIndex = 1 To area.Columns.Count
                                    formulas(rowIndex, colIndex) = formulaTemplate.Replace("", CStr(area(rowIndex, colIndex).Address(False, False)))
                                Next
                            Next
                            area.Formula = formulas
                        End If
                    Next
                End If
            Next

            ' Reached only when all three passes finish. The form's controls are reset and Excel's
            ' alerts, screen updating and automatic calculation are restored before the form
            ' closes.
            ExcelTools.ExcelHelper.ShowMessage("")
            SetControlsEnabled(False)
            ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
            Close()
            MsgBox("", MsgBoxStyle.Information, "")
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
