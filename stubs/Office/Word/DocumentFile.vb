' Stand-in for Word's interop library, written for this project (the host program can't be had):
' reads and writes documents: .docx through the NPOI package (a .doc is read and written in the
' same format, since the old binary one can't be written), .txt as plain text.
Imports System.IO
Imports System.Text
Imports NPOI.OpenXmlFormats.Wordprocessing
Imports NPOI.XWPF.Model
Imports NPOI.XWPF.UserModel

Namespace Microsoft.Office.Interop.Word

    Friend Module DocumentFile

        Private Function IsText(path As String, format As Integer?) As Boolean
            Return If(format.HasValue, format.Value = 2, path.EndsWith(".txt", StringComparison.OrdinalIgnoreCase))
        End Function

        Public Sub Load(doc As Document, path As String)
            If IsText(path, Nothing) Then
                Dim text = File.ReadAllText(path, Encoding.UTF8).Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)
                If text.EndsWith(vbCr) Then text = text.Substring(0, text.Length - 1)
                doc.Body.Insert(0, text, format:=New CharFormat)
                Return
            End If
            Dim package As XWPFDocument
            Using stream As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                package = New XWPFDocument(stream)
            End Using
            ReadBody(doc.Body, package.BodyElements)
            Dim policy As New XWPFHeaderFooterPolicy(package)
            ' Only the first section's headers and footers are read, and Save writes only that
            ' section's too, while Word keeps one set for each section.
            Dim section = doc.SectionList(0)
            Dim parts As New List(Of (Headers As Boolean, Index As WdHeaderFooterIndex, Part As XWPFHeaderFooter)) From {
                (True, WdHeaderFooterIndex.wdHeaderFooterPrimary, policy.GetDefaultHeader()),
                (True, WdHeaderFooterIndex.wdHeaderFooterFirstPage, policy.GetFirstPageHeader()),
                (True, WdHeaderFooterIndex.wdHeaderFooterEvenPages, policy.GetEvenPageHeader()),
                (False, WdHeaderFooterIndex.wdHeaderFooterPrimary, policy.GetDefaultFooter()),
                (False, WdHeaderFooterIndex.wdHeaderFooterFirstPage, policy.GetFirstPageFooter()),
                (False, WdHeaderFooterIndex.wdHeaderFooterEvenPages, policy.GetEvenPageFooter())}
            For Each p In parts
                If p.Part IsNot Nothing Then ReadBody(section.StoryOf(p.Headers, p.Index), p.Part.BodyElements)
            Next
        End Sub

        ''' <summary>Appends paragraphs and tables to the story; the last paragraph's mark is the story's own.</summary>
        Private Sub ReadBody(story As Story, elements As IList(Of IBodyElement))
            For i = 0 To elements.Count - 1
                Dim last = i = elements.Count - 1
                If TypeOf elements(i) Is XWPFParagraph Then
                    ReadParagraph(story, CType(elements(i), XWPFParagraph), Not last)
                ElseIf TypeOf elements(i) Is XWPFTable Then
                    Dim start = story.Length - 1
                    Dim layout As New List(Of List(Of Integer))
                    For Each row In CType(elements(i), XWPFTable).Rows
                        Dim widths As New List(Of Integer)
                        For Each cell In row.GetTableCells()
                            Dim cellStart = story.Length - 1
                            For k = 0 To cell.Paragraphs.Count - 1
                                ReadParagraph(story, cell.Paragraphs(k), k < cell.Paragraphs.Count - 1)
                            Next
                            story.Insert(story.Length - 1, Story.CellMark, format:=New CharFormat)
                            widths.Add(story.Length - 1 - cellStart)
                        Next
                        story.Insert(story.Length - 1, Story.CellMark, format:=New CharFormat)
                        layout.Add(widths)
                    Next
                    story.Tables.Add(Table.FromLayout(story, start, layout))
                End If
            Next
        End Sub

        Private Sub ReadParagraph(story As Story, paragraph As XWPFParagraph, withMark As Boolean)
            Dim format As New CharFormat
            For Each run In paragraph.Runs
                format = ReadFormat(run)
                For Each pic In run.GetEmbeddedPictures()
                    Dim data = pic.GetPictureData()
                    If data Is Nothing Then Continue For
                    Dim f = format.Clone()
                    f.Shape = InlineShape.FromData(data.Data, data.FileName, pic.Width / 12700.0F, pic.Height / 12700.0F)
                    story.Insert(story.Length - 1, Story.ShapeChar, format:=f)
                Next
                Dim text = run.Text
                If Not String.IsNullOrEmpty(text) Then story.Insert(story.Length - 1, text.Replace(vbLf, ChrW(11)), format:=format)
            Next
            If withMark Then story.Insert(story.Length - 1, vbCr, format:=format)
        End Sub

        ''' <summary>
        ''' Only colour, character scaling, a border and a red highlight are kept; other run
        ''' formatting such as bold, font or size, and any other highlight colour, is dropped,
        ''' unlike Word.
        ''' </summary>
        Private Function ReadFormat(run As XWPFRun) As CharFormat
            Dim f As New CharFormat
            Dim color = run.GetColor()
            If color IsNot Nothing AndAlso color.Length = 6 AndAlso color <> "auto" Then
                Dim rgb = Convert.ToInt32(color, 16)
                f.Color = ((rgb >> 16) And &HFF) Or (rgb And &HFF00) Or ((rgb And &HFF) << 16)
            End If
            Dim props = run.GetCTR().rPr
            If props IsNot Nothing Then
                If props.w IsNot Nothing AndAlso props.w.val <> "" Then f.Scaling = CInt(Val(props.w.val))
                If props.bdr IsNot Nothing AndAlso props.bdr.val <> ST_Border.none AndAlso props.bdr.val <> ST_Border.nil Then f.Border = WdLineStyle.wdLineStyleSingle
                If props.highlight IsNot Nothing AndAlso props.highlight.val = ST_HighlightColor.red Then f.Highlight = WdColorIndex.wdRed
            End If
            Return f
        End Function

        Public Sub Save(doc As Document, path As String, format As Integer?)
            If IsText(path, format) Then
                ' A cell ends in a tab and a table row in a line break.
                Dim text As New StringBuilder(doc.Body.GetText(0, doc.Body.Length - 1))
                For Each t In doc.Body.Tables.OrderByDescending(Function(x) x.StartPos)
                    For Each r In Enumerable.Reverse(t.RowList)
                        text.Remove(r.EndMark.SpanStart, 2).Insert(r.EndMark.SpanStart, vbCr)
                        For Each c In Enumerable.Reverse(r.CellList)
                            text.Remove(c.SpanEnd - 2, 2).Insert(c.SpanEnd - 2, If(c Is r.CellList.Last(), "", vbTab))
                        Next
                    Next
                Next
                File.WriteAllText(path, text.ToString().Replace(Story.ShapeChar, "").Replace(vbCr, vbCrLf), Encoding.UTF8)
                Return
            End If
            Dim package As New XWPFDocument
            WriteBody(doc.Body, Function() package.CreateParagraph(), Function(r, c) package.CreateTable(r, c))
            Dim policy = package.CreateHeaderFooterPolicy()
            Dim section = doc.SectionList(0)
            Dim kinds = {(WdHeaderFooterIndex.wdHeaderFooterPrimary, ST_HdrFtr.[default]), (WdHeaderFooterIndex.wdHeaderFooterFirstPage, ST_HdrFtr.first), (WdHeaderFooterIndex.wdHeaderFooterEvenPages, ST_HdrFtr.even)}
            For Each k In kinds
                If section.HeaderStories.ContainsKey(k.Item1) AndAlso section.HeaderStories(k.Item1).Length > 1 Then
                    Dim part = policy.CreateHeader(k.Item2)
                    WriteBody(section.HeaderStories(k.Item1), Function() part.CreateParagraph(), Function(r, c) part.CreateTable(r, c))
                End If
                If section.FooterStories.ContainsKey(k.Item1) AndAlso section.FooterStories(k.Item1).Length > 1 Then
                    Dim part = policy.CreateFooter(k.Item2)
                    WriteBody(section.FooterStories(k.Item1), Function() part.CreateParagraph(), Function(r, c) part.CreateTable(r, c))
                End If
            Next
            Using stream As New FileStream(path, FileMode.Create, FileAccess.Write)
                package.Write(stream)
            End Using
        End Sub

        ''' <summary>Writes a story as paragraphs (one per paragraph mark) and tables.</summary>
        Private Sub WriteBody(story As Story, newParagraph As Func(Of XWPFParagraph), newTable As Func(Of Integer, Integer, XWPFTable))
            Dim pos = 0
            Dim tables = story.Tables.OrderBy(Function(t) t.StartPos).ToList()
            Do While pos < story.Length
                Dim t = tables.FirstOrDefault(Function(x) x.StartPos = pos)
                If t IsNot Nothing Then
                    Dim grid = newTable(t.RowList.Count, t.ColumnCount)
                    For r = 0 To t.RowList.Count - 1
                        For c = 0 To t.RowList(r).CellList.Count - 1
                            Dim cell = t.RowList(r).CellList(c)
                            Dim target = grid.GetRow(r).GetCell(c)
                            Dim start = cell.SpanStart
                            Dim first = True
                            For Each part In story.GetText(start, cell.SpanEnd - 2).Split(ChrW(13))
                                WriteRuns(story, start, start + part.Length, If(first, target.Paragraphs(0), target.AddParagraph()))
                                first = False
                                start += part.Length + 1
                            Next
                        Next
                    Next
                    pos = t.EndPos
                Else
                    Dim mark = story.Text.ToString().IndexOf(ChrW(13), pos)
                    If mark < 0 Then mark = story.Length
                    WriteRuns(story, pos, mark, newParagraph())
                    pos = mark + 1
                End If
            Loop
        End Sub

        ''' <summary>One run for each stretch of characters that look alike; a picture is a run of its own.</summary>
        Private Sub WriteRuns(story As Story, start As Integer, finish As Integer, paragraph As XWPFParagraph)
            Dim i = start
            Do While i < finish
                Dim f = story.Formats(i)
                Dim run = paragraph.CreateRun()
                WriteFormat(run, f)
                If f.Shape IsNot Nothing Then
                    Using stream As New MemoryStream(f.Shape.Data)
                        run.AddPicture(stream, PictureTypeOf(f.Shape.FileName), f.Shape.FileName, CInt(f.Shape.Width * 12700), CInt(f.Shape.Height * 12700))
                    End Using
                    i += 1
                    Continue Do
                End If
                Dim j = i
                Do While j < finish AndAlso story.Formats(j).Shape Is Nothing AndAlso Same(story.Formats(j), f)
                    j += 1
                Loop
                run.SetText(story.GetText(i, j).Replace(ChrW(11), vbLf))
                i = j
            Loop
        End Sub

        Private Function Same(a As CharFormat, b As CharFormat) As Boolean
            Return a.Color = b.Color AndAlso a.Scaling = b.Scaling AndAlso a.Border = b.Border AndAlso a.Highlight = b.Highlight
        End Function

        Private Sub WriteFormat(run As XWPFRun, f As CharFormat)
            If f.Color <> WdColor.wdColorAutomatic Then
                run.SetColor(((f.Color And &HFF) << 16 Or (f.Color And &HFF00) Or ((f.Color >> 16) And &HFF)).ToString("X6"))
            End If
            If f.Scaling = 100 AndAlso f.Border = WdLineStyle.wdLineStyleNone AndAlso f.Highlight = 0 Then Return
            Dim ctr = run.GetCTR()
            Dim props = If(ctr.rPr, ctr.AddNewRPr())
            If f.Scaling <> 100 Then props.w = New CT_TextScale With {.val = CStr(f.Scaling)}
            If f.Border <> WdLineStyle.wdLineStyleNone Then props.bdr = New CT_Border With {.val = ST_Border.single, .sz = 4UL, .space = 0UL, .color = "auto"}
            If f.Highlight = WdColorIndex.wdRed Then props.highlight = New CT_Highlight With {.val = ST_HighlightColor.red}
        End Sub

        Private Function PictureTypeOf(fileName As String) As Integer
            Select Case Global.System.IO.Path.GetExtension(If(fileName, "")).ToLowerInvariant()
                Case ".jpg", ".jpeg"
                    Return CInt(PictureType.JPEG)
                Case ".gif"
                    Return CInt(PictureType.GIF)
                Case ".bmp"
                    Return CInt(PictureType.BMP)
                Case Else
                    Return CInt(PictureType.PNG)
            End Select
        End Function
    End Module

End Namespace
