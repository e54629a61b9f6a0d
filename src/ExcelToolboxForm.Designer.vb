Imports Microsoft.Office.Interop.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelToolboxForm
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

    Friend WithEvents Check4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CG_LinkLabel1 As System.Windows.Forms.LinkLabel

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents SecondNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents FirstNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents Check5 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CzmlCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CgCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CgLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents CG_ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents KZ_GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents KzLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents KzCheckBoxCzml As System.Windows.Forms.CheckBox
    Friend WithEvents KzCheckBox As System.Windows.Forms.CheckBox

    Friend WithEvents NumberTwo As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumberOne As System.Windows.Forms.NumericUpDown
    Friend WithEvents KZ_ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents KZ_frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents KzChkCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents KZ_LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents KZ_chkKH As System.Windows.Forms.CheckBox

    Public SelectedCount As Integer     '选中工作表的个数
    Dim EXT, LX_min As Integer
    Dim OVER As Boolean
    Dim OK1 As Worksheet
    Dim OK2 As Worksheet
    Dim SEL As Range            '工作表的参照
    Dim zt2 As Workbook
    Dim zt1 As Workbook
    Dim OFN As String
    Dim N1 As Integer

    Dim YESCG As Boolean
    Dim _isPaused As Boolean
    Dim _isClosing As Boolean
End Class
