' Declares the form's controls and a closing flag, and switches the form between an idle and a
' busy state. The FormClosing handler records that the form is closing. SetBusyState locks the tab
' pages and Command1 and shows ProgressBar1 while work runs, then reverses all three.
Partial Public Class ToolboxForm15
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents HG_WrapText As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents KY_R2 As System.Windows.Forms.RadioButton
    Friend WithEvents KY_R1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents HG_HBfirst As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TJ_XGSL As System.Windows.Forms.Button
    Friend WithEvents TJ_TCKZ As System.Windows.Forms.CheckBox
    Friend WithEvents CG_chk_FBHBNR As System.Windows.Forms.CheckBox
    Friend WithEvents 合并单元格序号 As System.Windows.Forms.TabPage
    Friend WithEvents XH_SL As System.Windows.Forms.LinkLabel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents XH_N1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TC_HLFWB As System.Windows.Forms.CheckBox
    Friend WithEvents TC_R4 As System.Windows.Forms.RadioButton
    Friend WithEvents TC_R3 As System.Windows.Forms.RadioButton
    Friend WithEvents TC_R2 As System.Windows.Forms.RadioButton
    Friend WithEvents TC_R1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TC_YY As System.Windows.Forms.LinkLabel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TC_HF As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Starts False and becomes True once FormClosing fires, so code that runs later can tell the
    ''' form is shutting down.
    ''' </summary>
    Dim _isClosing As Boolean
    ''' <summary>
    ''' SetBusyState disables this button while busy, so a second run cannot start mid-operation.
    ''' </summary>
    Public WithEvents Command1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Records closing before the form is gone, letting other handlers check _isClosing and stop
    ''' touching controls.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '点任务栏按钮或点关闭按钮会运行关闭前程序..但使用END 结束程序则不会执行退出窗体事件..
        _isClosing = True
    End Sub
    ''' <summary>
    ''' All three controls follow the one flag. SetBusyState(True) gives TabControl1.Enabled =
    ''' False, ProgressBar1.Visible = True and Command1.Enabled = False. Calling it with no argument
    ''' uses the False default and restores the idle layout, so each busy call needs a matching
    ''' plain call afterwards.
    ''' </summary>
    Private Sub SetBusyState(Optional ByVal 标记忙 As Boolean = False)
        TabControl1.Enabled = Not 标记忙
        ProgressBar1.Visible = 标记忙
        Command1.Enabled = Not 标记忙
    End Sub
End Class
