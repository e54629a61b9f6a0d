' Hosts a tab strip of ButtonEX buttons inside an outside window, given by its handle, and
' attaches a listener to a child window found there. LayoutTabs marks the tab whose FullName
' matches the active workbook as selected. It then picks which tabs are visible, anchored at
' either end, places them left to right, and shows HScrollBar1 when any tab stays hidden. The
' scroll handler hides one tab at one end and lays the strip out again, which moves the visible
' run by one tab. The start offset and gap fields are shared by layout and painting.
Imports ExcelTools
Imports ExcelWindowHooks

Public Class MultiTabForm


    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hwnd1 As Integer, ByVal hwnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer
    ' 不使用 Parent 属性，因为会造成刷新时闪烁。
    ' 使用 API 改变父窗体。
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private Declare Function SetParent Lib "user32" (ByVal ChildHwnd As Integer, ByVal NewParentHwnd As Integer) As Integer
    Private Declare Function GetActiveWindow Lib "user32" () As Integer
    Private Declare Function SetActiveWindow Lib "user32" (ByVal hwnd As Integer) As Integer

    ''' <summary>
    ''' Handle of the host window, stored before reparenting and exposed through ParentHandle.
    ''' </summary>
    Private S1 As Integer = 0
    Public Tab间隔宽度 As Integer = 1
    ''' <summary>
    ''' Field initializers run in declaration order, so this reads the gap declared above and starts
    ''' at 76.
    ''' </summary>
    Public Tab起始位置 As Integer = 75 + Tab间隔宽度

    Public Sub New(ByVal ExHwnd As Integer)
        MyBase.New()
        Try
            InitializeComponent()
            S1 = ExHwnd

            SetParent(Me.Handle.ToInt32(), ExHwnd)
            Dim TabHwnd As Integer = WindowHooks.FindChildWindow(ExHwnd, "MsoCommandBar")

            ' Past the retry threshold, each host handle gets its own listener, created once and
            ' kept in a dictionary. Otherwise one shared listener is reused and moved to the newly
            ' found window.
            If ExcelHelper.RetryCount >= 15 Then
                If Not WindowHooks.ListenersByHandle.Keys.Contains(ExHwnd) Then
                    WindowHooks.ListenersByHandle(ExHwnd) = New NativeWindowListener
                    WindowHooks.ListenersByHandle(ExHwnd).AssignHandle(New IntPtr(TabHwnd))
                End If
            Else
                If WindowHooks.CurrentListener Is Nothing Then
                    WindowHooks.CurrentListener = New NativeWindowListener
                End If
                WindowHooks.CurrentListener.AssignHandle(New IntPtr(TabHwnd))
            End If

            ' When this setting holds the given value, the strip starts further left, at 51, and
            ' PicPrint is hidden.
            If ExcelHelper.ReadSetting("SVNLRvNwpboxvXLCzYoK") = "DwmEnableBlurBehindWindow" Then
                Tab起始位置 = 50 + Tab间隔宽度
                PicPrint.Visible = False
            End If

            ' Together these make the form do its own double-buffered painting, all of it within
            ' WM_PAINT.
            SetStyle(ControlStyles.UserPaint, True)
            SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            SetStyle(ControlStyles.DoubleBuffer, True)

        Catch ex As Exception
            ' Failures are only shown in a message box, so the constructor never throws and the
            ' form may be left partly set up.
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Property ParentHandle() As Integer
        Get
            Return S1
        End Get
        Set(ByVal value As Integer)
            S1 = value
        End Set
    End Property

    ''' <summary>
    ''' is左键 True lays out from the first visible tab going right, False from the last visible tab
    ''' going left. In both cases the right limit is Me.Width - 32.
    ''' </summary>
    Private Sub LayoutTabs(ByRef CRcol As List(Of ButtonEX), ByVal is左键 As Boolean)
        Dim Lef0 As Integer = Tab起始位置
        Dim ix As Integer = 0
        Dim BT As ButtonEX
        Dim overflow As Boolean = False
        Dim foundVisible As Boolean
        Dim hasHidden As Boolean
        Dim pname1 As String

        HScrollBar1.Visible = False
        foundVisible = False

        ' Without an active workbook, the Selected flags keep their previous values.
        If ExcelHelper.ExcelApp.ActiveWorkbook IsNot Nothing Then
            pname1 = ExcelHelper.ExcelApp.ActiveWorkbook.FullName
            For ix = 0 To CRcol.Count - 1
                BT = CRcol(ix)
                If BT.FullName = pname1 Then
                    BT.Selected = True
                Else
                    BT.Selected = False
                End If
            Next
        End If

        If is左键 Then
            overflow = False
            foundVisible = False
            Lef0 = Tab起始位置
            For ix = 0 To CRcol.Count - 1
                BT = CRcol(ix)
                If BT.Visible Then foundVisible = True
                ' Tabs before the first visible one keep their state. From there, each tab that
                ' fits is shown, and the first that does not fit is hidden and ends the pass.
                If foundVisible Then
                    If Lef0 + (BT.Width + Tab间隔宽度) >= Me.Width - 32 Then
                        BT.Visible = False
                        overflow = True
                        Exit For
                    End If
                    BT.Visible = True
                    Lef0 = Lef0 + (BT.Width + Tab间隔宽度)
                End If
            Next
            ' If nothing overflowed, a backward pass re-shows tabs from the end while the width
            ' allows, so leftover space is used.
            If Not overflow Then
                Lef0 = Me.Width - 32 - Tab起始位置
                For ix = CRcol.Count - 1 To 0 Step -1
                    BT = CRcol(ix)
                    If Lef0 <= BT.Width + Tab间隔宽度 Then Exit For
                    If Not BT.Visible Then BT.Visible = True
                    Lef0 = Lef0 - (BT.Width + Tab间隔宽度)
                Next
            End If
        Else
            overflow = False
            foundVisible = False
            Lef0 = Me.Width - 32 - Tab起始位置
            For ix = CRcol.Count - 1 To 0 Step -1
                BT = CRcol(ix)
                If BT.Visible Then foundVisible = True
                If foundVisible Then
                    If Lef0 <= BT.Width + Tab间隔宽度 Then
                        BT.Visible = False
                        overflow = True
                        Exit For
                    End If
                    If Not BT.Visible Then BT.Visible = True
                    Lef0 = Lef0 - (BT.Width + Tab间隔宽度)
                End If
            Next
            If Not overflow Then
                Lef0 = Tab起始位置
                For ix = 0 To CRcol.Count - 1
                    BT = CRcol(ix)
                    If Lef0 + (BT.Width + Tab间隔宽度) >= Me.Width - 32 Then Exit For
                    If Not BT.Visible Then BT.Visible = True
                    Lef0 = Lef0 + (BT.Width + Tab间隔宽度)
                Next
            End If
        End If

        ' Example: Width 600, start 76, gap 1, tabs 100 wide. Lef0 goes 76, 177, 278, 379, 480;
        ' the fifth tab would reach 581 ≥ 568, so four tabs are placed.
        Lef0 = Tab起始位置
        For ix = 0 To CRcol.Count - 1
            BT = CRcol(ix)
            If BT.Visible Then
                If Lef0 + (BT.Width + Tab间隔宽度) >= Me.Width - 32 Then Exit For
                BT.Location = New Point(Lef0, 0)
                Lef0 = Lef0 + BT.Width + Tab间隔宽度
            End If
        Next

        hasHidden = False
        For ix = 0 To CRcol.Count - 1
            BT = CRcol(ix)
            If Not BT.Visible Then
                hasHidden = True
                Exit For
            End If
        Next
        ' The scroll bar sits right after the last placed tab, at the final Lef0.
        If hasHidden Then
            HScrollBar1.Visible = True
            HScrollBar1.Location = New Point(Lef0, 0)
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim CrNf As String
        Dim br As Color

        ' A form narrower than the strip's start offset has nothing to draw.
        If Me.Width < Tab起始位置 Then Return
        CrNf = ExcelHelper.ReadSetting("")
        br = ButtonEX.BorderColor
        ' A nonzero numeric setting replaces ButtonEX's default border colour with that ARGB
        ' value.
        If Val(CrNf) <> 0 Then
            br = Color.FromArgb(CInt(Val(CrNf)))
        End If
        Dim mypen As New System.Drawing.Pen(br)
        Dim g As Graphics = Me.CreateGraphics()
        Dim r As Rectangle
        r = Me.ClientRectangle
        ' Two horizontal lines, 3 pixels apart, run from just past the start offset to the right
        ' edge. A vertical line joins them at the left, making an open bracket under the tabs.
        g.DrawLine(mypen, Tab起始位置 + 2, r.Height - 4, r.Width, r.Height - 4)
        g.DrawLine(mypen, Tab起始位置 + 2, r.Height - 1, r.Width, r.Height - 1)
        g.DrawLine(mypen, Tab起始位置 + 2, r.Height - 4, Tab起始位置 + 2, r.Height - 1)
        g.Dispose()
        mypen.Dispose()
    End Sub

    Private Sub HScrollBar1_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        Dim n As Integer
        Dim ct As Control
        Dim BT As ButtonEX
        Dim CallieCRLinF As List(Of ButtonEX) = New List(Of ButtonEX)

        ' Only controls whose Text equals the marker string count as tabs, and they are collected
        ' in Controls order.
        For n = 0 To Me.Controls.Count - 1
            ct = Me.Controls(n)
            If ct.Text = "~~@1@~~" Then
                BT = CType(ct, ButtonEX)
                CallieCRLinF.Add(BT)
            End If
        Next

        ' Scrolling back hides the last visible tab and relays out anchored right, which moves the
        ' visible run one tab toward the start. Scrolling forward hides the first visible tab and
        ' anchors left.
        If e.NewValue < e.OldValue Then
            For n = Me.Controls.Count - 1 To 0 Step -1
                ct = Me.Controls(n)
                If ct.Text = "~~@1@~~" Then
                    BT = CType(ct, ButtonEX)
                    If BT.Visible Then
                        BT.Visible = False
                        Exit For
                    End If
                End If
            Next
            LayoutTabs(CallieCRLinF, False)
        ElseIf e.NewValue > e.OldValue Then
            For n = 0 To Me.Controls.Count - 1
                ct = Me.Controls(n)
                If ct.Text = "~~@1@~~" Then
                    BT = CType(ct, ButtonEX)
                    If BT.Visible Then
                        BT.Visible = False
                        Exit For
                    End If
                End If
            Next
            LayoutTabs(CallieCRLinF, True)
        End If
    End Sub

    Private Sub 设置_Click(sender As Object, e As EventArgs) Handles 设置.Click
        ' Each click opens a new modeless TabSetup window.
        Dim BtdsetF As TabSetup : BtdsetF = New TabSetup
        BtdsetF.Show()
    End Sub
End Class
