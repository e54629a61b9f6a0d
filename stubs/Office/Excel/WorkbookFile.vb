' Stand-in for Excel's interop library, written for this project (the host program can't be had):
' reads and writes workbook files: .xlsx and .xls through the NPOI package, .csv as text.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.XSSF.UserModel

Namespace Microsoft.Office.Interop.Excel

    Friend Module WorkbookFile

        Private Function IsCsv(path As String, format As XlFileFormat?) As Boolean
            Return If(format.HasValue, format.Value = XlFileFormat.xlCSV, path.EndsWith(".csv", StringComparison.OrdinalIgnoreCase))
        End Function

        Public Sub Load(book As Workbook, path As String)
            If IsCsv(path, Nothing) Then
                Dim sheet As New Worksheet(book, Global.System.IO.Path.GetFileNameWithoutExtension(path))
                book.SheetList.Add(sheet)
                Dim r = 0
                ' The text is always decoded as UTF-8, whereas Excel reads a .csv file that has no
                ' byte-order mark in the system's ANSI code page.
                For Each record In ReadCsv(File.ReadAllText(path, Encoding.UTF8))
                    r += 1
                    For c = 0 To record.Count - 1
                        sheet.SetCellInput(r, c + 1, record(c))
                    Next
                Next
                Return
            End If
            Dim wb As IWorkbook
            Using stream As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                wb = WorkbookFactory.Create(stream)
            End Using
            For i = 0 To wb.NumberOfSheets - 1
                Dim src = wb.GetSheetAt(i)
                Dim sheet As New Worksheet(book, src.SheetName)
                If wb.IsSheetVeryHidden(i) Then
                    sheet.Visible = XlSheetVisibility.xlSheetVeryHidden
                ElseIf wb.IsSheetHidden(i) Then
                    sheet.Visible = XlSheetVisibility.xlSheetHidden
                End If
                book.SheetList.Add(sheet)
                LoadSheet(wb, src, sheet)
            Next
            Dim active = Math.Min(wb.ActiveSheetIndex, book.SheetList.Count - 1)
            If active >= 0 Then book.ActiveSheetObject = book.SheetList(active)
            ' The selection and active cell are always reset to A1 on load, whereas Excel restores
            ' the selection saved in the file.
            If book.ActiveSheetObject IsNot Nothing Then
                book.ActiveSheetObject.Selection = New Range(book.ActiveSheetObject, 1, 1, 1, 1)
                book.ActiveSheetObject.ActiveCell = book.ActiveSheetObject.Selection
            End If
            LoadProperties(wb, book)
        End Sub

        ''' <summary>
        ''' Pictures in the file are not read into the sheet's shapes, whereas Excel keeps them when
        ''' it opens a workbook.
        ''' </summary>
        Private Sub LoadSheet(wb As IWorkbook, src As ISheet, sheet As Worksheet)
            Dim formatter As New DataFormatter(CultureInfo.InvariantCulture)
            Dim rows = src.GetRowEnumerator()
            While rows.MoveNext()
                Dim row = CType(rows.Current, IRow)
                Dim r = row.RowNum + 1
                If row.ZeroHeight Then sheet.HiddenRows.Add(r)
                If row.IsFormatted OrElse row.Height <> src.DefaultRowHeight Then sheet.RowHeights(r) = row.HeightInPoints
                For Each cell In row.Cells
                    Dim c = cell.ColumnIndex + 1
                    Dim data As New CellData
                    Select Case cell.CellType
                        Case CellType.Formula
                            data.Formula = "=" & cell.CellFormula
                            data.Value = ReadValue(cell, cell.CachedFormulaResultType)
                        Case Else
                            data.Value = ReadValue(cell, cell.CellType)
                    End Select
                    ReadStyle(wb, cell, data)
                    If cell.CellComment IsNot Nothing Then sheet.SetComment(r, c, cell.CellComment.String.String)
                    If cell.Hyperlink IsNot Nothing Then
                        Dim link = cell.Hyperlink
                        Dim isDoc = link.Type = HyperlinkType.Document
                        sheet.HyperlinkList.Add(New Hyperlink(sheet, New Range(sheet, r, c, r, c), If(isDoc, "", link.Address), If(isDoc, link.Address, ""), "", Nothing))
                    End If
                    If Not data.IsBlank Then sheet.Store(Key(r, c)) = data
                Next
            End While
            For i = 0 To src.NumMergedRegions - 1
                Dim m = src.GetMergedRegion(i)
                sheet.Merged.Add(New Area(m.FirstRow + 1, m.FirstColumn + 1, m.LastRow + 1, m.LastColumn + 1))
            Next
            ' Column widths and hidden columns are read only up to the last used column, whereas
            ' Excel keeps the settings of every column.
            Dim lastCol = sheet.UsedArea().C2
            For c = 0 To lastCol - 1
                If src.IsColumnHidden(c) Then sheet.HiddenCols.Add(c + 1)
                Dim w = src.GetColumnWidth(c)
                If w <> src.DefaultColumnWidth * 256 Then sheet.ColWidths(c + 1) = Math.Round(w / 256.0, 2)
            Next
            sheet.PageSetup.Orientation = If(src.PrintSetup.Landscape, XlPageOrientation.xlLandscape, XlPageOrientation.xlPortrait)
        End Sub

        Private Function ReadValue(cell As ICell, type As CellType) As Object
            Select Case type
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return Date.FromOADate(cell.NumericCellValue)
                    Return cell.NumericCellValue
                Case CellType.String
                    Dim s = cell.StringCellValue
                    Return If(s = "", Nothing, s)
                Case CellType.Boolean
                    Return cell.BooleanCellValue
                Case CellType.Error
                    Return FormulaError.ForInt(cell.ErrorCellValue).String
            End Select
            Return Nothing
        End Function

        ''' <summary>
        ''' Only number format, bold, italic, font size and name, left, center or right alignment,
        ''' wrap and solid fill colour are read back, so borders and underline written by SaveSheet
        ''' are lost on reopening, whereas Excel keeps all cell formatting.
        ''' </summary>
        Private Sub ReadStyle(wb As IWorkbook, cell As ICell, data As CellData)
            Dim style = cell.CellStyle
            If style Is Nothing Then Return
            Dim fmt = style.GetDataFormatString()
            If fmt IsNot Nothing AndAlso fmt <> "General" Then data.Style("NumberFormat") = fmt
            Dim font = style.GetFont(wb)
            If font.IsBold Then data.Style("Font.Bold") = True
            If font.IsItalic Then data.Style("Font.Italic") = True
            If font.FontHeightInPoints <> 11 Then data.Style("Font.Size") = font.FontHeightInPoints
            If font.FontName <> "Calibri" Then data.Style("Font.Name") = font.FontName
            Select Case style.Alignment
                Case HorizontalAlignment.Center : data.Style("HorizontalAlignment") = CInt(Constants.xlCenter)
                Case HorizontalAlignment.Left : data.Style("HorizontalAlignment") = CInt(Constants.xlLeft)
                Case HorizontalAlignment.Right : data.Style("HorizontalAlignment") = CInt(Constants.xlRight)
            End Select
            If style.WrapText Then data.Style("WrapText") = True
            If style.FillPattern = FillPattern.SolidForeground Then
                Dim rgb As Byte() = Nothing
                If TypeOf style Is XSSFCellStyle Then
                    Dim color = CType(style, XSSFCellStyle).FillForegroundXSSFColor
                    If color IsNot Nothing Then rgb = color.RGB
                Else
                    Dim color = CType(wb, HSSFWorkbook).GetCustomPalette().GetColor(style.FillForegroundColor)
                    If color IsNot Nothing Then rgb = color.RGB
                End If
                If rgb IsNot Nothing AndAlso rgb.Length >= 3 Then
                    Dim value = CDbl(rgb(0)) + rgb(1) * 256.0 + rgb(2) * 65536.0
                    data.Style("Interior.Color") = value
                    data.Style("Interior.ColorIndex") = Palette.IndexOf(value)
                    data.Style("Interior.Pattern") = 1
                End If
            End If
        End Sub

        Private Sub LoadProperties(wb As IWorkbook, book As Workbook)
            Dim props = CType(book.CustomDocumentProperties, Core.DocumentProperties)
            Dim x = TryCast(wb, XSSFWorkbook)
            ' Custom properties are read only from .xlsx files, and each comes back as a string,
            ' whereas Excel also reads them from .xls files and keeps their number, date and
            ' yes-or-no types.
            If x Is Nothing Then Return
            Dim custom = x.GetProperties().CustomProperties.GetUnderlyingProperties()
            For Each p In custom.GetPropertyList()
                props.Add(p.name, False, Core.MsoDocProperties.msoPropertyTypeString, If(p.Item Is Nothing, "", p.Item.ToString()))
            Next
        End Sub

        Public Sub Save(book As Workbook, path As String, format As XlFileFormat?)
            Dim dir = Global.System.IO.Path.GetDirectoryName(path)
            If dir <> "" AndAlso Not Directory.Exists(dir) Then Throw New Global.System.Runtime.InteropServices.COMException("Cannot access '" & path & "'.")
            If IsCsv(path, format) Then
                Dim sheet = If(book.ActiveSheetObject, book.SheetList(0))
                ' The text is written as UTF-8 with a byte-order mark even for xlCSV, whereas
                ' Excel writes xlCSV in the system's ANSI code page and uses UTF-8 only for its
                ' separate UTF-8 CSV format.
                File.WriteAllText(path, WriteCsv(sheet), New UTF8Encoding(True))
                Return
            End If
            Dim xls = If(format.HasValue, format.Value = XlFileFormat.xlExcel8, path.EndsWith(".xls", StringComparison.OrdinalIgnoreCase))
            Dim wb As IWorkbook = If(xls, CType(New HSSFWorkbook(), IWorkbook), New XSSFWorkbook())
            Dim styles As New Dictionary(Of String, ICellStyle)
            For Each sheet In book.SheetList
                Dim dest = wb.CreateSheet(sheet.Name)
                SaveSheet(wb, dest, sheet, styles)
                Dim i = wb.GetSheetIndex(dest)
                If sheet.Visible = XlSheetVisibility.xlSheetHidden Then wb.SetSheetHidden(i, SheetState.Hidden)
                If sheet.Visible = XlSheetVisibility.xlSheetVeryHidden Then wb.SetSheetHidden(i, SheetState.VeryHidden)
            Next
            If book.ActiveSheetObject IsNot Nothing Then
                Dim active = book.SheetList.IndexOf(book.ActiveSheetObject)
                wb.SetActiveSheet(active)
                wb.SetSelectedTab(active)
            End If
            Dim x = TryCast(wb, XSSFWorkbook)
            If x IsNot Nothing Then
                For Each p As Core.DocumentProperty In CType(book.CustomDocumentProperties, Core.DocumentProperties)
                    x.GetProperties().CustomProperties.AddProperty(p.Name, If(p.Value Is Nothing, "", p.Value.ToString()))
                Next
            End If
            Using stream As New FileStream(path, FileMode.Create, FileAccess.Write)
                wb.Write(stream)
            End Using
        End Sub

        Private Sub SaveSheet(wb As IWorkbook, dest As ISheet, sheet As Worksheet, styles As Dictionary(Of String, ICellStyle))
            Dim factory = wb.GetCreationHelper()
            Dim drawing As IDrawing = Nothing
            For Each pair In sheet.Store.OrderBy(Function(p) p.Key)
                Dim r = KeyRow(pair.Key), c = KeyCol(pair.Key)
                Dim cell = GetCell(dest, r, c)
                Dim data = pair.Value
                Dim written = False
                If data.Formula IsNot Nothing Then
                    ' A formula that NPOI cannot parse is silently saved as its stored value
                    ' instead, whereas Excel always saves the formula itself.
                    Try
                        cell.SetCellFormula(data.Formula.Substring(1))
                        written = True
                    Catch ex As Exception
                    End Try
                End If
                If Not written Then
                    Dim v = data.Value
                    If TypeOf v Is Double Then
                        cell.SetCellValue(CDbl(v))
                    ElseIf TypeOf v Is Date Then
                        cell.SetCellValue(CDate(v))
                    ElseIf TypeOf v Is Boolean Then
                        cell.SetCellValue(CBool(v))
                    ElseIf v IsNot Nothing Then
                        cell.SetCellValue(v.ToString())
                    End If
                End If
                Dim style = StyleFor(wb, data, styles)
                If style IsNot Nothing Then cell.CellStyle = style
            Next
            For Each pair In sheet.CommentMap
                If drawing Is Nothing Then drawing = dest.CreateDrawingPatriarch()
                Dim r = KeyRow(pair.Key), c = KeyCol(pair.Key)
                Dim anchor = factory.CreateClientAnchor()
                anchor.Col1 = c : anchor.Row1 = r - 1 : anchor.Col2 = c + 2 : anchor.Row2 = r + 3
                Dim note = drawing.CreateCellComment(anchor)
                note.String = factory.CreateRichTextString(pair.Value.Text())
                GetCell(dest, r, c).CellComment = note
            Next
            For Each link In sheet.HyperlinkList
                Dim isDoc = String.IsNullOrEmpty(link.Address)
                Dim h = factory.CreateHyperlink(If(isDoc, HyperlinkType.Document, If(link.Address.Contains("://") OrElse link.Address.StartsWith("mailto:"), HyperlinkType.Url, HyperlinkType.File)))
                h.Address = If(isDoc, link.SubAddress, link.Address)
                GetCell(dest, link.Range.Row, link.Range.Column).Hyperlink = h
            Next
            ' A picture is kept from its top-left to its bottom-right cell, as PNG.
            For Each picture In sheet.ShapeList.Where(Function(s) s.PictureFile IsNot Nothing)
                If drawing Is Nothing Then drawing = dest.CreateDrawingPatriarch()
                Dim first = picture.TopLeftCell, last = picture.BottomRightCell
                Dim anchor = factory.CreateClientAnchor()
                anchor.Col1 = first.Column - 1 : anchor.Row1 = first.Row - 1 : anchor.Col2 = last.Column : anchor.Row2 = last.Row
                Using image = Global.System.Drawing.Image.FromFile(picture.PictureFile), png As New MemoryStream()
                    image.Save(png, Global.System.Drawing.Imaging.ImageFormat.Png)
                    drawing.CreatePicture(anchor, wb.AddPicture(png.ToArray(), PictureType.PNG))
                End Using
            Next
            For Each m In sheet.Merged
                dest.AddMergedRegion(New CellRangeAddress(m.R1 - 1, m.R2 - 1, m.C1 - 1, m.C2 - 1))
            Next
            For Each pair In sheet.ColWidths
                dest.SetColumnWidth(pair.Key - 1, CInt(Math.Min(255, pair.Value) * 256))
            Next
            For Each c In sheet.HiddenCols
                dest.SetColumnHidden(c - 1, True)
            Next
            For Each pair In sheet.RowHeights
                If pair.Key <= 65536 OrElse TypeOf wb Is XSSFWorkbook Then GetRow(dest, pair.Key).HeightInPoints = CSng(pair.Value)
            Next
            For Each r In sheet.HiddenRows
                GetRow(dest, r).ZeroHeight = True
            Next
            dest.PrintSetup.Landscape = sheet.PageSetup.Orientation = XlPageOrientation.xlLandscape
        End Sub

        Private Function GetRow(dest As ISheet, r As Integer) As IRow
            Return If(dest.GetRow(r - 1), dest.CreateRow(r - 1))
        End Function

        Private Function GetCell(dest As ISheet, r As Integer, c As Integer) As ICell
            Dim row = GetRow(dest, r)
            Return If(row.GetCell(c - 1), row.CreateCell(c - 1))
        End Function

        ''' <summary>One NPOI style for each distinct set of formats (files hold a limited number of styles).</summary>
        Private Function StyleFor(wb As IWorkbook, data As CellData, styles As Dictionary(Of String, ICellStyle)) As ICellStyle
            Dim s = data.Style
            Dim fmt = If(s.ContainsKey("NumberFormat"), CStr(s("NumberFormat")), If(TypeOf data.Value Is Date, "yyyy/m/d", "General"))
            Dim keyParts = s.Where(Function(p) p.Key <> "NumberFormat").OrderBy(Function(p) p.Key).Select(Function(p) p.Key & "=" & Convert.ToString(p.Value, CultureInfo.InvariantCulture))
            Dim styleKey = fmt & "|" & String.Join("|", keyParts)
            If styleKey = "General|" Then Return Nothing
            Dim style As ICellStyle = Nothing
            If styles.TryGetValue(styleKey, style) Then Return style
            style = wb.CreateCellStyle()
            If fmt <> "General" Then style.DataFormat = wb.CreateDataFormat().GetFormat(fmt)
            Dim v As Object = Nothing
            If s.Keys.Any(Function(k) k.StartsWith("Font.")) Then
                Dim font = wb.CreateFont()
                If s.TryGetValue("Font.Bold", v) Then font.IsBold = CBool(v)
                If s.TryGetValue("Font.Italic", v) Then font.IsItalic = CBool(v)
                If s.TryGetValue("Font.Size", v) Then font.FontHeightInPoints = CDbl(v)
                If s.TryGetValue("Font.Name", v) Then font.FontName = CStr(v)
                If s.TryGetValue("Font.Underline", v) AndAlso CInt(v) <> -4142 Then font.Underline = FontUnderlineType.Single
                style.SetFont(font)
            End If
            If s.TryGetValue("HorizontalAlignment", v) Then
                Select Case CInt(v)
                    Case Constants.xlCenter : style.Alignment = HorizontalAlignment.Center
                    Case Constants.xlLeft : style.Alignment = HorizontalAlignment.Left
                    Case Constants.xlRight : style.Alignment = HorizontalAlignment.Right
                End Select
            End If
            If s.TryGetValue("WrapText", v) Then style.WrapText = CBool(v)
            If s.TryGetValue("Interior.Pattern", v) AndAlso CInt(v) = 1 AndAlso s.TryGetValue("Interior.Color", v) Then
                Dim color = CLng(v)
                Dim rgb = {CByte(color And 255), CByte((color >> 8) And 255), CByte((color >> 16) And 255)}
                If TypeOf style Is XSSFCellStyle Then
                    CType(style, XSSFCellStyle).SetFillForegroundColor(New XSSFColor(rgb))
                Else
                    Dim similar = CType(wb, HSSFWorkbook).GetCustomPalette().FindSimilarColor(rgb(0), rgb(1), rgb(2))
                    If similar IsNot Nothing Then style.FillForegroundColor = similar.Indexed
                End If
                style.FillPattern = FillPattern.SolidForeground
            End If
            For Each edge In {7, 8, 9, 10}
                If Not s.TryGetValue("Border." & edge & ".LineStyle", v) OrElse CInt(v) = -4142 Then Continue For
                Dim weight As Object = Nothing
                s.TryGetValue("Border." & edge & ".Weight", weight)
                Dim kind = If(weight IsNot Nothing AndAlso CInt(weight) = XlBorderWeight.xlMedium, BorderStyle.Medium,
                              If(weight IsNot Nothing AndAlso CInt(weight) = XlBorderWeight.xlThick, BorderStyle.Thick, BorderStyle.Thin))
                Select Case edge
                    Case 7 : style.BorderLeft = kind
                    Case 8 : style.BorderTop = kind
                    Case 9 : style.BorderBottom = kind
                    Case 10 : style.BorderRight = kind
                End Select
            Next
            styles(styleKey) = style
            Return style
        End Function

        ''' <summary>Splits CSV text into records (quoted fields may hold commas, quotes and line breaks).</summary>
        Friend Function ReadCsv(text As String) As List(Of List(Of String))
            Dim records As New List(Of List(Of String))
            Dim record As New List(Of String)
            Dim field As New StringBuilder
            Dim quoted = False, i = 0
            While i < text.Length
                Dim ch = text(i)
                If quoted Then
                    If ch = """"c Then
                        If i + 1 < text.Length AndAlso text(i + 1) = """"c Then field.Append(""""c) : i += 1 Else quoted = False
                    Else
                        field.Append(ch)
                    End If
                ElseIf ch = """"c Then
                    quoted = True
                ElseIf ch = ","c Then
                    record.Add(field.ToString()) : field.Clear()
                ElseIf ch = vbCr OrElse ch = vbLf Then
                    If ch = vbCr AndAlso i + 1 < text.Length AndAlso text(i + 1) = vbLf Then i += 1
                    record.Add(field.ToString()) : field.Clear()
                    records.Add(record) : record = New List(Of String)
                Else
                    field.Append(ch)
                End If
                i += 1
            End While
            If field.Length > 0 OrElse record.Count > 0 Then record.Add(field.ToString()) : records.Add(record)
            Return records
        End Function

        Friend Function WriteCsv(sheet As Worksheet) As String
            If sheet.Store.Count = 0 Then Return ""
            Dim used = sheet.UsedArea()
            Dim text As New StringBuilder
            For r = 1 To used.R2
                Dim fields As New List(Of String)
                For c = 1 To used.C2
                    Dim s = FormatValue(sheet.CellValue(r, c), CStr(sheet.CellStyle(r, c, "NumberFormat")))
                    If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                    fields.Add(s)
                Next
                text.Append(String.Join(",", fields)).Append(vbCrLf)
            Next
            Return text.ToString()
        End Function
    End Module

End Namespace
