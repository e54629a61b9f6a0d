''' <summary>
''' Settings form that closes from either of two buttons, saves the caption of the chosen tab under
''' "ObjShow", and switches the tab background colour controls between a single-colour mode and
''' separate colours for active, inactive and hover states.
''' </summary>
Public Class TabSetup
    ''' <summary>
    ''' Starts as True, and tab changes are saved only while it is False.
    ''' </summary>
    Private KeyAccessMode As Object = True

    Public Sub New()
        InitializeComponent()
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
        If KeyAccessMode = False Then
            ExcelTools.ExcelHelper.WriteSetting("ObjShow", TabControl1.SelectedTab.Text)
        End If
    End Sub


    Private Sub TabBackColorMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabBackColorMode1.CheckedChanged, TabBackColorMode2.CheckedChanged
        ' Both radio buttons route here, so either change refreshes the controls. If
        ' TabBackColorMode1 is checked, only the single-colour controls are enabled; otherwise
        ' only the active, inactive and hover controls are.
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
    Private Sub TabBackColorTip_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles TabBackColorTip.LinkClicked
        ' Sets the single-colour swatch back to the system tooltip colour, SystemColors.Info.
        TabBackColor.BackColor = SystemColors.Info
    End Sub

End Class
