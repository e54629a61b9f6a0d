' Reads cell values and part names from an Excel workbook package held open as an
' Ionic.Zip.ZipFile, parsing its XML parts with XmlDocument. Every reader goes through the shared
' LoadXml to pull one zip entry into a document. GetValue parses a worksheet part into XmlDoc and
' reuses it until a different sheet name is requested. Shared strings and style number formats are
' loaded on first need and cached in fields. GetSheetNameDic builds the sheet-to-part map that
' GetDrawingXMLfileDic iterates, and every public reader reports exceptions through
' ExcelTools.ExcelHelper.MsgErr and returns whatever it had built so far.
Imports System.Xml
Imports System.IO
Imports System.Text
Partial Public Class xmlClass
    '----------------------
    '读取EXCEL中的xml文件的类
    '----------------------

    Private ExcelZip As Ionic.Zip.ZipFile
    '当前已载入的工作表
    Private CurrentSheetName As String
    ''' <summary>
    ''' Parsed worksheet that GetValue reads from; it is reloaded only when CurrentSheetName differs
    ''' from the requested sheet, so the two fields must stay in step.
    ''' </summary>
    Private XmlDoc As XmlDocument
    ''' <summary>
    ''' Passed to every SelectNodes and SelectSingleNode call in the class.
    ''' </summary>
    Private NsManager As System.Xml.XmlNamespaceManager
    ''' <summary>
    ''' Scratch node shared by several methods, so its value after one call means nothing to the
    ''' next.
    ''' </summary>
    Private CurrentNode As XmlNode

    '共享字符串列表
    Private SharedStrings() As String
    '单元格样式对应的数字格式编号
    Private CellFormatIds() As String

    '数字格式编号和格式代码
    Private NumberFormatDic As Dictionary(Of String, String)

    ''' <summary>
    ''' Emptying CurrentSheetName makes the next GetValue create a new XmlDocument and reload the
    ''' sheet, and setting the caches to Nothing makes them load again on next use.
    ''' </summary>
    Public Sub Dispose()
        Try
            CurrentNode = Nothing
            NsManager = Nothing
            SharedStrings = Nothing
            CellFormatIds = Nothing
            NumberFormatDic = Nothing
            CurrentSheetName = ""
            XmlDoc = Nothing
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    '----------------------
    '得到工作表和xml文件名的字典
    '----------------------
    Public Function GetSheetNameDic(Optional ByVal IsOnlyWorkSheet As Boolean = True) As Dictionary(Of String, String)
        ' First filled as PartName to ContentType from [Content_Types].xml, then rewritten or
        ' pruned using the workbook relationships.
        Dim p_out As New Dictionary(Of String, String)
        Dim p_workbookRel_zipPath As String = ""
        Try
            Dim aDoc As New XmlDocument
            LoadXml(aDoc, ExcelZip, "[Content_Types].xml")
            CurrentNode = aDoc.SelectSingleNode("/Types", NsManager)
            For Each typeNode As XmlNode In CurrentNode.ChildNodes
                For Each atti As XmlAttribute In typeNode.Attributes
                    ' Matches an attribute named ContentType or any name ending in it; a later
                    ' matching attribute on the same node overwrites the earlier value.
                    If atti.Name.ToString = "ContentType" OrElse atti.Name.ToString.EndsWith("ContentType") Then
                        ' Keyed by PartName, so a repeated PartName keeps the last content type
                        ' seen.
                        p_out(typeNode.Attributes("PartName").Value) = atti.Value
                    End If
                Next
            Next

            '循环查找每个工作表的xml文件名
            LoadXml(aDoc, ExcelZip, "xl/_rels/workbook.xml.rels")
            CurrentNode = aDoc.SelectSingleNode("/Relationships", NsManager)
            ' For every Relationship that has an Id, the dictionary is searched for an entry whose
            ' current value equals that Id.
            For Each onenode0 As XmlNode In CurrentNode.ChildNodes
                If onenode0.Attributes("Id") IsNot Nothing Then
                    p_workbookRel_zipPath = onenode0.Attributes("Id").Value

                    ' Walks keys from last to first and stops at the first match, so at most one
                    ' entry changes per relationship and removing it cannot disturb the loop.
                    For idx2 As Integer = p_out.Keys.Count - 1 To 0 Step -1
                        Dim key As String = p_out.Keys.ElementAtOrDefault(idx2)
                        ' Entries whose value never equals any Id survive unchanged, still holding
                        ' their content type.
                        If p_out(key) = p_workbookRel_zipPath Then

                            If onenode0.Attributes("Target") Is Nothing Then
                                Exit For
                            End If

                            p_workbookRel_zipPath = onenode0.Attributes("Target").Value

                            ' With IsOnlyWorkSheet, a target starting with "xl/chartsheets" is
                            ' kept with that prefix cut, so "xl/chartsheets/sheet1.xml" becomes
                            ' "/sheet1.xml"; any other matched entry is removed.
                            If IsOnlyWorkSheet Then
                                If p_workbookRel_zipPath.StartsWith("xl/chartsheets") Then
                                    p_out(key) = p_workbookRel_zipPath.Replace("xl/chartsheets", "")
                                Else
                                    p_out.Remove(key)
                                End If
                            Else
                                ' InStr is 1-based and gives 0 when "xl/" is absent, in which case
                                ' Right keeps the whole target; otherwise the first nnn characters
                                ' are dropped.
                                Dim nnn As Integer = InStr(p_workbookRel_zipPath, "xl/")
                                p_out(key) = Right(p_workbookRel_zipPath, Len(p_workbookRel_zipPath) - nnn)
                            End If

                            Exit For
                        End If
                    Next
                End If
            Next

            aDoc = Nothing
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        ' After an exception the partly rewritten dictionary is still returned.
        Return p_out
    End Function

    '----------------------
    '得到工作表对应的关联xml文件的字典
    '----------------------
    Public Function GetDrawingXMLfileDic() As Dictionary(Of String, String)
        ' Maps each sheet key to the Target of a hyperlink relationship found in that sheet's
        ' relationship part.
        Dim p_out As New Dictionary(Of String, String)
        Dim p_Sheetxml As String = ""

        Try
            '获取所有工作表名称对应的xml文件
            Dim Dic_SheetNameDic As Dictionary(Of String, String) = Me.GetSheetNameDic
            Dim ptrZip As String
            Dim pdoc As New XmlDocument
            ptrZip = ""

            ' Uses GetSheetNameDic with its default filter, so only entries that survived
            ' IsOnlyWorkSheet are examined.
            For Each txxkey As String In Dic_SheetNameDic.Keys

                '_rels文件夹下的关系文件
                ptrZip = "xl/worksheets/_rels/" & Dic_SheetNameDic(txxkey) & ".rels"
                ' A sheet with no relationship part in the zip gets no key in the result.
                If ExcelZip.EntryFileNames.Contains(ptrZip) Then
                    LoadXml(pdoc, ExcelZip, ptrZip)
                    ' Only a single node is taken; when none matches or it lacks Target, the sheet
                    ' is left out.
                    CurrentNode = pdoc.SelectSingleNode("/Relationship[@Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/hyperlink""]", NsManager)
                    If CurrentNode IsNot Nothing AndAlso CurrentNode.Attributes("Target") IsNot Nothing Then
                        p_Sheetxml = CurrentNode.Attributes("Target").Value
                        p_out(txxkey) = p_Sheetxml.Replace("xl:", "")
                    End If

                End If

            Next

            pdoc = Nothing

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

        Return p_out
    End Function

    '----------------------
    '得到共享字符串列表
    '----------------------
    Private Function GetSharedStrings() As String()
        ' Returns Nothing when sharedStrings.xml is absent or on error, so GetValue retries the
        ' load on each string cell.
        Dim p_out() As String = Nothing
        Dim zipPath As String = "xl/sharedStrings.xml"
        Try
            If ExcelZip.ContainsEntry(zipPath) Then
                Dim siNode As XmlNode = Nothing
                Dim runNodes As XmlNodeList = Nothing
                Dim textNode As XmlNode = Nothing
                Dim text As String = ""
                Dim aDoc As New XmlDocument
                LoadXml(aDoc, ExcelZip, zipPath)

                Dim siNodes As XmlNodeList = aDoc.SelectNodes("/sst", NsManager)
                If siNodes.Count > 0 Then
                    ' Sized to the node count so that position IDX matches the shared-string index
                    ' stored in cell values.
                    ReDim p_out(siNodes.Count - 1)
                    For IDX As Integer = 0 To siNodes.Count - 1
                        siNode = siNodes(IDX)
                        text = ""
                        runNodes = siNode.SelectNodes("", NsManager)
                        ' When run nodes exist their texts are joined in order, otherwise one text
                        ' node is used; an item with neither yields "".
                        If runNodes.Count > 0 Then
                            For Each runNode As XmlNode In runNodes
                                textNode = runNode.SelectSingleNode("", NsManager)
                                If textNode IsNot Nothing Then
                                    text = text & DecodeXmlText(textNode.InnerText)
                                End If
                            Next
                        Else
                            textNode = siNode.SelectSingleNode("", NsManager)
                            If textNode IsNot Nothing Then
                                text = DecodeXmlText(textNode.InnerText)
                            End If
                        End If
                        p_out(IDX) = text
                    Next
                End If

                aDoc = Nothing
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

        Return p_out
    End Function

    '----------------------
    '得到单元格样式对应的数字格式
    '----------------------
    Private Function GetCellFormatIds() As String()
        ' Builds two lookups used together by GetValue: NumberFormatDic from format id to format
        ' code, and an array whose position is a style index and whose value is a format id.
        Dim p_out() As String = Nothing
        Dim zipPath As String = ""
        Try
            If ExcelZip.ContainsEntry(zipPath) Then
                Dim aDoc As New XmlDocument
                LoadXml(aDoc, ExcelZip, zipPath)

                Dim FNode As XmlNodeList = aDoc.SelectNodes("", NsManager)
                For Each CurrentNode In FNode
                    ' NumberFormatDic must already exist here; a repeated id overwrites the
                    ' earlier code.
                    If CurrentNode.Attributes("") IsNot Nothing AndAlso CurrentNode.Attributes("") IsNot Nothing Then
                        NumberFormatDic(CurrentNode.Attributes("").Value) = CurrentNode.Attributes("").Value
                    End If
                Next

                FNode = aDoc.SelectNodes("", NsManager)
                If FNode.Count > 0 Then
                    ' Positions whose attribute is missing stay Nothing in the array.
                    ReDim p_out(FNode.Count - 1)
                    For i As Integer = 0 To FNode.Count - 1
                        If FNode(i).Attributes("") IsNot Nothing Then
                            p_out(i) = FNode(i).Attributes("").Value
                        End If
                    Next
                End If

                aDoc = Nothing
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

        Return p_out
    End Function


    ''' <summary>
    ''' Public entry with no As clause, returning the Object produced by GetValue_in_st.
    ''' </summary>
    Public Function GetValue(xmlSheetName As String, Address As String)
        Return GetValue_in_st(xmlSheetName, Address)
    End Function

    '----------------------
    '获取单元格的值
    'xmlSheetName:工作表的xml文件名
    '----------------------
    Private Function GetValue_in_st(ByVal xmlSheetName As String, ByVal Address As String) As Object
        ' Returns Nothing for an empty sheet name or address, a sheet part not in the zip, or a
        ' cell not present.
        Dim out_put As Object = Nothing
        Try
            If xmlSheetName = "" Then
                Return out_put
            End If

            ' Trimming and removing "$" turns "$B$12" into "B12", the form compared against the
            ' cell's r attribute.
            Address = Trim(Address)
            Address = Address.ToString
            If Address = "" Then
                Return out_put
            End If

            If Address.Contains("$") Then
                Address = Address.Replace("$", "")
            End If

            '如果未进行过赋值，从一开始进行赋值
            If CurrentSheetName = "" Then
                XmlDoc = New XmlDocument
            End If

            '定位工作表
            If xmlSheetName <> CurrentSheetName Then
                Dim sheetZipPath As String = "xl/" & xmlSheetName
                If ExcelZip.ContainsEntry(sheetZipPath) Then
                    LoadXml(XmlDoc, ExcelZip, sheetZipPath)
                    CurrentSheetName = xmlSheetName
                Else
                    Return out_put
                End If
            End If

            '取得行号
            Dim rowStr As String = ""
            ' Every digit in the address is collected, so "B12" gives row "12".
            For charIdx As Integer = 1 To Len(Address)
                If IsNumeric(Mid(Address, charIdx, 1)) Then
                    rowStr = rowStr & Mid(Address, charIdx, 1)
                End If
            Next

            If rowStr = "" Then
                Return out_put
            End If

            '定位单元格
            CurrentNode = XmlDoc.SelectSingleNode("/worksheet/sheetData/row[@r='" & rowStr & "']/c[@r='" & Address & "']", NsManager)
            If CurrentNode Is Nothing Then
                Return out_put
            End If

            Dim styleIdx As String = ""
            ' The value of the "str" attribute becomes the style index used later to look up
            ' CellFormatIds.
            If CurrentNode.Attributes("str") IsNot Nothing Then
                styleIdx = CurrentNode.Attributes("str").Value
            End If

            Dim InCoType As String = ""
            If CurrentNode.Attributes("") IsNot Nothing Then
                InCoType = CurrentNode.Attributes("").Value
            End If

            Dim cellValue As String = ""
            Dim valueNode As XmlNode = CurrentNode.SelectSingleNode("", NsManager)
            ' Without a value node, a typed cell returns Nothing while an untyped cell carries on
            ' with an empty cellValue.
            If valueNode IsNot Nothing Then
                cellValue = DecodeXmlText(valueNode.InnerText)
            ElseIf InCoType <> "" Then
                Return out_put
            End If
            valueNode = Nothing

            Dim numFmtId As Integer = -1

            '根据单元格的类型取值
            If InCoType = "str" Then
                If SharedStrings Is Nothing Then
                    SharedStrings = GetSharedStrings()
                End If
                Try
                    out_put = SharedStrings(CInt(Val(cellValue)))
                Catch ex As Exception
                End Try
            ElseIf InCoType = "" Then
                If CDbl(cellValue) = 1 Then
                    out_put = True
                End If
                If CDbl(cellValue) = 0 Then
                    out_put = False
                End If
            ElseIf InCoType = "" Then
                Dim inlineNode As XmlNode = CurrentNode.SelectSingleNode("", NsManager)
                If inlineNode IsNot Nothing Then
                    out_put = DecodeXmlText(inlineNode.InnerText)
                Else
                    Return ""
                End If
            ElseIf InCoType = "" Then
                out_put = cellValue
            ElseIf InCoType = "" Then
                cellValue = cellValue.Replace("", "")
                cellValue = cellValue.Replace("", "xl/")
                Try
                    out_put = CDate(cellValue)
                Catch ex As Exception
                End Try
            ElseIf InCoType = "" Then
                out_put = cellValue
            ElseIf Not IsNumeric(cellValue) Then
                out_put = cellValue
            ElseIf styleIdx = "" Then
                out_put = Val(cellValue)
            Else
                '根据数字格式取值
                If CellFormatIds Is Nothing Then
                    CellFormatIds = GetCellFormatIds()
                End If
                ' Two-step lookup: styleIdx "2" reads CellFormatIds(2), and if that holds "14"
                ' numFmtId becomes 14 and the date branch runs; an index past the array end throws
                ' into the outer Catch.
                numFmtId = CInt(Val(CellFormatIds(CInt(Val(styleIdx)))))

                ' Ids in these fixed ranges bypass NumberFormatDic; only ids outside them consult
                ' the custom format codes.
                Select Case numFmtId
                    Case 14 To 22, 45 To 47
                        Try
                            ' FromOADate throws for serials outside its range, and the value then
                            ' falls back to a Double.
                            out_put = DateTime.FromOADate(CDbl(cellValue))
                        Catch ex As Exception
                            out_put = Val(cellValue)
                        End Try
                    Case 49
                        out_put = cellValue
                    Case 0 To 4, 9 To 13, 37 To 40
                        out_put = Val(cellValue)
                    Case Else
                        ' A custom id with no entry in NumberFormatDic gives the raw text.
                        If NumberFormatDic.Keys.Contains(CStr(numFmtId)) Then
                            Dim formatCode As String = NumberFormatDic(CStr(numFmtId))
                            If formatCode.Contains("") OrElse formatCode.Contains("") OrElse formatCode.Contains("") OrElse formatCode.Contains("") OrElse formatCode.Contains("") Then
                                Try
                                    out_put = DateTime.FromOADate(CDbl(cellValue))
                                Catch ex As Exception
                                    out_put = Val(cellValue)
                                End Try
                            ElseIf formatCode.Contains("") OrElse formatCode.Contains("") Then
                                out_put = Val(cellValue)
                            Else
                                out_put = cellValue
                            End If
                        Else
                            out_put = cellValue
                        End If
                End Select
            End If

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

        Return out_put

    End Function


    '----------------------
    '得到图片在XML文件中的名称
    '----------------------
    Public Function GetPicNameFromXML(xmlDrawingFileName As String, ID As String) As String
        ' Looks up the relationship with the given Id in the drawing's relationship part and
        ' returns its Target when its attributes pass the checks, otherwise "".
        Dim outstr As String = ""
        Dim off As String = "xl/drawings/_rels/" & xmlDrawingFileName & ".rels"

        Try
            ' A drawing with no relationship part returns "" without any lookup.
            If ExcelZip.EntryFileNames.Contains(off) Then
                Dim aDoc As New XmlDocument
                LoadXml(aDoc, ExcelZip, off)
                CurrentNode = aDoc.SelectSingleNode("/Relationships/Relationship[@Id='" & ID & "']", NsManager)
                If CurrentNode IsNot Nothing AndAlso CurrentNode.Attributes("") IsNot Nothing AndAlso CurrentNode.Attributes("").Value = "" AndAlso CurrentNode.Attributes("Target") IsNot Nothing Then
                    outstr = CurrentNode.Attributes("Target").Value.Replace("", "")
                End If
                aDoc = Nothing
            End If

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

        Return outstr
    End Function


    '----------------------
    '取得XML文档
    '----------------------
    Public Shared Function LoadXml(ByRef Doc As XmlDocument, ByRef Zip As Ionic.Zip.ZipFile, ByRef XmlFileInZip As String) As Boolean
        ' Extracts one entry into memory, decodes it as UTF-8 and parses it into the caller's Doc,
        ' which all other methods then query.
        Try
            Dim ms As New MemoryStream

            Zip(XmlFileInZip).Extract(ms)
            Dim xmlStr As String = Encoding.UTF8.GetString(ms.ToArray)

            ' When "/Types/" occurs after the first character, everything before it is cut, e.g.
            ' "ab/Types/x" gives InStr 3 and leaves "/Types/x".
            If InStr(xmlStr, "/Types/") > 1 Then
                xmlStr = Right(xmlStr, Len(xmlStr) - (InStr(xmlStr, "/Types/") - 1))
            End If

            Doc.LoadXml(xmlStr.Trim)
            ms.Close()

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try


        ' True is returned even after a failure; a failure before parsing leaves Doc as it was.
        Return True
    End Function

End Class
