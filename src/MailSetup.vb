' Form for editing mail-sending settings. When Command1 is clicked, it writes each text field and
' checkbox to a setting store through ExcelHelper.WriteSetting, keyed by names from
' ResourceLoader.StringResources, and then closes. Text values are trimmed, the password goes
' through ExcelHelper.EncryptText first, and each checkbox state becomes either a resource string
' or an empty string. Command2 closes without writing anything, so settings change only through
' Command1. When the form is shown it is passed to ExcelHelper.SetupForm, and the link labels open
' resource-supplied targets with Process.Start or show resource-supplied messages.
Partial Public Class MailSetup
#Region "Windows 窗体设计器生成的代码 "
    Inherits System.Windows.Forms.Form
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents FJRmail As System.Windows.Forms.TextBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents server As System.Windows.Forms.ComboBox
    Public WithEvents SenderOrganization As System.Windows.Forms.TextBox
    Public WithEvents FJRname As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unlike the other text fields, its text is not trimmed on save; it goes whole to EncryptText,
    ''' so leading and trailing spaces are kept.
    ''' </summary>
    Public WithEvents Password As System.Windows.Forms.TextBox
    Public WithEvents UserName As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Saved as trimmed text; nothing in this form checks that it is a number.
    ''' </summary>
    Public WithEvents PORT As System.Windows.Forms.TextBox
  Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
  Friend WithEvents OptionCheckBox As System.Windows.Forms.CheckBox
  Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
  Public WithEvents Label15 As System.Windows.Forms.Label
  Public WithEvents Label16 As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' Despite its name, this runs on Command1's click rather than on load. It writes every setting
    ''' in a fixed order and then closes the form. An exception from any write stops the rest, so
    ''' earlier settings stay stored and the form stays open.
    ''' </summary>
    Private Sub OnFormLoad(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(385826), Trim(server.Text))
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(385850), Trim(UserName.Text))
        ' The password is stored only in the form returned by EncryptText, never as the raw text.
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(385980), ExcelTools.ExcelHelper.EncryptText(Password.Text))
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(385896), Trim(FJRmail.Text))
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(385922), Trim(FJRname.Text))
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(11734), Trim(SenderOrganization.Text))

        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(384410), Trim(PORT.Text))
        ' SSL and OptionCheckBox store resource 7694 when checked and an empty string when
        ' unchecked.
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(384536), CStr(IIf(SSL.Checked, ResourceLoader.StringResources.GetString(7694), "")))
        ' SendAsHtml and RequireAuth are stored the other way round: checked gives an empty string
        ' and unchecked gives resource 3142. So for these two settings, empty means checked.
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(10788), CStr(IIf(SendAsHtml.Checked, "", ResourceLoader.StringResources.GetString(3142))))
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(384882), CStr(IIf(RequireAuth.Checked, "", ResourceLoader.StringResources.GetString(3142))))
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(385948), CStr(IIf(OptionCheckBox.Checked, ResourceLoader.StringResources.GetString(7694), "")))

            ' Closing comes only after all writes succeed, so a closed form means every setting
            ' above was written.
            Me.Close()
    End Sub

  
    ''' <summary>
    ''' Nothing has been written at this point, so closing here drops all edits made on the form.
    ''' </summary>
    Private Sub OnCancelClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub OnHelpLinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Hands the resource string to the shell through Process.Start, which opens it with
        ' whatever the system associates with it.
        System.Diagnostics.Process.Start(ResourceLoader.StringResources.GetString(385998))
    End Sub

  ''' <summary>
  ''' Shown fires after the form is first displayed, so SetupForm receives a form whose controls
  ''' already exist.
  ''' </summary>
  Private Sub OnFormShown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown
    ExcelTools.ExcelHelper.SetupForm(Me)
  End Sub

    Private Sub OnAboutLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Call MsgBox(ResourceLoader.StringResources.GetString(386116), MsgBoxStyle.OkOnly)
    End Sub

  Private Sub OnContactLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Opens the same resource target, 386426, as OnSupportLinkClicked.
        Call Process.Start(ResourceLoader.StringResources.GetString(386426))
    End Sub

    Private Sub OnSupportLinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Call Process.Start(ResourceLoader.StringResources.GetString(386426))
    End Sub

    Private Sub OnHelpLinkInfo(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        ' Shows an information box whose text and title both come from string resources.
        Call MsgBox(ResourceLoader.StringResources.GetString(386544), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
    End Sub

  Private Sub OnSupportMailClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
    ' Opens resource 387148 through the shell, the same way the other link handlers do.
    Call Process.Start(ResourceLoader.StringResources.GetString(387148))
  End Sub
End Class
