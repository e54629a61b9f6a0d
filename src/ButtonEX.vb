' Draws and drives one rounded document tab that stands for an Excel workbook named by its full
' path. Setting FullName builds the shortened caption and resizes the tab, and OnPaint passes
' through DrawThis, FillGradient, GetPath and GetColor to paint the shape, caption and optional
' close glyph. Fill and border colours come from settings, with GetColor offsets of a base colour
' as the fallback. Double-clicking closes the matching workbook and disposes the tab, while drag
' and drop reorders the shared ExcludedNames list and asks the current tab form to refill.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports xl = Microsoft.Office.Interop.Excel

Public Class ButtonEX

    Private m_IsMouse As Boolean
    Private m_CanShowCloseTips As Boolean
    ''' <summary>
    ''' Set to True when ShowAndResize finds this tab's full name in IncludedNames; nothing here
    ''' sets it back to False.
    ''' </summary>
    Public TabHasStar As Boolean
    ''' <summary>
    ''' Shared, so it is computed once when the type is first used: True when the setting is
    ''' non-empty, False otherwise.
    ''' </summary>
    Public Shared MBQ_CanDrag As Boolean = CBool(IIf(ExcelTools.ExcelHelper.ReadSetting("") = "", False, True))
    Private Shared m_BaseColor As Color = Color.FromArgb(166, 222, 255)
    Private m_BackColor As Color
    Private Shared m_BorderColor As Color = Color.FromArgb(23, 169, 254)
    Private m_ShowClose As Boolean
    Private m_BezierSize As Integer
    Private m_Selected As Boolean
    ''' <summary>
    ''' The workbook's full path; it is compared with Workbook.FullName on double-click and is the
    ''' text payload when dragging.
    ''' </summary>
    Private m_fullname As String
    ''' <summary>
    ''' Caption actually drawn, which may be shorter than the file name (see ShowAndResize).
    ''' </summary>
    Public ShowText As String
    Public ToolTipText As String
    ''' <summary>
    ''' When True, the next mouse move starts a drag and clears it, so each set produces at most one
    ''' DoDragDrop.
    ''' </summary>
    Private m_StartDrag As Boolean

    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(ByVal value As Boolean)
            m_Selected = value
            ' Repaint so DrawThis switches to the selected fill and FillGradient drops the bottom
            ' line.
            Me.Invalidate()
        End Set
    End Property
    Public Property FullName() As String
        Get
            Return m_fullname
        End Get
        Set(ByVal value As String)
            m_fullname = value
            ' Changing the name always rebuilds the caption and width, so callers need not call
            ' ShowAndResize themselves.
            ShowAndResize()
        End Set
    End Property
    ''' <summary>
    ''' Any exception is swallowed, leaving ShowText, ToolTipText and Width as far as they were set
    ''' before the failure.
    ''' </summary>
    Public Sub ShowAndResize()
        Try
            Dim shortName As String = ExcelTools.ExcelHelper.GetLastPathSegment(m_fullname)
            ShowText = shortName

            ' Names over 30 characters keep the first 17 and last 10 with "..." between, e.g. a
            ' 40-character name becomes 17+3+10 = 30 characters.
            If Len(shortName) > 30 Then
                ShowText = Strings.Left(shortName, 17) & "..." & Strings.Right(shortName, 10)
            End If
            If ExcelWindowHooks.WindowHooks.IncludedNames.Contains(FullName) Then
                TabHasStar = True
                ShowText = ShowText & ""
            End If
            Dim folder As String = ""
            If InStr(m_fullname, "") > 0 Then
                folder = Strings.Left(m_fullname, InStrRev(m_fullname, "") - 1)
            Else
                folder = ""
            End If
            ' The tooltip is only rebuilt when this setting is non-empty; otherwise ToolTipText
            ' keeps its previous value.
            If ExcelTools.ExcelHelper.ReadSetting("") <> "" Then
                ToolTipText = CStr(ExcelTools.ExcelHelper.GetLastPathSegment(shortName) & IIf(folder <> "", "" & folder, ""))
            End If
            If ShowText <> "" Then
                ' Width is a 6-pixel left margin plus the measured caption plus 20 pixels on the
                ' right for the close area, e.g. a 100-pixel caption gives a 126-pixel tab.
                Me.Width = 6 + TextRenderer.MeasureText(ShowText, Me.Font).Width + 20
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public ReadOnly Property ShowClose() As Boolean
        Get
            Return m_ShowClose
        End Get
    End Property
    Public ReadOnly Property TabCloseSize() As Integer
        Get
            ' Same 14-pixel size DrawThis uses for the close glyph box.
            Return 14
        End Get
    End Property
    <DefaultValue(GetType(Color), "166, 222, 255")>
    Public Shared Property BaseColor() As Color
        Get
            Return m_BaseColor
        End Get
        Set(ByVal value As Color)
            m_BaseColor = value
        End Set
    End Property
    <DefaultValue(GetType(Color), "234, 247, 254")>
    <Browsable(True)> _
    <EditorBrowsable(EditorBrowsableState.Always)> _
    Public Overrides Property BackColor() As Color
        Get
            Return m_BackColor
        End Get
        Set(ByVal value As Color)
            m_BackColor = value
            ' Invalidate(True) also repaints any child controls.
            Me.Invalidate(True)
        End Set
    End Property
    <DefaultValue(GetType(Color), "23, 169, 254")>
    Public Shared Property BorderColor() As Color
        Get
            Return m_BorderColor
        End Get
        Set(ByVal value As Color)
            m_BorderColor = value
        End Set
    End Property

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        Try
            ' The hover colour in DrawThis is chosen from the cursor position, so entering and
            ' leaving only need to force a repaint.
            m_IsMouse = True
            Me.Invalidate()
            MyBase.OnMouseEnter(e)
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        Try
            m_IsMouse = False
            Me.Invalidate()
            MyBase.OnMouseLeave(e)
        Catch ex As Exception
        End Try
    End Sub
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As Integer) As Integer
    Private Declare Function ShowWindow Lib "user32" (ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer
    Private Declare Function FindWindowExA Lib "user32" (ByVal hwnd1 As Integer,
                                                         ByVal hwnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer
    Private Declare Function SendMessageA Lib "user32" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private Function FindChildByText(ByVal parentHandle As Integer, ByVal childText As String) As Integer
        Return FindWindowExA(parentHandle, 0, "Qt5QWindowIcon", childText)
    End Function
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Releasing the mouse clears the close-tips flag and repaints.
        m_CanShowCloseTips = False
        Me.Invalidate()
        MyBase.OnMouseUp(e)
    End Sub
    Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
        Try
            ' Double-click closing is switched off while this setting is empty.
            If ExcelTools.ExcelHelper.ReadSetting("") = "" Then Exit Sub
            For Each w As xl.Workbook In ExcelTools.ExcelHelper.ExcelApp.Workbooks
                If w.FullName = FullName Then
                    ' Counting workbooks before and after Close tells whether the workbook really
                    ' closed; if it stays open the count is unchanged and the tab is kept.
                    Dim count As Integer = ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count
                    w.Close()
                    If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count < count Then
                        Me.Dispose()
                    End If
                    ' Only the first workbook whose FullName matches is handled.
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Protected Overrides Sub OnPaint(ByVal Pevent As System.Windows.Forms.PaintEventArgs)
        Try
            ' Base painting and the background come first so DrawThis draws on top of them.
            MyBase.OnPaint(Pevent)
            MyBase.OnPaintBackground(Pevent)
            Dim g As Graphics = Pevent.Graphics
            DrawThis(Pevent.Graphics, Me.ClientRectangle)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub DrawThis(ByVal g As Graphics, ByVal Rect As Rectangle)
        Try
            Dim rectReal As Rectangle = Rect
            Dim mousePoint As Point = Me.PointToClient(Control.MousePosition)
            Dim mode As Drawing2D.LinearGradientMode = LinearGradientMode.Vertical
            Dim isMouseIn As Boolean = rectReal.Contains(mousePoint)
            Dim colorValue As String = ""
            Dim lineColor As Color = m_BorderColor
            colorValue = ExcelTools.ExcelHelper.ReadSetting("")
            ' Colour settings are parsed with Val and read as packed ARGB integers; an empty,
            ' non-numeric or zero value keeps the default.
            If Val(colorValue) <> 0 Then lineColor = Color.FromArgb(CInt(Val(colorValue)))
            Dim tabColor As Color = m_BaseColor
            Dim node As String = ExcelTools.ExcelHelper.ReadSetting("")
            ' With this setting empty, one base colour is read and the selected, normal and hover
            ' colours are derived from it; otherwise each of the three is read separately below.
            If node = "" Then
                colorValue = ExcelTools.ExcelHelper.ReadSetting("")
                If Val(colorValue) <> 0 Then tabColor = Color.FromArgb(CInt(Val(colorValue)))
            End If
            Dim fillColor As Color = tabColor
            Dim selectedColor As Color = GetColor(tabColor, 0, 60, 24, 9)
            Dim normalColor As Color = tabColor
            Dim hoverColor As Color = GetColor(tabColor, 0, -45, -30, -14)
            If node <> "" Then
                colorValue = ExcelTools.ExcelHelper.ReadSetting("")
                If Val(colorValue) <> 0 Then selectedColor = Color.FromArgb(CInt(Val(colorValue)))
                colorValue = ExcelTools.ExcelHelper.ReadSetting("")
                If Val(colorValue) <> 0 Then normalColor = Color.FromArgb(CInt(Val(colorValue)))
                colorValue = ExcelTools.ExcelHelper.ReadSetting("")
                If Val(colorValue) <> 0 Then hoverColor = Color.FromArgb(CInt(Val(colorValue)))
            End If
            ' Selection beats hover: a selected tab keeps its selected colour even under the
            ' cursor.
            If Me.Selected Then
                fillColor = selectedColor
            ElseIf isMouseIn Then
                fillColor = hoverColor
            Else
                fillColor = normalColor
            End If
            ' 0.45 puts the sharp colour step of the gradient just under half the tab height.
            FillGradient(g, rectReal, fillColor, lineColor, 0.45F, mode)

            Dim textSize As Size = TextRenderer.MeasureText(ShowText, Me.Font)
            Dim textHeight As Integer = textSize.Height
            Dim fontName As String = ExcelTools.ExcelHelper.ReadSetting("")
            If fontName = "" Then
                fontName = Me.Font.Name
            End If
            ' A new Font is built from the configured name (or the control's own) at the control's
            ' size and disposed right after drawing.
            Dim textFont As Font = New Font(fontName, Me.Font.Size)
            colorValue = ExcelTools.ExcelHelper.ReadSetting("")
            Dim textColor As Color
            If Val(colorValue) = 0 Then
                textColor = Me.ForeColor
            Else
                textColor = Color.FromArgb(CInt(Val(colorValue)))
            End If
            ' The caption starts 6 pixels from the left, matching the margin in ShowAndResize, and
            ' is centred vertically, e.g. Height 24 with a 16-pixel text height gives y = 4.
            TextRenderer.DrawText(g, ShowText, textFont, New Point(6, CInt((Me.Height - textHeight) / 2)), textColor, Color.Transparent)
            textFont.Dispose()

            '当鼠标处于按下状态时，绘制关闭的文字
            If ShowClose Then
                ' Moves the box to 20 pixels from the right edge and down by half the text height,
                ' then shrinks it to TabCloseSize.
                rectReal.Offset(rectReal.Width - 20, CInt(textHeight / 2))
                rectReal.Width = 14
                rectReal.Height = 14
                Dim pen As Pen = New Pen(Color.Black, 2)
                ' Two diagonals inset 3 pixels from the corners of the 14x14 box draw the X.
                Dim loc As Point = New Point(rectReal.X + 3, rectReal.Y + 3)
                Dim positionRectf As Point = New Point(rectReal.X + (rectReal.Width - 3), rectReal.Y + (rectReal.Height - 3))
                g.DrawLine(pen, loc, positionRectf)
                Dim loc2 As Point = New Point(rectReal.X + 3, rectReal.Y + (rectReal.Height - 3))
                Dim positionRectf2 As Point = New Point(rectReal.X + (rectReal.Width - 3), rectReal.Y + 3)
                g.DrawLine(pen, loc2, positionRectf2)
                pen.Dispose()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Friend Sub FillGradient(ByVal g As Graphics,
        ByVal rectReal As Rectangle,
        ByVal fillColor As Color,
        ByVal lineColor As Color,
        ByVal offset As Single,
        ByVal modeLine As LinearGradientMode)
        Try
            Dim path As Drawing2D.GraphicsPath = GetPath(rectReal)
            ' 声明LinearGradientBrush 对象，由三个色块组成
            Dim pen As Pen
            Dim colors() As Color
            Dim linear As LinearGradientBrush
            Dim innerPath As Drawing2D.GraphicsPath
            linear = New LinearGradientBrush(rectReal, Color.Transparent, Color.Transparent, modeLine)
            ' VB array bounds are inclusive, so this holds four colours, one per blend position.
            colors = New Color(3) {}
            ' Stops from top to bottom: a lighter tint, a slightly lighter tint, the fill itself,
            ' and a much lighter tint at the bottom.
            colors(0) = ButtonEX.GetColor(fillColor, 0, 35, 24, 9)
            colors(1) = ButtonEX.GetColor(fillColor, 0, 13, 8, 3)
            colors(2) = fillColor
            colors(3) = ButtonEX.GetColor(fillColor, 0, 68, 69, 54)
            ' 设定颜色混合集合ColorBlend对象
            Dim colorBlend As ColorBlend

            colorBlend = New ColorBlend
            ' With offset 0.45 the positions are 0, 0.45, 0.5 and 1, so the colour changes sharply
            ' between 45% and 50% of the height.
            colorBlend.Positions = New Single() {0.0F, offset, CSng(offset + 0.05), 1.0F}
            colorBlend.Colors = colors
            ' 填充颜色混合集合
            linear.InterpolationColors = colorBlend
            ' 填充其中一个区域
            g.FillPath(linear, path)
            linear.Dispose()
            ' The shrunken rectangle gives a one-pixel white inner highlight, and it is also the
            ' span of the bottom line below.
            rectReal.Inflate(-1, -1)
            innerPath = GetPath(rectReal)
            pen = New Pen(Color.FromArgb(255, 255, 255))
            g.DrawLines(pen, innerPath.PathPoints)
            pen.Dispose()
            innerPath.Dispose()
            pen = New Pen(lineColor)
            ' The outer outline is drawn last so it sits above the fill and the highlight.
            g.DrawLines(pen, path.PathPoints)
            path.Dispose()
            ' A selected tab ends here and gets no bottom line; the pen is disposed on both paths.
            If Selected Then
                pen.Dispose()
                Exit Sub
            End If
            ' Unselected tabs get a line in the border colour across the bottom of the inset
            ' rectangle.
            g.DrawLine(pen, rectReal.X, rectReal.Bottom, rectReal.Right, rectReal.Bottom)
            pen.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Builds an open-bottom outline: the left edge up to half the corner size, a top-left arc from
    ''' 180° through 90°, a top-right arc from 270° through 90°, then the right edge down.
    ''' CloseAllFigures adds the bottom edge.
    ''' </summary>
    Private Function GetPath(rect As Rectangle) As Drawing2D.GraphicsPath
        Try
            Dim path As Drawing2D.GraphicsPath
            path = New Drawing2D.GraphicsPath
            ' Narrowing by one pixel on each side keeps the outline inside the client area.
            rect.X += 1
            rect.Width -= 2
            path.AddLine(rect.X, rect.Bottom, rect.X, CInt(rect.Y + m_BezierSize / 2))
            path.AddArc(rect.X, rect.Y, m_BezierSize, m_BezierSize, 180, 90)
            path.AddArc(rect.Right - m_BezierSize, rect.Y, m_BezierSize, m_BezierSize, 270, 90)
            path.AddLine(rect.Right, rect.Y + CInt(m_BezierSize / 2), rect.Right, rect.Bottom)
            path.CloseAllFigures()
            Return path
        Catch ex As Exception
            MsgBox(ex.Message)
            ' On failure a message is shown and Nothing is returned, so the caller's later use of
            ' the path raises into its own Catch.
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Adds signed offsets to each ARGB channel and clamps each result to 0..255; the alpha offset
    ''' passed by this class is always 0, so alpha is kept.
    ''' </summary>
    Public Shared Function GetColor(ByVal colorBase As Color, ByVal a As Int32, ByVal r As Int32, ByVal g As Int32, ByVal b As Int32) As Color
        '以下将颜色基色加上或减去传入的参数数值
        Dim baseAlpha As Int32 = colorBase.A
        Dim baseRed As Int32 = colorBase.R
        Dim baseGreen As Int32 = colorBase.G
        Dim baseBlue As Int32 = colorBase.B

        ' Sums above 255 become 255 and negative sums become 0 through Math.Max, e.g. blue 255 + 9
        ' gives 255 and red 20 - 45 gives 0.
        If a + baseAlpha > 255 Then
            a = 255
        Else
            a = Math.Max(a + baseAlpha, 0)
        End If

        If r + baseRed > 255 Then
            r = 255
        Else
            r = Math.Max(r + baseRed, 0)
        End If

        If g + baseGreen > 255 Then
            g = 255
        Else
            g = Math.Max(g + baseGreen, 0)
        End If

        If b + baseBlue > 255 Then
            b = 255
        Else
            b = Math.Max(b + baseBlue, 0)
        End If

        Return System.Drawing.Color.FromArgb(a, r, g, b)
    End Function

    Protected Overrides Sub OnMouseMove(ByVal mevent As System.Windows.Forms.MouseEventArgs)
        Try
            MyBase.OnMouseMove(mevent)
            If m_StartDrag Then
                ' The tab's FullName is dragged as plain text, which OnDragEnter and OnDragDrop on
                ' other tabs read back.
                Me.DoDragDrop(FullName, DragDropEffects.Move)
                m_StartDrag = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Protected Overrides Sub OnDragEnter(ByVal drgevent As System.Windows.Forms.DragEventArgs)
        Try
            MyBase.OnDragEnter(drgevent)
            ' Dropping a tab on itself leaves Effect unchanged; only data from another tab is
            ' checked for a text payload.
            If CStr(drgevent.Data.GetData(DataFormats.Text)) <> FullName Then
                If drgevent.Data.GetDataPresent(DataFormats.Text) Then
                    drgevent.Effect = DragDropEffects.Move
                Else
                    drgevent.Effect = DragDropEffects.None
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Protected Overrides Sub OnDragDrop(ByVal drgevent As System.Windows.Forms.DragEventArgs)
        Try
            ' Reorders by moving the dragged name just before this tab's name, e.g. [A,B,C] with C
            ' dropped on A becomes [A,B], then [C,A,B].
            Dim dragName As String = CStr(drgevent.Data.GetData(DataFormats.Text))
            If dragName <> FullName Then
                If ExcelWindowHooks.WindowHooks.ExcludedNames.Contains(dragName) Then
                    ExcelWindowHooks.WindowHooks.ExcludedNames.Remove(dragName)
                End If
                ' If this tab's name is not in the list, the dragged name is removed but not
                ' re-inserted.
                If ExcelWindowHooks.WindowHooks.ExcludedNames.IndexOf(FullName) > -1 Then
                    ExcelWindowHooks.WindowHooks.ExcludedNames.Insert(ExcelWindowHooks.WindowHooks.ExcludedNames.IndexOf(FullName), dragName)
                End If
                If ExcelWindowHooks.WindowHooks.CurrentTabForm IsNot Nothing Then
                    ' FillTab on the current tab form rebuilds the tabs from the new order.
                    ExcelWindowHooks.WindowHooks.CurrentTabForm.FillTab()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The base handler runs after the reorder, even if that step raised and was reported.
        MyBase.OnDragDrop(drgevent)
    End Sub

End Class
