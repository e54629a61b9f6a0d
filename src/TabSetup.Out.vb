' Out of the build: TabSetup's wiring and the swatch double-clicks whose targets (its Load,
' Button2/3/5_Click and the seven colour links' LinkClicked handlers) stand in no file under any
' name (README). They go back to TabSetup.vb once those exist.
Partial Public Class TabSetup

    ' from TabSetup.New, after InitializeComponent()
    Private Sub WireHandlers()
        ' WireHandlers must run after InitializeComponent, because AddHandler on a control that is
        ' still Nothing throws. A second call would attach every handler again, so each click
        ' would run twice.
        AddHandler Me.Load, AddressOf TabSetup_Load
        AddHandler Button3.Click, AddressOf Button3_Click
        AddHandler Button2.Click, AddressOf Button2_Click
        ' FontYSlink's handler is also the target of the TabFontColor double-click below.
        AddHandler FontYSlink.LinkClicked, AddressOf FontYSlink_LinkClicked
        AddHandler Button5.Click, AddressOf Button5_Click
        ' Each of the six Tab...Link links pairs with the swatch of the same name. That swatch's
        ' double-click calls the link's LinkClicked handler.
        AddHandler TabWinLineColorLink.LinkClicked, AddressOf TabWinLineColorLink_LinkClicked
        AddHandler TabBorderColorLink.LinkClicked, AddressOf TabBorderColorLink_LinkClicked
        AddHandler TabBackColorLink.LinkClicked, AddressOf TabBackColorLink_LinkClicked
        AddHandler TabBackColorActiveLink.LinkClicked, AddressOf TabBackColorActiveLink_LinkClicked
        AddHandler TabBackColorDeActiveLink.LinkClicked, AddressOf TabBackColorDeActiveLink_LinkClicked
        AddHandler TabBackColorHoveLink.LinkClicked, AddressOf TabBackColorHoveLink_LinkClicked
    End Sub

    ''' <summary>
    ''' A double-click on a swatch calls the link's handler directly, with Me as sender and Nothing
    ''' as the event args. Each link handler must therefore cope with e being Nothing.
    ''' </summary>
    Private Sub TabFontColor_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabFontColor.DoubleClick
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
    ''' These two handlers use the shorter parameter form but forward to their link handlers the
    ''' same way as the ones above.
    ''' </summary>
    Private Sub TabBorderColor_DoubleClick(sender As Object, e As EventArgs) Handles TabBorderColor.DoubleClick
        TabBorderColorLink_LinkClicked(Me, Nothing)
    End Sub
    Private Sub TabWinLineColor_DoubleClick(sender As Object, e As EventArgs) Handles TabWinLineColor.DoubleClick
        TabWinLineColorLink_LinkClicked(Me, Nothing)
    End Sub

End Class
