Public Class TabSetup
    Private KeyAccessMode As Object = True

    Public Sub New()
        InitializeComponent()
        ' These handlers are attached here rather than with Handles; adding Handles to any of them
        ' as well would make it run twice per event.
        AddHandler Me.Load, AddressOf TabSetup_Load
        AddHandler Button3.Click, AddressOf Button3_Click
        AddHandler Button2.Click, AddressOf Button2_Click
        AddHandler FontYSlink.LinkClicked, AddressOf FontYSlink_LinkClicked
        AddHandler Button5.Click, AddressOf Button5_Click
        AddHandler TabWinLineColorLink.LinkClicked, AddressOf TabWinLineColorLink_LinkClicked
        AddHandler TabBorderColorLink.LinkClicked, AddressOf TabBorderColorLink_LinkClicked
        AddHandler TabBackColorLink.LinkClicked, AddressOf TabBackColorLink_LinkClicked
        AddHandler TabBackColorActiveLink.LinkClicked, AddressOf TabBackColorActiveLink_LinkClicked
        AddHandler TabBackColorDeActiveLink.LinkClicked, AddressOf TabBackColorDeActiveLink_LinkClicked
        AddHandler TabBackColorHoveLink.LinkClicked, AddressOf TabBackColorHoveLink_LinkClicked
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub ShowAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExcelTools.ExcelHelper.ShowAbout(Me)
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' KeyAccessMode is an Object, so this comparison is late-bound. While it holds True,
        ' switching tabs shows no message.
        If KeyAccessMode = False Then
            ExcelTools.ExcelHelper.ShowMessage("ObjShow", TabControl1.SelectedTab.Text)
        End If
    End Sub

    Private Sub TabFontColor_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabFontColor.DoubleClick
        ' The swatch double-click handlers pass Nothing as the event arguments, so the link
        ' handlers must not read e.
        FontYSlink_LinkClicked(Me, Nothing)
    End Sub
    Private Sub TabBackColorHove_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabBackColorHove.DoubleClick
        TabBackColorHoveLink_LinkClicked(Me, Nothing)
    End Sub
    Private Sub TabBackColor_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabBackColor.DoubleClick
        TabBackColorLink_LinkClicked(Me, Nothing)
    End Sub
    Private Sub TabBackColorActive_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabBackColorActive.DoubleClick
        TabBackColorActiveLink_LinkClicked(Me, Nothing)
    End Sub
    Private Sub TabBackColorDeActive_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabBackColorDeActive.DoubleClick
        TabBackColorDeActiveLink_LinkClicked(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Both radio buttons raise CheckedChanged on a switch, so this runs twice, with the same
    ''' result each time, because only TabBackColorMode1.Checked is read. It also runs when the
    ''' designer checks mode one, which sets the starting enabled state.
    ''' </summary>
    Private Sub TabBackColorMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabBackColorMode1.CheckedChanged, TabBackColorMode2.CheckedChanged
        Dim singleMode As Boolean = TabBackColorMode1.Checked
        TabBackColor.Enabled = singleMode
        TabBackColorLink.Enabled = singleMode
        TabBackColorTip.Enabled = singleMode
        TabBackColorActive.Enabled = Not singleMode
        TabBackColorActiveLink.Enabled = Not singleMode
        TabBackColorActive.Enabled = Not singleMode
        TabBackColorActiveLink.Enabled = Not singleMode
        TabBackColorDeActive.Enabled = Not singleMode
        TabBackColorDeActiveLink.Enabled = Not singleMode
        TabBackColorHove.Enabled = Not singleMode
        TabBackColorHoveLink.Enabled = Not singleMode
    End Sub
    Private Sub TabBorderColor_DoubleClick(sender As Object, e As EventArgs) Handles TabBorderColor.DoubleClick
        TabBorderColorLink_LinkClicked(Me, Nothing)
    End Sub
    Private Sub TabWinLineColor_DoubleClick(sender As Object, e As EventArgs) Handles TabWinLineColor.DoubleClick
        TabWinLineColorLink_LinkClicked(Me, Nothing)
    End Sub
    Private Sub TabBackColorTip_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles TabBackColorTip.LinkClicked
        ' This sets only the single-colour swatch, and the link is enabled only in mode one.
        TabBackColor.BackColor = SystemColors.Info
    End Sub

End Class
