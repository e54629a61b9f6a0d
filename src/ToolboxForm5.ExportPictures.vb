' Exports the pictures of Excel workbooks to a folder by reading each workbook file as a zip
' package, not through the Excel object model. The form's radio options choose the source: the
' active workbook limited to a selected range, a trimmed range, selected shapes, the active sheet
' or all sheets, or otherwise workbook files picked in a dialog. In the range and selection modes,
' a first pass over the live sheet's shapes fills a dictionary from shape ID to output name. The
' later XML pass looks up that dictionary by the ID attribute in each drawing part. The XML pass
' walks each sheet's drawing anchors, builds a file name from the shape title or a nearby cell's
' value, and extracts the packaged image into the chosen folder. Progress, cancellation through
' _hasPendingChange and the final count message run across both passes.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports Excel = Microsoft.Office.Interop.Excel
Imports Ionic.Zip
Imports Microsoft.Office.Core
Imports ExcelTools

Partial Public Class ToolboxForm5
    Inherits System.Windows.Forms.Form

    '导出工作簿中的图片
    Private Sub ExportPicturesFromWorkbook(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim embedId As String = ""
        Dim tmp As String = ""
        ' Full paths of the workbooks to process; in the active-workbook modes it gets exactly one
        ' entry, the active workbook's FullName.
        Dim fileList As New List(Of String)
        Dim fileName As String = ""
        Dim wb As Excel.Workbook = Nothing
        Dim sht1 As Excel.Worksheet = Nothing
        ' Name of the active sheet, captured before sht1 is reused by the loops; in the four
        ' single-sheet modes it limits the XML pass to the sheet with this name.
        Dim sht As String = ""
        Dim rng0 As Excel.Range = Nothing
        Dim zip As ZipFile = Nothing
        Dim node1 As XmlNode = Nothing
        Dim ms0 As New System.IO.MemoryStream

        Dim addFileName As Boolean
        Dim addSheetName As Boolean
        Dim filePrefix As String
        Dim sheetPrefix As String
        Dim modeRange As Boolean
        Dim modeRangeEx As Boolean
        Dim modeSelectedShapes As Boolean
        Dim modeActiveSheet As Boolean
        Dim modeAllSheets As Boolean
        Dim overwrite As Boolean
        Dim nsmgr As XmlNamespaceManager
        Dim nameOffset As String
        ' Keyed by Excel shape ID, which is matched against the ID attribute read from the drawing
        ' XML; filled only in the range and selected-shape modes, where a missing key means the
        ' picture is not exported.
        Dim shapeNameDic As Dictionary(Of Integer, String)
        ' Number of pictures expected from the active workbook; it becomes the progress bar
        ' maximum for the extraction pass.
        Dim picCount As Integer
        Dim targetFolder As String
        Dim folderDialog As FolderBrowserDialog
        Dim progressMax As Integer
        Dim processSheet As Boolean
        Dim savedCount As Integer
        Dim existingCount As Integer
        ' FullName of every workbook open in Excel when extraction starts; only these files get
        ' live-cell position corrections.
        Dim openWorkbooks As List(Of String)
        Dim rangeRectList As List(Of RangeRectClass.RangeRect)                         '数据单元格区域分割后的所有小区域的列表
        Dim rowIndex As Integer
        Dim colIndex As Integer
        Dim shp As Excel.Shape
        Dim topLeftCell As Excel.Range
        Dim shpName As String
        Dim selectedCount As Integer
        Dim shpRange As Excel.ShapeRange
        Dim cell1 As Excel.Range
        Dim shp1 As Excel.Shape
        Dim shp1Name As String
        Dim row1 As Integer
        Dim col1 As Integer
        Dim wbCount As Integer
        Dim wbIndex As Integer
        Dim lastFile As Integer
        Dim fileIndex As Integer
        Dim sheetNameDic As Dictionary(Of String, String)
        Dim drawingXMLfileDic As Dictionary(Of String, String)
        Dim sheetName As String
        Dim shapeIdText As String
        Dim shapeTitle As String
        Dim picLeft As Double
        Dim picTop As Double
        Dim hasName As Boolean

        'xml相关
        Dim rangeXMLfile As XmlDocument
        Dim picName As String
        Dim picRow As Integer
        Dim picCol As Integer
        Dim anchorNode As XmlNode
        Dim wbXML As xmlClass
        Dim picFileName As String
        Dim fso As FileStream

        ' Any unexpected exception ends in ExcelHelper.MsgErr, after the currently open zip
        ' package is released.
        Try
            addFileName = GJ_HasFNname.Checked
            addSheetName = GJ_HasSheetName.Checked
            filePrefix = ""
            sheetPrefix = ""
            modeRange = GJ_R1.Checked
            modeRangeEx = GJ_R2.Checked
            modeSelectedShapes = GJ_R3.Checked
            modeActiveSheet = GJ_R4.Checked
            modeAllSheets = GJ_R5.Checked
            overwrite = GJ_Cover.Checked

            ' Registers the prefixes used by the XPath queries on the drawing XML; the prefix and
            ' namespace pairs come from the resource table.
            nsmgr = New XmlNamespaceManager(New NameTable())
            nsmgr.AddNamespace(ResourceStrings.StringTable.GetString(13964), CStr(GetIndexedItem(13976)))
            nsmgr.AddNamespace(CStr(GetIndexedItem(14094)), ResourceStrings.StringTable.GetString(14100))
            nsmgr.AddNamespace(ResourceStrings.StringTable.GetString(14210), CStr(GetIndexedItem(14216)))
            nsmgr.AddNamespace(CStr(GetIndexedItem(14354)), ResourceStrings.StringTable.GetString(14366))
            nsmgr.AddNamespace(ResourceStrings.StringTable.GetString(14490), CStr(GetIndexedItem(14500)))

            ' An empty nameOffset keeps names from shape titles or shape names; any non-empty
            ' value switches naming to the text of a cell, and four of its values move that cell
            ' by one column or row.
            nameOffset = ""
            If GJ_MC1.Checked Then
                nameOffset = ""
            End If
            If OptionRadio.Checked Then
                If GJ_ComboBox1.SelectedIndex = 0 Then
                    nameOffset = CStr(GetIndexedItem(57390))
                End If
                If GJ_ComboBox1.SelectedIndex = 1 Then
                    nameOffset = ResourceStrings.StringTable.GetString(57400)
                End If
                If GJ_ComboBox1.SelectedIndex = 2 Then
                    nameOffset = CStr(GetIndexedItem(57412))
                End If
                If GJ_ComboBox1.SelectedIndex = 3 Then
                    nameOffset = CStr(GetIndexedItem(57426))
                End If
                If GJ_ComboBox1.SelectedIndex = 4 Then
                    nameOffset = CStr(GetIndexedItem(57434))
                End If
            End If

            shapeNameDic = New Dictionary(Of Integer, String)
            picCount = 0

            ' The five options all work on the active workbook; when none is checked, workbook
            ' files are chosen through a file picker instead.
            If modeRange OrElse modeRangeEx OrElse modeSelectedShapes OrElse modeActiveSheet OrElse modeAllSheets Then
                If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                    MsgBox(GetIndexedItem(58614), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If
                wb = ExcelHelper.ExcelApp.ActiveWorkbook
                sht1 = ExcelHelper.ExcelApp.ActiveSheet
                sht = sht1.Name
                ' An empty Path means the workbook was never saved, and the extraction pass needs
                ' a file on disk to open as a zip.
                If wb.Path = "" Then
                    MsgBox(GetIndexedItem(58650), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If
                ' Only two extensions are accepted, because the file is opened as a zip package
                ' later.
                If Not (LCase(Path.GetExtension(wb.Name)) = CStr(GetIndexedItem(58700)) Or LCase(Path.GetExtension(wb.Name)) = ResourceStrings.StringTable.GetString(58714)) Then
                    MsgBox(ResourceStrings.StringTable.GetString(58728), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If
                ' A sheet with no shapes ends every single-sheet mode here; the all-sheets mode
                ' goes on because other sheets may still hold pictures.
                If sht1.Shapes.Count = 0 Then
                    If modeRange OrElse modeRangeEx OrElse modeSelectedShapes OrElse modeActiveSheet Then
                        MsgBox(GetIndexedItem(58810), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                        Exit Sub
                    End If
                End If
                ' Pictures are read from the saved file, not from Excel's memory, so unsaved
                ' changes would not appear in the output; the user must confirm with Yes to
                ' continue.
                If Not wb.Saved Then
                    If MsgBox(GetIndexedItem(58846), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                End If

                If modeRange OrElse modeRangeEx Then
                    ' The selection's type name must equal the range type name from the resource
                    ' table; a selected shape or chart stops the range modes here.
                    If TypeName(ExcelHelper.ExcelApp.Selection) <> ResourceStrings.StringTable.GetString(3388) Then
                        MsgBox(ResourceStrings.StringTable.GetString(58956), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                        Exit Sub
                    End If
                    rng0 = ExcelHelper.ExcelApp.Selection
                    If modeRangeEx Then
                        If sht1.ProtectContents Then
                            MsgBox(ResourceStrings.StringTable.GetString(59012), MsgBoxStyle.Information, GetIndexedItem(3290))
                            Exit Sub
                        End If
                        ' Protected sheets are refused before the selection is narrowed by
                        ' ExcelHelper.TrimRange; a Nothing result means no cells remain to search.
                        rng0 = ExcelHelper.TrimRange(rng0, 3)
                        If rng0 Is Nothing Then
                            MsgBox(ResourceStrings.StringTable.GetString(59072), MsgBoxStyle.Information, GetIndexedItem(3290))
                            Exit Sub
                        End If
                    End If
                    ' Splits the range into rectangles so that a selection made of several areas
                    ' can be tested cell by cell with IsCellinRangeRects.
                    rangeRectList = RangeRectClass.RangeToRangeRects(rng0)
                    SetGjControlsEnabled(True)
                    GJ_ProgressBar1.Value = 0
                    GJ_ProgressBar1.Maximum = sht1.Shapes.Count
                    topLeftCell = Nothing
                    rowIndex = 0
                    colIndex = 0
                    ' The bar advances once per shape, pictures or not, matching the Maximum of
                    ' Shapes.Count set above.
                    For Each shp In sht1.Shapes
                        GJ_ProgressBar1.Value += 1
                        Application.DoEvents()
                        ' DoEvents lets the form handle clicks, and _hasPendingChange is the
                        ' cancel signal; screen updating is restored before leaving.
                        If _hasPendingChange Then
                            ExcelHelper.ExcelApp.ScreenUpdating = True
                            Exit Sub
                        End If
                        If shp.Type = MsoShapeType.msoPicture Then
                            topLeftCell = shp.TopLeftCell
                            rowIndex = topLeftCell.Row
                            colIndex = topLeftCell.Column
                            ' A picture anchored in a very narrow cell is counted in the next
                            ' column when its left edge is close to that column. Example: a cell 6
                            ' points wide starting at 100, with the next column at 106; a shape at
                            ' Left 104 gives 107 > 106, so colIndex grows by one.
                            If topLeftCell.Width < 10 Then
                                If shp.Left + 3 > topLeftCell.Offset(0, 1).Left Then
                                    colIndex += 1
                                End If
                            End If
                            If topLeftCell.Height < 10 Then
                                If shp.Top + 3 > topLeftCell.Offset(1, 0).Top Then
                                    rowIndex += 1
                                End If
                            End If
                            ' Only pictures whose corrected anchor cell lies inside the rectangles
                            ' get a name entry and are counted.
                            If RangeRectClass.IsCellinRangeRects(rangeRectList, rowIndex, colIndex) Then
                                shpName = shp.Name
                                If nameOffset <> "" Then
                                    ' The decrements stop at 1, so Cells is never asked for row or
                                    ' column 0; the increments have no upper bound.
                                    If nameOffset = CStr(GetIndexedItem(57400)) Then
                                        If colIndex > 1 Then
                                            colIndex -= 1
                                        End If
                                    End If
                                    If nameOffset = CStr(GetIndexedItem(57412)) Then
                                        colIndex += 1
                                    End If
                                    If nameOffset = ResourceStrings.StringTable.GetString(57426) Then
                                        If rowIndex > 1 Then
                                            rowIndex -= 1
                                        End If
                                    End If
                                    If nameOffset = ResourceStrings.StringTable.GetString(57434) Then
                                        rowIndex += 1
                                    End If
                                    ' Reads a property of the shifted cell by late binding, using
                                    ' a name from the resource table. ExcelHelper.GetValidFileName
                                    ' then turns that value into a file name.
                                    shpName = CStr(ExcelHelper.GetValidFileName(CallByName(sht1.Cells(rowIndex, colIndex), CStr(GetIndexedItem(10206)), CallType.Get), True))
                                End If
                                ' Indexing by shape ID means that a repeated ID keeps only the
                                ' last name assigned.
                                shapeNameDic(shp.ID) = shpName
                                picCount += 1
                            End If
                        End If
                    Next
                    SetGjControlsEnabled(False)
                    ' Each range mode has its own message when no picture lies in the range.
                    If modeRange Then
                        If picCount = 0 Then
                            MsgBox(ResourceStrings.StringTable.GetString(59118), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                            Exit Sub
                        End If
                    End If
                    If modeRangeEx Then
                        If picCount = 0 Then
                            MsgBox(ResourceStrings.StringTable.GetString(59158), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                            Exit Sub
                        End If
                    End If
                End If

                If modeSelectedShapes Then
                    ' Only two selection type names qualify; any other selection leaves picCount
                    ' at 0 and ends in the message below.
                    If TypeName(ExcelHelper.ExcelApp.Selection) = ResourceStrings.StringTable.GetString(59202) OrElse TypeName(ExcelHelper.ExcelApp.Selection) = CStr(GetIndexedItem(59220)) Then
                        selectedCount = 0
                        ' The shape range is fetched through a late-bound property, so it works
                        ' for either selection type.
                        shpRange = CallByName(ExcelHelper.ExcelApp.Selection, ResourceStrings.StringTable.GetString(59252), CallType.Get)
                        ' A counting pass first, because the shape range gives no count used here
                        ' and the bar needs its Maximum before the main loop.
                        For Each shp1 In shpRange
                            selectedCount += 1
                        Next
                        SetGjControlsEnabled(True)
                        GJ_ProgressBar1.Value = 0
                        GJ_ProgressBar1.Maximum = selectedCount
                        cell1 = Nothing
                        row1 = 0
                        col1 = 0
                        For Each shp1 In shpRange
                            GJ_ProgressBar1.Value += 1
                            Application.DoEvents()
                            If _hasPendingChange Then
                                ExcelHelper.ExcelApp.ScreenUpdating = True
                                Exit Sub
                            End If
                            If shp1.Type = MsoShapeType.msoPicture Then
                                cell1 = shp1.TopLeftCell
                                row1 = cell1.Row
                                col1 = cell1.Column
                                ' Unlike the range modes, this has no cell-width test, so any
                                ' picture whose left edge is within 3 points of the next column
                                ' moves one column. Example: next column at 200 and Left 198 gives
                                ' 201 > 200.
                                If shp1.Left + 3 > cell1.Offset(0, 1).Left Then
                                    col1 += 1
                                End If
                                If shp1.Top + 3 > cell1.Offset(1, 0).Top Then
                                    row1 += 1
                                End If
                                shp1Name = shp1.Name
                                If nameOffset <> "" Then
                                    If nameOffset = ResourceStrings.StringTable.GetString(57400) Then
                                        If col1 > 1 Then
                                            col1 -= 1
                                        End If
                                    End If
                                    If nameOffset = ResourceStrings.StringTable.GetString(57412) Then
                                        col1 += 1
                                    End If
                                    If nameOffset = ResourceStrings.StringTable.GetString(57426) Then
                                        If row1 > 1 Then
                                            row1 -= 1
                                        End If
                                    End If
                                    If nameOffset = CStr(GetIndexedItem(57434)) Then
                                        row1 += 1
                                    End If
                                    shp1Name = CStr(ExcelHelper.GetValidFileName(CallByName(sht1.Cells(row1, col1), ResourceStrings.StringTable.GetString(10206), CallType.Get), True))
                                End If
                                shapeNameDic(shp1.ID) = shp1Name
                                picCount += 1
                            End If
                        Next
                    End If
                    ' Runs even when the selection was not of a shape type, so the controls are
                    ' always set back.
                    SetGjControlsEnabled(False)
                    If picCount = 0 Then
                        MsgBox(ResourceStrings.StringTable.GetString(59276), MsgBoxStyle.Information, GetIndexedItem(3290))
                        Exit Sub
                    End If
                End If

                ' No names are stored here, so the XML pass names every picture on the active
                ' sheet itself; the count only sizes the progress bar.
                If modeActiveSheet Then
                    For Each shp In sht1.Shapes
                        If shp.Type = MsoShapeType.msoPicture Then
                            picCount += 1
                        End If
                    Next
                    If picCount = 0 Then
                        MsgBox(ResourceStrings.StringTable.GetString(59306), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                        Exit Sub
                    End If
                End If

                If modeAllSheets Then
                    ' Reuses sht1 as the loop variable, while sht still holds the active sheet's
                    ' name; picCount sums pictures over all worksheets.
                    For Each sht1 In wb.Worksheets
                        For Each shp In sht1.Shapes
                            If shp.Type = MsoShapeType.msoPicture Then
                                picCount += 1
                            End If
                        Next
                    Next
                    If picCount = 0 Then
                        MsgBox(GetIndexedItem(59342), MsgBoxStyle.Information, GetIndexedItem(3290))
                        Exit Sub
                    End If
                End If

                fileList.Add(wb.FullName)
            Else
                ' Returns the chosen workbook paths; options from two form checkboxes and resource
                ' strings are passed through to the picker.
                fileList = ExcelHelper.ShowFilePicker(GJ_R7.Checked, GJ_ZML.Checked, CStr(GetIndexedItem(59378)), "", ResourceStrings.StringTable.GetString(59400), CStr(GetIndexedItem(59470)))
                If fileList.Count = 0 Then
                    MsgBox(ResourceStrings.StringTable.GetString(59532), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If
            End If

            targetFolder = ""
            folderDialog = New FolderBrowserDialog
            ' The last folder used is read from the settings and preselected only if it still
            ' exists.
            If My.Computer.FileSystem.DirectoryExists(CStr(ExcelTools.ExcelHelper.ReadSetting(GetIndexedItem(19518)))) Then
                folderDialog.SelectedPath = ExcelHelper.ReadSetting(ResourceStrings.StringTable.GetString(19518))
            End If
            folderDialog.Description = ResourceStrings.StringTable.GetString(58306)
            folderDialog.ShowNewFolderButton = True
            ' A confirmed folder is saved for next time; cancelling leaves targetFolder empty,
            ' which ends the export below.
            If folderDialog.ShowDialog() = DialogResult.OK Then
                targetFolder = folderDialog.SelectedPath
                ExcelHelper.WriteSetting(CStr(GetIndexedItem(19518)), targetFolder)
            End If
            If targetFolder = "" Then
                Exit Sub
            End If
            ' Drops a trailing copy of the string that is later placed between the folder and the
            ' file name, so it is not doubled.
            If Strings.Right(targetFolder, 1) = CStr(GetIndexedItem(17706)) Then
                targetFolder = Strings.Left(targetFolder, Len(targetFolder) - 1)
            End If

            ' In file mode the bar counts workbooks; in the active-workbook modes it counts
            ' pictures.
            progressMax = fileList.Count
            If modeRange OrElse modeRangeEx OrElse modeSelectedShapes OrElse modeActiveSheet OrElse modeAllSheets Then
                progressMax = picCount
            End If
            processSheet = False
            SetGjControlsEnabled(True)
            GJ_ProgressBar1.Value = 0
            GJ_ProgressBar1.Maximum = progressMax
            savedCount = 0
            existingCount = 0

            ' Snapshot of the open workbooks' full paths; a file in this list can be read through
            ' the live workbook when cell positions need correcting.
            openWorkbooks = New List(Of String)
            wbCount = ExcelHelper.ExcelApp.Workbooks.Count
            For wbIndex = 1 To wbCount
                openWorkbooks.Add(ExcelHelper.ExcelApp.Workbooks(wbIndex).FullName)
            Next

            lastFile = fileList.Count - 1
            For fileIndex = 0 To lastFile
                fileName = fileList(fileIndex)
                ' With the file-name option, every output name starts with the workbook's base
                ' name plus the same separator string used for sheet prefixes.
                filePrefix = CStr(IIf(addFileName, Path.GetFileNameWithoutExtension(fileName) & CStr(GetIndexedItem(5242)), ""))
                If nameOffset <> "" Then
                    If openWorkbooks.Contains(fileName) Then
                        ' Workbooks is indexed by bare file name, so the open workbook is found
                        ' from the full path kept in fileList.
                        wb = ExcelHelper.ExcelApp.Workbooks(Path.GetFileName(fileName))
                    End If
                End If

                Try
                    ' Entry names are decoded with Encoding.Default; a file that cannot be opened
                    ' as a zip is reported and skipped, and no progress is added for it.
                    zip = New ZipFile(fileName, Encoding.Default)
                Catch ex As Exception
                    MsgBox(ResourceStrings.StringTable.GetString(59590) & fileName & CStr(GetIndexedItem(59600)), MsgBoxStyle.Information)
                    Continue For
                End Try

                ' In file mode the bar moves once per workbook; the other modes move it once per
                ' saved picture further down.
                If Not (modeRange OrElse modeRangeEx OrElse modeSelectedShapes OrElse modeActiveSheet OrElse modeAllSheets) Then
                    GJ_ProgressBar1.Value += 1
                End If
                Application.DoEvents()
                If _hasPendingChange Then
                    ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                ' xmlClass reads the package: one map from sheet names for cell lookups, and one
                ' from sheet name to drawing part file name. Only sheets in the drawing map are
                ' visited below.
                wbXML = New xmlClass(zip)
                sheetNameDic = wbXML.GetSheetNameDic(True)
                drawingXMLfileDic = wbXML.GetDrawingXMLfileDic()

                For Each sheetName In drawingXMLfileDic.Keys
                    If modeRange OrElse modeRangeEx OrElse modeSelectedShapes OrElse modeActiveSheet Then
                        processSheet = False
                        ' The four single-sheet modes process only the sheet whose name matches
                        ' the active sheet; all-sheets and file mode process every sheet listed.
                        If sheetName = sht Then
                            processSheet = True
                        End If
                    Else
                        processSheet = True
                    End If

                    If processSheet Then
                        If nameOffset <> "" Then
                            If openWorkbooks.Contains(fileName) Then
                                ' The live sheet is needed so anchor positions can be corrected
                                ' with real cell coordinates.
                                sht1 = wb.Sheets(sheetName)
                            End If
                        End If
                        If addSheetName Then
                            ' Three strings are removed from the sheet name before it becomes a
                            ' prefix; a name that becomes empty gets no separator.
                            sheetPrefix = sheetName.Replace(ResourceStrings.StringTable.GetString(16586), "").Replace(CStr(GetIndexedItem(21734)), "").Replace(ResourceStrings.StringTable.GetString(12510), "")
                            If sheetPrefix <> "" Then
                                sheetPrefix = sheetPrefix & ResourceStrings.StringTable.GetString(5242)
                            End If
                        Else
                            sheetPrefix = ""
                        End If

                        ' Full entry path of the sheet's drawing part inside the package, built
                        ' from a resource prefix and the mapped file name.
                        tmp = ResourceStrings.StringTable.GetString(59646) & drawingXMLfileDic(sheetName)
                        picRow = 0
                        picCol = 0
                        shapeIdText = ""
                        shapeTitle = ""
                        picFileName = ""
                        picLeft = 0
                        picTop = 0
                        hasName = True

                        ' A sheet whose drawing part is not in the package is skipped without
                        ' error.
                        If zip.EntryFileNames.Contains(tmp) Then
                            rangeXMLfile = New XmlDocument
                            xmlClass.LoadXml(rangeXMLfile, zip, tmp)

                            ' Each anchor node describes one placed object; anchors without the
                            ' node queried next are not pictures here and are skipped.
                            For Each anchorNode In rangeXMLfile.SelectNodes(ResourceStrings.StringTable.GetString(59674), nsmgr)
                                node1 = anchorNode.SelectSingleNode(CStr(GetIndexedItem(59732)), nsmgr)
                                If node1 IsNot Nothing Then
                                    ' The ID attribute is the same number Excel reports as
                                    ' Shape.ID, which links this entry to shapeNameDic.
                                    shapeIdText = node1.Attributes(CStr(GetIndexedItem(2220))).Value
                                    shapeTitle = node1.Attributes(CStr(GetIndexedItem(14736))).Value
                                    node1 = anchorNode.SelectSingleNode(CStr(GetIndexedItem(59794)), nsmgr)
                                    ' The anchor's column index is shifted by one to match the
                                    ' 1-based Cells indexing; the row below is handled the same
                                    ' way.
                                    picCol = CInt(CDbl(node1.InnerText) + 1)
                                    node1 = anchorNode.SelectSingleNode(CStr(GetIndexedItem(59830)), nsmgr)
                                    picRow = CInt(CDbl(node1.InnerText) + 1)
                                    node1 = anchorNode.SelectSingleNode(ResourceStrings.StringTable.GetString(59866), nsmgr)
                                    ' The embed attribute holds a relationship ID that
                                    ' GetPicNameFromXML resolves, through the drawing part, to the
                                    ' image file name inside the package.
                                    embedId = node1.Attributes(ResourceStrings.StringTable.GetString(59924)).Value
                                    picFileName = wbXML.GetPicNameFromXML(drawingXMLfileDic(sheetName), embedId)
                                    node1 = anchorNode.SelectSingleNode(ResourceStrings.StringTable.GetString(59942), nsmgr)
                                    ' Offsets in the package are in EMUs, and 12700 EMUs make one
                                    ' point, the unit of Range.Left and Range.Top. Example:
                                    ' 1270000 becomes 100 points.
                                    picLeft = CDbl(node1.Attributes(ResourceStrings.StringTable.GetString(39374)).Value) / 12700
                                    picTop = CDbl(node1.Attributes(ResourceStrings.StringTable.GetString(60004)).Value) / 12700
                                    picName = shapeTitle
                                    hasName = True

                                    ' In the range and selection modes the name comes only from
                                    ' the first pass; a picture with no entry gets hasName = False
                                    ' and is not written.
                                    If modeRange OrElse modeRangeEx OrElse modeSelectedShapes Then
                                        If shapeNameDic.Keys.Contains(CInt(shapeIdText)) Then
                                            picName = shapeNameDic(CInt(shapeIdText))
                                        Else
                                            hasName = False
                                        End If
                                    ElseIf nameOffset <> "" Then
                                        ' Position correction uses the live sheet only when the
                                        ' file is open in Excel; for other files the anchor cell
                                        ' is used as it stands, before the one-step shift below.
                                        If openWorkbooks.Contains(fileName) Then
                                            rng0 = sht1.Cells(picRow, picCol)
                                            If picLeft + 3 > rng0.Offset(0, 1).Left Then
                                                picCol += 1
                                            End If
                                            If picTop + 3 > rng0.Offset(1, 0).Top Then
                                                picRow += 1
                                            End If
                                        End If
                                        If nameOffset = CStr(GetIndexedItem(57400)) Then
                                            If picCol > 1 Then
                                                picCol -= 1
                                            End If
                                        End If
                                        If nameOffset = CStr(GetIndexedItem(57412)) Then
                                            picCol += 1
                                        End If
                                        If nameOffset = CStr(GetIndexedItem(57426)) Then
                                            If picRow > 1 Then
                                                picRow -= 1
                                            End If
                                        End If
                                        If nameOffset = CStr(GetIndexedItem(57434)) Then
                                            picRow += 1
                                        End If
                                        ' The cell text is read from the package XML, not from
                                        ' Excel; if the sheet is missing from sheetNameDic,
                                        ' picName stays the shape title.
                                        If sheetNameDic.Keys.Contains(sheetName) Then
                                            picName = CStr(GetXmlCellValue(wbXML, sheetNameDic(sheetName), picRow, picCol))
                                        End If
                                    End If

                                    If hasName Then
                                        ' An empty cell or name falls back to the shape title from
                                        ' the XML.
                                        If picName = "" Then
                                            picName = shapeTitle
                                        End If
                                        ' A last four characters matching any of five resource
                                        ' strings, ignoring case, are removed before the extension
                                        ' of the packaged file is added; the five-character check
                                        ' below does the same for two more strings.
                                        If LCase(Strings.Right(picName, 4)) = ResourceStrings.StringTable.GetString(57904) Or LCase(Strings.Right(picName, 4)) = ResourceStrings.StringTable.GetString(57916) Or LCase(Strings.Right(picName, 4)) = ResourceStrings.StringTable.GetString(57928) Or LCase(Strings.Right(picName, 4)) = ResourceStrings.StringTable.GetString(57940) Or LCase(Strings.Right(picName, 4)) = ResourceStrings.StringTable.GetString(57952) Then
                                            picName = Strings.Left(picName, Len(picName) - 4)
                                        End If
                                        If LCase(Strings.Right(picName, 5)) = CStr(GetIndexedItem(57964)) Or LCase(Strings.Right(picName, 5)) = ResourceStrings.StringTable.GetString(57978) Then
                                            picName = Strings.Left(picName, Len(picName) - 5)
                                        End If
                                        ' _currentText is put in front of every picture name.
                                        picName = _currentText & picName
                                        ' Nine strings are each replaced with the separator
                                        ' string, so characters taken from cells or titles become
                                        ' that separator in the file name.
                                        picName = Replace(picName, CStr(GetIndexedItem(17706)), CStr(GetIndexedItem(5242)))
                                        picName = Replace(picName, ResourceStrings.StringTable.GetString(4082), ResourceStrings.StringTable.GetString(5242))
                                        picName = Replace(picName, ResourceStrings.StringTable.GetString(12522), CStr(GetIndexedItem(5242)))
                                        picName = Replace(picName, ResourceStrings.StringTable.GetString(21716), ResourceStrings.StringTable.GetString(5242))
                                        picName = Replace(picName, CStr(GetIndexedItem(21722)), ResourceStrings.StringTable.GetString(5242))
                                        picName = Replace(picName, CStr(GetIndexedItem(21728)), ResourceStrings.StringTable.GetString(5242))
                                        picName = Replace(picName, ResourceStrings.StringTable.GetString(16586), ResourceStrings.StringTable.GetString(5242))
                                        picName = Replace(picName, CStr(GetIndexedItem(21734)), CStr(GetIndexedItem(5242)))
                                        picName = Replace(picName, ResourceStrings.StringTable.GetString(12510), ResourceStrings.StringTable.GetString(5242))

                                        ' Output path: folder, separator, optional workbook
                                        ' prefix, optional sheet prefix, picture name, and the
                                        ' extension of the packaged image.
                                        tmp = targetFolder & ResourceStrings.StringTable.GetString(17706) & filePrefix & sheetPrefix & picName & Path.GetExtension(picFileName)
                                        ' Existing files are counted either way; without
                                        ' overwrite, ExcelHelper.ReformatText builds a different
                                        ' path, and with overwrite FileMode.Create below truncates
                                        ' the old file.
                                        If File.Exists(tmp) Then
                                            existingCount += 1
                                            If Not overwrite Then
                                                tmp = ExcelHelper.ReformatText(tmp, True)
                                            End If
                                        End If

                                        fso = New FileStream(tmp, FileMode.Create)
                                        ' The image entry's path is a resource prefix plus the
                                        ' resolved file name; Extract writes its bytes into the
                                        ' open stream.
                                        zip(CStr(GetIndexedItem(60010)) & picFileName).Extract(fso)
                                        fso.Close()
                                        savedCount += 1

                                        ' Only written pictures advance the bar, so pictures
                                        ' skipped for lack of a name leave it short of Maximum.
                                        If modeRange OrElse modeRangeEx OrElse modeSelectedShapes OrElse modeActiveSheet OrElse modeAllSheets Then
                                            GJ_ProgressBar1.Value += 1
                                            Application.DoEvents()
                                            If _hasPendingChange Then
                                                ExcelHelper.ExcelApp.ScreenUpdating = True
                                                ExcelHelper.ExcelApp.DisplayAlerts = True
                                                ExcelHelper.ExcelApp.AskToUpdateLinks = True
                                                Exit Sub
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next

                ' The package and its reader are released before the next file is opened.
                zip.Dispose()
                wbXML.Dispose()
            Next

            SetGjControlsEnabled(False)
            ' The form closes only when at least one picture was written; the message with saved
            ' and existing counts is shown in both cases.
            If savedCount > 0 Then
                Me.Close()
            End If
            MsgBox(String.Format(ResourceStrings.StringTable.GetString(60032), savedCount, existingCount), MsgBoxStyle.Information, GetIndexedItem(3290))

        Catch ex As Exception
            ' Releases the package still open when the error happened, so the workbook file is not
            ' left locked.
            If zip IsNot Nothing Then
                zip.Dispose()
            End If
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
