<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelToolboxForm3
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents PageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents PageTools As System.Windows.Forms.TabPage
    Friend WithEvents FirstActionButton As System.Windows.Forms.Button
    Friend WithEvents SecondActionButton As System.Windows.Forms.Button
    Friend WithEvents ThirdActionButton As System.Windows.Forms.Button
    Friend WithEvents PageOptions As System.Windows.Forms.TabPage
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents ItemsListBox As System.Windows.Forms.ListBox
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TenthActionButton As System.Windows.Forms.Button
    Friend WithEvents NinthActionButton As System.Windows.Forms.Button
    Friend WithEvents FifthActionButton As System.Windows.Forms.Button
    Friend WithEvents DescriptionLabel3 As System.Windows.Forms.Label
    Friend WithEvents OptionFour As System.Windows.Forms.RadioButton
    Friend WithEvents OptionThree As System.Windows.Forms.RadioButton
    Friend WithEvents SectionOneBox As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionLabel4 As System.Windows.Forms.Label
    Friend WithEvents ProgressIndicator As System.Windows.Forms.ProgressBar
    Friend WithEvents DescriptionLabel6 As System.Windows.Forms.Label
    Friend WithEvents SectionTwoBox As System.Windows.Forms.GroupBox
    Friend WithEvents OptionTwo As System.Windows.Forms.RadioButton
    Friend WithEvents OptionOne As System.Windows.Forms.RadioButton
    Friend WithEvents DescriptionLabel7 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel5 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel8 As System.Windows.Forms.Label
    Friend WithEvents SectionThreeBox As System.Windows.Forms.GroupBox
    Friend WithEvents ChangeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DescriptionLabel9 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel10 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel11 As System.Windows.Forms.Label
    Friend WithEvents HelpLink As System.Windows.Forms.LinkLabel
    Friend WithEvents SectionFourBox As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionLabel12 As System.Windows.Forms.Label
    Friend WithEvents OptionSix As System.Windows.Forms.RadioButton
    Friend WithEvents OptionFive As System.Windows.Forms.RadioButton
    Friend WithEvents DescriptionLabel13 As System.Windows.Forms.Label
    Friend WithEvents BackupCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FourthActionButton As System.Windows.Forms.Button
    Friend WithEvents SixthActionButton As System.Windows.Forms.Button
    Friend WithEvents SeventhActionButton As System.Windows.Forms.Button
    Friend WithEvents PageFourTab As System.Windows.Forms.TabPage
    Friend WithEvents DescriptionLabel16 As System.Windows.Forms.Label
    Friend WithEvents SectionFiveBox As System.Windows.Forms.GroupBox
    Friend WithEvents ScTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SectionSixBox As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionLabel17 As System.Windows.Forms.Label
    Friend WithEvents FoldOptionRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FilesOptionRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CzmlCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DisplayCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ClearFormulaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ClearFormatCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ScRadioTwo As System.Windows.Forms.RadioButton
    Friend WithEvents ScRadioOne As System.Windows.Forms.RadioButton
    Friend WithEvents DescriptionLabel14 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel15 As System.Windows.Forms.Label
    Friend WithEvents SectionSevenBox As System.Windows.Forms.GroupBox
    Friend WithEvents SectionEightBox As System.Windows.Forms.GroupBox
    Friend WithEvents WdOptionRadio As System.Windows.Forms.RadioButton
    Friend WithEvents WdAltOptionRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DescriptionLabel18 As System.Windows.Forms.Label

    Private _formLoadedFlag As Object
    Private _closeRequested As Boolean
End Class
