Partial Public Class ToolboxForm21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are Public and declared WithEvents, so code outside the form can reach them
    ''' and any method of this partial class can bind to their events with a Handles clause.
    ''' </summary>
    Public WithEvents RqcRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents TabPage12 As System.Windows.Forms.TabPage
    Public WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Public WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label58 As System.Windows.Forms.Label
    Public WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents TabPage13 As System.Windows.Forms.TabPage
    Public WithEvents BlankRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents RblRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents Label60 As System.Windows.Forms.Label
    Public WithEvents Label61 As System.Windows.Forms.Label
    Public WithEvents Label62 As System.Windows.Forms.Label
    Public WithEvents Label63 As System.Windows.Forms.Label
    Public WithEvents DwqRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents Label64 As System.Windows.Forms.Label
    Public WithEvents DwhRadioButton As System.Windows.Forms.RadioButton
    Public WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label65 As System.Windows.Forms.Label
    Public WithEvents Label66 As System.Windows.Forms.Label
    Public WithEvents Label67 As System.Windows.Forms.Label
    Public WithEvents Label68 As System.Windows.Forms.Label
    Public WithEvents ValueTextBox As System.Windows.Forms.TextBox
    Public WithEvents Label69 As System.Windows.Forms.Label
    Public WithEvents Label70 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each WithEvents field re-attaches its declared handlers when a new control is assigned to
    ''' it, so replacing one of these buttons keeps its Handles bindings.
    ''' </summary>
    Public WithEvents ML_Help As System.Windows.Forms.Button
    Public WithEvents ML_exit As System.Windows.Forms.Button
    Public WithEvents Label74 As System.Windows.Forms.Label

    ''' <summary>
    ''' Saves SelectedIndex as text through CStr, the form that the opening read turns back into a
    ''' number with Val and CInt.
    ''' </summary>
    Private Sub OnAboutClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Saving happens only while _cachedState is False, which OnInputSubmit sets after it
        ' restores the tab; any other value leaves the stored index unchanged.
        If _cachedState = False Then
            ' Uses the same key, 473312, that the startup read from, so the tab chosen here is the
            ' one the dialog opens on next time.
            ExcelTools.ExcelHelper.WriteSetting(CStr(GetResourceText(473312)), CStr(Me.RenameTabControl.SelectedIndex))
        End If
    End Sub
End Class
