' Finds the rows of the active sheet that contain every space-separated term typed into DTJ_cxTXT,
' then selects those rows. Each term is searched in the used range as a partial, case-insensitive
' match on formulas. The row set from the first term is narrowed by each later term, and the
' survivors are merged with Union. When DTJ_YC is checked, every row is hidden first and only the
' matched rows are shown again. Any exception is reported through ExcelHelper.MsgErr.
#Region "Imports 命名空间"

Imports Microsoft.Office.Interop.Excel

#End Region

Partial Public Class ExcelToolboxForm19
    Inherits Form

#Region "多条件定位行"
    ''' <summary>
    ''' 多条件定位行
    ''' </summary>
    Private Sub 多条件定位行()
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(BoxInt(423870), MsgBoxStyle.Information, BoxInt(3290))
                Exit Sub
            End If

            Dim allstr As String = Trim(DTJ_cxTXT.Text)
            If allstr = "" Then '判断是否为空
                MsgBox(BoxInt(423902), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            ' Splitting on single spaces turns runs of spaces into empty terms, which the loop
            ' skips; after Trim the first term is never empty.
            Dim arr555() As String = allstr.Split(" "c)
            Dim sh As Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            Dim aim_range As Range = sh.UsedRange
            Dim Find_Range_OK As Range = Nothing
            Dim Return_aims As New List(Of Integer)
            Dim Find_aims As New List(Of Integer)
            Dim findStr As String = ""
            Dim firstRow As Integer = 0
            Dim first_Address As String
            Dim first_Address2 As String

            For finds As Integer = 0 To arr555.Length - 1
                findStr = arr555(finds)
                If findStr = "" Then Continue For
                If finds = 0 Then
                    ' The first term seeds Return_aims with every row it hits; all later terms
                    ' only remove rows from it.
                    Find_Range_OK = aim_range.Find(findStr, , XlFindLookIn.xlFormulas, XlLookAt.xlPart, , XlSearchDirection.xlNext, False)
                    If Not Find_Range_OK Is Nothing Then
                        first_Address = Find_Range_OK.Address
                        ' Find wraps around the range, so the loop ends when FindNext returns the
                        ' first hit's address again or returns Nothing.
                        Do
                            firstRow = Find_Range_OK.Row
                            ' A row with several matching cells is stored once.
                            If Not Return_aims.Contains(firstRow) Then Return_aims.Add(firstRow)
                            Find_Range_OK = aim_range.FindNext(Find_Range_OK)
                        Loop While Not Find_Range_OK Is Nothing AndAlso Find_Range_OK.Address <> first_Address
                    End If
                Else
                    Find_aims.Clear()
                    Find_Range_OK = aim_range.Find(findStr, , XlFindLookIn.xlFormulas, XlLookAt.xlPart, , XlSearchDirection.xlNext, False)
                    If Not Find_Range_OK Is Nothing Then
                        first_Address2 = Find_Range_OK.Address
                        Do
                            firstRow = Find_Range_OK.Row
                            If Not Find_aims.Contains(firstRow) Then Find_aims.Add(firstRow)
                            Find_Range_OK = aim_range.FindNext(Find_Range_OK)
                        Loop While Not Find_Range_OK Is Nothing AndAlso Find_Range_OK.Address <> first_Address2
                    End If
                    ' A term with no hits means no row can hold every term, so the result is
                    ' emptied and the remaining terms are skipped.
                    If Find_aims.Count = 0 Then
                        Return_aims.Clear()
                        Exit For
                    End If
                    ' The loop walks backward so removals do not shift entries not yet visited.
                    ' For example, Return_aims {3, 5, 8} with Find_aims {5, 9} leaves {5}.
                    For k As Integer = Return_aims.Count - 1 To 0 Step -1
                        If Not Find_aims.Contains(Return_aims(k)) Then Return_aims.Remove(Return_aims(k))
                    Next
                End If
            Next

            ' aim_range is reused to collect the matched rows and stays Nothing when none remain.
            aim_range = Nothing
            If Return_aims.Count > 0 Then
                For i As Integer = 0 To Return_aims.Count - 1
                    Find_Range_OK = sh.Rows(Return_aims(i))
                    If aim_range Is Nothing Then
                        aim_range = Find_Range_OK
                    Else
                        aim_range = ExcelTools.ExcelHelper.ExcelApp.Union(aim_range, Find_Range_OK)
                    End If
                Next
            End If

            If aim_range Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(423938), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If

            If DTJ_YC.Checked Then
                ' Rows on a protected sheet are not hidden; the method stops before any change.
                If sh.ProtectContents Then
                    MsgBox(ResourceLoader.StringResources.GetString(423974), MsgBoxStyle.Information, BoxInt(3290))
                    Exit Sub
                End If
                ' DTJ_N1 and DTJ_N2 give row numbers that are joined with a resource string to
                ' address a block of rows.
                Dim row1 As Integer = CInt(DTJ_N1.Value)
                Dim row2 As Integer = CInt(DTJ_N2.Value)
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                If sh.FilterMode Then sh.ShowAllData()
                ' All rows are hidden first, so that un-hiding the matched rows afterwards leaves
                ' only them visible.
                sh.Rows.Hidden = True
                ' Sets a property, named by a resource value, to False on the row block from row1
                ' to row2.
                CallByName(sh.Rows(row1 & ResourceLoader.StringResources.GetString(12522) & row2), CStr(BoxInt(10732)), CallType.Let, False)
                aim_range.EntireRow.Hidden = False
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                ' Calls a method, named by a resource string, on the sheet's first cell after
                ' screen updating is back on.
                CallByName(sh.Cells(1), ResourceLoader.StringResources.GetString(10800), CallType.Method)
            End If
            ' Selection runs whether or not rows were hidden.
            aim_range.Select()

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
#End Region

End Class
