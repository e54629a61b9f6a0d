' Draws a highlight band over the row or column of the active cell directly onto the Excel grid
' window through Win32 GDI, and also installs or removes a whole-sheet conditional-format rule
' across open workbooks. HighlightActiveRange finds the grid window by class names, then works
' outward pixel by pixel from the mouse position with RangeFromPoint to find the cell's screen
' edges. It then draws one or two rectangles on that window's device context, chosen by a stored
' setting. ApplyHighlightRules either updates or adds a known expression rule on every unprotected
' sheet, or deletes it, depending on whether a setting is empty. ApplyHighlightRulesIfSupported
' runs it only when the Version number is 15 or higher.
Option Explicit On
Imports EXCEL必备工具箱
Imports Microsoft.Office.Interop.Excel
Imports AddinCore
Imports StringResources

Namespace Global.ExcelSelectionHighlighter
Module SelectionHighlighter
    ''' <summary>
    ''' Index passed to GetDeviceCaps; its result is used below as pixels per inch to turn point
    ''' sizes (72 points per inch) into pixels.
    ''' </summary>
    Public Const LogPixelsX As Short = 88
    ''' <summary>
    ''' Fixed pixel offsets inside the grid window's device context: the left edge of a row band and
    ''' the top edge of a column band.
    ''' </summary>
    Public Const LeftInset As Single = 6
    Public Const TopInset As Single = 26

    Public Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Public Declare Function GetDeviceCaps Lib "gdi32" (ByVal hDC As Integer, ByVal nIndex As Integer) As Integer
    Public Declare Function FindWindowA Lib "user32" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Public Declare Function FindWindowExA Lib "user32" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Public Declare Function GetWindowRect Lib "user32.dll" (ByVal hwnd As Integer, ByRef lpRect As ScreenRect) As Integer
    Public Declare Function GetDesktopWindow Lib "user32" () As Integer
    Public Declare Function GetWindowDC Lib "user32.dll" (ByVal hwnd As Integer) As Integer
    Public Declare Function ClientToScreen Lib "user32" (ByVal hwnd As Integer, ByRef lpPoint As ScreenPoint) As Integer
    Public Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As ScreenPoint) As Integer
    Public Declare Function CreateSolidBrush Lib "gdi32.dll" (ByVal COLORREF As Integer) As Integer
    Public Declare Function SelectObject Lib "gdi32" (ByVal hDC As Integer, ByVal hObject As Integer) As Integer
    Public Declare Function SetROP2 Lib "gdi32" (ByVal hDC As Integer, ByVal nDrawMode As Integer) As Integer
    Public Declare Function SaveDC Lib "gdi32" (ByVal hDC As Integer) As Integer
    Public Declare Function Rectangle Lib "gdi32" (ByVal hDC As Integer, ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer) As Integer
    Public Declare Function RestoreDC Lib "gdi32" (ByVal hDC As Integer, ByVal nSavedDC As Integer) As Integer
    Public Declare Function ReleaseDC Lib "user32.dll" (ByVal hwnd As Integer, ByVal hDC As Integer) As Integer
    Public Declare Function DeleteObject Lib "gdi32.dll" (ByVal hObject As Integer) As Integer

    Public Structure ValuePair
        Dim First As Integer
        Dim Second As Integer
    End Structure
    ''' <summary>
    ''' Laid out like the Win32 POINT so it can be passed by reference to ClientToScreen and
    ''' GetCursorPos.
    ''' </summary>
    Public Structure ScreenPoint
        Dim X As Integer
        Dim Y As Integer
    End Structure
    ''' <summary>
    ''' Field order must match the Win32 RECT layout that GetWindowRect fills by reference.
    ''' </summary>
    Public Structure ScreenRect
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

    ''' <summary>
    ''' Errors are ignored from the flag check onward, so a failed call just moves on with whatever
    ''' values the variables already hold.
    ''' </summary>
    Public Sub HighlightActiveRange(ByRef xApp As Microsoft.Office.Interop.Excel.Application, ByRef rng As Microsoft.Office.Interop.Excel.Range)

        Dim theSheet As Object
        Dim upscreen As Integer, dnscreen As Integer
        Dim DPI_Y As Integer
        Dim hDC As Integer
        Dim ViewWindowRect As ScreenRect
        Dim GroupVisibbleWindowRect As ScreenRect
        Dim theMyPoint As ScreenPoint
        Dim myTemptr As Integer, i As Integer
        Dim StarCol As Integer, EndCol As Integer, Current_col As Integer, EndRow As Integer, starRow As Integer, DownSize As Single
        Dim CellWidth As Integer
        Dim StartView As Integer
        Dim ViewWindowHwnd As Integer
        Dim DescriptionRect As ScreenRect
        Dim parentHwnd As Integer
        Dim obj As String
        Dim MyBorderColor As System.Drawing.Color
        Dim PngBorderColor As String
        Dim BordColor As Integer
        If StringTable.CheckFlag(220) Then
            On Error Resume Next
            ' If the setting can't be parsed, the color keeps its default and converts to 0, which
            ' selects the fallback below; black (also 0) therefore can't be chosen.
            PngBorderColor = ExcelTools.ExcelHelper.ReadSetting(StringTable.GetString(35216))
            MyBorderColor = System.Drawing.Color.FromArgb(PngBorderColor)
            BordColor = System.Drawing.ColorTranslator.ToOle(MyBorderColor)
            If BordColor = 0 Then
                BordColor = RGB(193, 210, 238)
            End If
            With xApp
                .ScreenUpdating = True
                ' The screen DC is taken only to read pixels per inch and is released at once.
                upscreen = GetDC(0)
                DPI_Y = GetDeviceCaps(upscreen, LogPixelsX)
                ReleaseDC(0, upscreen)
                ' The caption is set to the application name so FindWindowA can match the
                ' top-level window by exact title; two FindWindowExA steps then descend by class
                ' name to the grid window whose DC is drawn on.
                ExcelTools.ExcelHelper.ExcelApp.Caption = ExcelTools.ExcelHelper.ExcelApp.Name
                ViewWindowHwnd = FindWindowA(StringTable.GetString(35236), ExcelTools.ExcelHelper.ExcelApp.Caption)
                parentHwnd = FindWindowExA(ViewWindowHwnd, 0, StringTable.GetString(35252), vbNullString)
                parentHwnd = FindWindowExA(parentHwnd, 0, StringTable.GetString(35268), vbNullString)
                ' The grid window's screen left and top are kept as origins; the top is stored in
                ' theSheet and subtracted later to turn screen Y values into window-relative Y
                ' values.
                GetWindowRect(parentHwnd, DescriptionRect)
                StartView = DescriptionRect.Left
                theSheet = DescriptionRect.Top
                ' The desktop size caps the scans: on a 1920×1080 screen CellWidth is 1920 and
                ' DownSize is 1080.
                dnscreen = GetDesktopWindow()
                GetWindowRect(dnscreen, GroupVisibbleWindowRect)
                CellWidth = GroupVisibbleWindowRect.Right - GroupVisibbleWindowRect.Left
                DownSize = GroupVisibbleWindowRect.Bottom - GroupVisibbleWindowRect.Top
                ' hDC is still 0 here, so a window DC for the grid window is always fetched; it is
                ' released at the end.
                If hDC = 0 Then
                    hDC = GetWindowDC(parentHwnd)
                End If
                GetWindowRect(parentHwnd, ViewWindowRect)
                On Error Resume Next
                obj = ExcelTools.ExcelHelper.ReadSetting(StringTable.GetString(35284))
                ' A zero result aborts; otherwise the point is overwritten by GetCursorPos, so all
                ' probing starts at the mouse position rather than at rng.
                If ClientToScreen(parentHwnd, theMyPoint) = 0 Then
                    Exit Sub
                End If
                ClientToScreen(parentHwnd, theMyPoint)
                GetCursorPos(theMyPoint)
                myTemptr = theMyPoint.Y
                ' Upward scan: stops at the first pixel whose cell address differs from rng and
                ' keeps the pixel above it. If the cell covers screen y 381–410, y 380 differs and
                ' EndRow becomes 379; if the mouse is off rng, EndRow is cursor Y − 1.
                Do While myTemptr >= 0
                    If .ActiveWindow.RangeFromPoint(theMyPoint.X, myTemptr).Address <> rng.Address Then
                        EndRow = myTemptr - 1
                        Exit Do
                    End If
                    myTemptr = myTemptr - 1
                Loop
                ' Downward scan up to the screen height, keeping the pixel above the first outside
                ' one. For the same cell, y 411 differs, starRow is 410, and the band spans 379 to
                ' 410.
                For myTemptr = theMyPoint.Y To DownSize
                    If .ActiveWindow.RangeFromPoint(theMyPoint.X, myTemptr).Address <> rng.Address Then
                        starRow = myTemptr - 1
                        Exit For
                    End If
                Next
                myTemptr = theMyPoint.X
                ' The same two scans run horizontally along the cursor's row of pixels to get the
                ' left and right edges.
                Do While myTemptr >= 0
                    If .ActiveWindow.RangeFromPoint(myTemptr, theMyPoint.Y).Address <> rng.Address Then
                        StarCol = myTemptr - 1
                        Exit Do
                    End If
                    myTemptr = myTemptr - 1
                Loop
                For myTemptr = theMyPoint.X To CellWidth
                    If .ActiveWindow.RangeFromPoint(myTemptr, theMyPoint.Y).Address <> rng.Address Then
                        EndCol = myTemptr - 1
                        Exit For
                    End If
                Next
                ' With a multi-area selection only the first area supplies Column, Row, Width and
                ' Height below.
                If rng.Areas.Count > 1 Then
                    rng = rng.Areas(1)
                End If
                ' The brush and raster mode 10 are set before SaveDC. RestoreDC(hDC, -1) at the
                ' end pops this most recent saved state.
                i = CreateSolidBrush(BordColor)
                SelectObject(hDC, i)
                SetROP2(hDC, 10)
                SaveDC(hDC)
                SelectObject(hDC, i)
                ' Column band: the screen's horizontal midline is scanned from the grid's left
                ' edge for the first pixel in rng's column.
                If (obj = StringTable.GetString(35378) Or obj = StringTable.GetString(35384)) Then
                    Dim GrowColNumber As Integer
                    GrowColNumber = 0
                    For Current_col = StartView To CellWidth
                        GrowColNumber = .ActiveWindow.RangeFromPoint(Current_col, CType((DownSize / 2), Integer)).Column
                        If (GrowColNumber = rng.Column) Then
                            StarCol = Current_col - 1
                            Exit For
                        End If
                    Next
                    ' Width is the column width in points scaled by zoom and DPI. For example, 48
                    ' pt at 100% zoom and 96 dpi gives 48 × 96 / 72 = 64 px. Height uses
                    ' UsableHeight without zoom.
                    GroupVisibbleWindowRect.Left = StarCol - StartView + 1
                    GroupVisibbleWindowRect.Right = GroupVisibbleWindowRect.Left + ((rng.Width * .ActiveWindow.Zoom / 100 * DPI_Y) / 72)
                    GroupVisibbleWindowRect.Top = TopInset
                    GroupVisibbleWindowRect.Bottom = GroupVisibbleWindowRect.Top + .ActiveWindow.UsableHeight * DPI_Y / 72
                    Rectangle(hDC, GroupVisibbleWindowRect.Left, GroupVisibbleWindowRect.Top, GroupVisibbleWindowRect.Right, GroupVisibbleWindowRect.Bottom)
                End If
                ' Row band: an empty setting also selects it. It spans from LeftInset across
                ' UsableWidth, with top and bottom taken from the vertical scans converted to
                ' window coordinates.
                If obj = "" Or obj = StringTable.GetString(35410) Or obj = StringTable.GetString(35416) Then
                    GroupVisibbleWindowRect.Left = LeftInset
                    GroupVisibbleWindowRect.Right = GroupVisibbleWindowRect.Left + .ActiveWindow.UsableWidth * DPI_Y / 72
                    GroupVisibbleWindowRect.Top = EndRow - theSheet
                    GroupVisibbleWindowRect.Bottom = starRow - theSheet
                    '防止有合并单元格，会导致上下定位错误
                    If EndRow = starRow Then
                        Dim GrowRowNumber As Integer
                        GrowRowNumber = 0
                        For Current_col = theSheet To DownSize
                            GrowRowNumber = .ActiveWindow.RangeFromPoint(CType((CellWidth / 2), Integer), Current_col).Row
                            If (GrowRowNumber = rng.Row) Then
                                EndRow = Current_col - 1
                                Exit For
                            End If
                        Next
                        GroupVisibbleWindowRect.Top = EndRow - theSheet
                        GroupVisibbleWindowRect.Bottom = GroupVisibbleWindowRect.Top + ((rng.Height * .ActiveWindow.Zoom / 100 * DPI_Y) / 72)
                    End If
                    Rectangle(hDC, GroupVisibbleWindowRect.Left, GroupVisibbleWindowRect.Top, GroupVisibbleWindowRect.Right, GroupVisibbleWindowRect.Bottom)
                End If
                ' Cleanup runs in this order: restore the DC state, release the window DC, then
                ' delete the brush.
                RestoreDC(hDC, -1)
                ReleaseDC(parentHwnd, hDC)
                DeleteObject(i)
            End With
        End If
    End Sub

    '在Excel2013及以上版本，高亮当前行与当前列
    Public Sub ApplyHighlightRules()
        Dim i As Integer
        Dim pn_percent As Integer
        Dim pn_percent2 As Integer
        Dim pn_percent3 As Integer
        Dim bl_param As String
        Dim pn_param As String
        Dim fc As FormatCondition
        Dim estr As String
        Dim bl_hasexp As Boolean
        Dim sht As Worksheet
        Dim s_borderColor As String
        Dim oApplication As Microsoft.Office.Interop.Excel.Application
        Dim FCs As FormatConditions
        Dim sc_bg1 As String
        Dim sc_bg2 As String
        Dim sc_bg3 As String

        ' A set flag 224 skips all rule handling.
        If StringTable.CheckFlag(224) Then Exit Sub

        ' These three formulas are the only ones the rule scans recognise. The setting picks one
        ' of them, and an unmatched setting leaves pn_param empty.
        sc_bg1 = StringTable.GetString(35436)
        sc_bg2 = StringTable.GetString(35476)
        sc_bg3 = StringTable.GetString(35522)

        bl_param = ExcelTools.ExcelHelper.ReadSetting(StringTable.GetString(35612))
        pn_param = ""
        If bl_param = StringTable.GetString(35634) Then
            pn_param = sc_bg1
        End If
        If bl_param = StringTable.GetString(35640) Then
            pn_param = sc_bg2
        End If
        If bl_param = StringTable.GetString(35646) Then
            pn_param = sc_bg3
        End If

        ' Val returns 0 for a missing or non-numeric setting, which falls back to a fixed default
        ' color value.
        pn_percent = CInt(Val(ExcelTools.ExcelHelper.ReadSetting(StringTable.GetString(35656))))
        If pn_percent = 0 Then pn_percent = 15853276
        s_borderColor = ExcelTools.ExcelHelper.ReadSetting(StringTable.GetString(35676))
        oApplication = ExcelTools.ExcelHelper.ExcelApp
        ' A non-empty setting switches to install mode and an empty one to removal mode. Its value
        ' is used only as that switch, since the border color below is a fixed literal.
        If s_borderColor <> "" Then
            For i = 1 To oApplication.Workbooks.Count
                For Each sht In oApplication.Workbooks(i).Worksheets
                    ' Protected sheets are skipped in both modes.
                    If Not sht.ProtectContents Then
                        FCs = sht.Cells.FormatConditions
                        bl_hasexp = False
                        ' Only the first expression rule matching any known formula is reused. It
                        ' is switched to the current formula, moved to first priority and
                        ' restyled, so changing the choice replaces the rule instead of stacking
                        ' another.
                        For pn_percent3 = 1 To FCs.Count
                            If FCs.Item(pn_percent3).Type = XlFormatConditionType.xlExpression Then
                                estr = FCs.Item(pn_percent3).Formula1
                                If estr = sc_bg1 Or estr = sc_bg2 Or estr = sc_bg3 Then
                                    fc = FCs.Item(pn_percent3)
                                    Call fc.Modify(XlFormatConditionType.xlExpression, Formula1:=pn_param)
                                    Call fc.SetFirstPriority()
                                    fc.Interior.Color = pn_percent
                                    fc.Borders.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromArgb(&HFFFF9999))
                                    fc.Borders.LineStyle = XlLineStyle.xlContinuous
                                    bl_hasexp = True
                                    Exit For
                                End If
                            End If
                        Next

                        ' When no known rule exists, a new one is added over all cells with the
                        ' same priority and styling.
                        If Not bl_hasexp Then
                            fc = FCs.Add(XlFormatConditionType.xlExpression, , pn_param)
                            Call fc.SetFirstPriority()
                            fc.Interior.Color = pn_percent
                            fc.Borders.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.FromArgb(&HFFFF9999))
                            fc.Borders.LineStyle = XlLineStyle.xlContinuous
                        End If
                        FCs = Nothing
                    End If
                Next
                ' The compatibility check is turned off for each workbook after its sheets are
                ' processed.
                oApplication.Workbooks(i).CheckCompatibility = False
            Next
        End If
        If s_borderColor = "" Then
            For i = 1 To oApplication.Workbooks.Count
                For Each sht In oApplication.Workbooks(i).Worksheets
                    If Not sht.ProtectContents Then
                        FCs = sht.Cells.FormatConditions
                        bl_hasexp = False
                        ' The loop runs backwards because Delete shifts later indices down. Going
                        ' forward with Count 3, deleting item 2 would move old item 3 into slot 2
                        ' and skip it.
                        For pn_percent2 = FCs.Count To 1 Step -1
                            If FCs.Item(pn_percent2).Type = XlFormatConditionType.xlExpression Then
                                estr = FCs.Item(pn_percent2).Formula1
                                If estr = sc_bg1 Or estr = sc_bg2 Or estr = sc_bg3 Then
                                    fc = FCs.Item(pn_percent2)
                                    fc.Delete()
                                End If
                            End If
                        Next
                        FCs = Nothing
                    End If
                Next
            Next i
            ' Screen updating is switched on only in the removal branch.
            oApplication.ScreenUpdating = True
        End If

        oApplication = Nothing
    End Sub

    Public Sub ApplyHighlightRulesIfSupported()
        ' Version is converted to a number, so for example "16.0" passes and "14.0" does not.
        If CDbl(ExcelTools.ExcelHelper.ExcelApp.Version) >= 15 Then
            ApplyHighlightRules()
        End If
    End Sub
End Module
End Namespace
