<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolboxForm35
    Inherits System.Windows.Forms.Form

    Private _currentRange As Microsoft.Office.Interop.Excel.Range = Nothing
    Private _destinationRange As Microsoft.Office.Interop.Excel.Range = Nothing
    Private _initialized As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CG_CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CG_RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents CG_RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CG_Button1 As System.Windows.Forms.Button
    Friend WithEvents CG_Button2 As System.Windows.Forms.Button
    Friend WithEvents CG_Button3 As System.Windows.Forms.Button
    Friend WithEvents CG_tQY As System.Windows.Forms.TextBox
    Friend WithEvents CG_Button4 As System.Windows.Forms.Button
    Friend WithEvents CG_Tseries As System.Windows.Forms.TextBox
    Friend WithEvents CG_Button5 As System.Windows.Forms.Button
    Friend WithEvents CG_ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CG_CQB As System.Windows.Forms.CheckBox
    Friend WithEvents CG_cSW As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SZ_tQY As System.Windows.Forms.TextBox
    Friend WithEvents SZ_Button4 As System.Windows.Forms.Button
    Friend WithEvents SZ_CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SZ_Button3 As System.Windows.Forms.Button
    Friend WithEvents SZ_Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents SZ_CQB As System.Windows.Forms.CheckBox
    Friend WithEvents SZ_cSW As System.Windows.Forms.CheckBox
    Friend WithEvents SZ_ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SZ_Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents SZ_RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents SZ_RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
