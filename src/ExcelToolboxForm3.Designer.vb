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

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents PageGeneral As System.Windows.Forms.TabPage
    Friend WithEvents PageTools As System.Windows.Forms.TabPage
    Friend WithEvents FirstActionButton As System.Windows.Forms.Button
    Friend WithEvents SecondActionButton As System.Windows.Forms.Button
    Friend WithEvents ThirdActionButton As System.Windows.Forms.Button
    Friend WithEvents PageOptions As System.Windows.Forms.TabPage
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TenthActionButton As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents FifthActionButton As System.Windows.Forms.Button
    Friend WithEvents DescriptionLabel3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents SectionOneBox As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionLabel4 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents DescriptionLabel6 As System.Windows.Forms.Label
    Friend WithEvents SectionTwoBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents DescriptionLabel7 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel5 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel8 As System.Windows.Forms.Label
    Friend WithEvents SectionThreeBox As System.Windows.Forms.GroupBox
    Friend WithEvents ChkChange As System.Windows.Forms.CheckBox
    Friend WithEvents DescriptionLabel9 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel10 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel11 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionLabel12 As System.Windows.Forms.Label
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents DescriptionLabel13 As System.Windows.Forms.Label
    Friend WithEvents BackupCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FourthActionButton As System.Windows.Forms.Button
    Friend WithEvents SixthActionButton As System.Windows.Forms.Button
    Friend WithEvents SeventhActionButton As System.Windows.Forms.Button
    Friend WithEvents T4 As System.Windows.Forms.TabPage
    Friend WithEvents DescriptionLabel16 As System.Windows.Forms.Label
    Friend WithEvents SectionFiveBox As System.Windows.Forms.GroupBox
    Friend WithEvents SC_text As System.Windows.Forms.TextBox
    Friend WithEvents SectionSixBox As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionLabel17 As System.Windows.Forms.Label
    Friend WithEvents RadioFold As System.Windows.Forms.RadioButton
    Friend WithEvents Radiofiles As System.Windows.Forms.RadioButton
    Friend WithEvents Czml As System.Windows.Forms.CheckBox
    Friend WithEvents cWDdisplay As System.Windows.Forms.CheckBox
    Friend WithEvents cClearFormula As System.Windows.Forms.CheckBox
    Friend WithEvents cClearFormat As System.Windows.Forms.CheckBox
    Friend WithEvents SC_R2 As System.Windows.Forms.RadioButton
    Friend WithEvents SC_R1 As System.Windows.Forms.RadioButton
    Friend WithEvents DescriptionLabel14 As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents WD_wjj As System.Windows.Forms.RadioButton
    Friend WithEvents WD_dwd As System.Windows.Forms.RadioButton
    Friend WithEvents DescriptionLabel18 As System.Windows.Forms.Label

    Private _formLoadedFlag As Object
    Private _closeRequested As Boolean
End Class
