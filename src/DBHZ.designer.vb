<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class DBHZ
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CommandButton2 = New System.Windows.Forms.Button()
        Me.CommandButton1 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.OptionButton2 = New System.Windows.Forms.RadioButton()
        Me.YS = New System.Windows.Forms.Label()
        Me.OptionButton3 = New System.Windows.Forms.RadioButton()
        Me.OptionButton1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Czml = New System.Windows.Forms.CheckBox()
        Me.cWJJ = New System.Windows.Forms.CheckBox()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.chkGS = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Frame1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CommandButton2
        '
        Me.CommandButton2.BackColor = System.Drawing.SystemColors.Control
        Me.CommandButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandButton2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CommandButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandButton2.Location = New System.Drawing.Point(307, 343)
        Me.CommandButton2.Margin = New System.Windows.Forms.Padding(2)
        Me.CommandButton2.Name = "CommandButton2"
        Me.CommandButton2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandButton2.Size = New System.Drawing.Size(74, 30)
        Me.CommandButton2.TabIndex = 18
        Me.CommandButton2.Text = "关闭(&C)"
        Me.CommandButton2.UseVisualStyleBackColor = False
        '
        'CommandButton1
        '
        Me.CommandButton1.BackColor = System.Drawing.SystemColors.Control
        Me.CommandButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommandButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommandButton1.Location = New System.Drawing.Point(67, 343)
        Me.CommandButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.CommandButton1.Name = "CommandButton1"
        Me.CommandButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CommandButton1.Size = New System.Drawing.Size(103, 30)
        Me.CommandButton1.TabIndex = 17
        Me.CommandButton1.Text = "开始汇总(&H)"
        Me.CommandButton1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.OptionButton2)
        Me.Frame1.Controls.Add(Me.YS)
        Me.Frame1.Controls.Add(Me.OptionButton3)
        Me.Frame1.Controls.Add(Me.OptionButton1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 35)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(485, 96)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "请选择要汇总的区域"
        '
        'OptionButton2
        '
        Me.OptionButton2.AutoSize = True
        Me.OptionButton2.BackColor = System.Drawing.SystemColors.Control
        Me.OptionButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionButton2.Location = New System.Drawing.Point(10, 42)
        Me.OptionButton2.Margin = New System.Windows.Forms.Padding(2)
        Me.OptionButton2.Name = "OptionButton2"
        Me.OptionButton2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionButton2.Size = New System.Drawing.Size(107, 16)
        Me.OptionButton2.TabIndex = 21
        Me.OptionButton2.TabStop = True
        Me.OptionButton2.Text = "多表同一区域"
        Me.OptionButton2.UseVisualStyleBackColor = False
        '
        'YS
        '
        Me.YS.BackColor = System.Drawing.SystemColors.Window
        Me.YS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.YS.Cursor = System.Windows.Forms.Cursors.Default
        Me.YS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YS.Location = New System.Drawing.Point(358, 63)
        Me.YS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.YS.Name = "YS"
        Me.YS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YS.Size = New System.Drawing.Size(90, 23)
        Me.YS.TabIndex = 17
        '
        'OptionButton3
        '
        Me.OptionButton3.AutoSize = True
        Me.OptionButton3.BackColor = System.Drawing.SystemColors.Control
        Me.OptionButton3.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionButton3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionButton3.Location = New System.Drawing.Point(10, 66)
        Me.OptionButton3.Margin = New System.Windows.Forms.Padding(2)
        Me.OptionButton3.Name = "OptionButton3"
        Me.OptionButton3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionButton3.Size = New System.Drawing.Size(347, 16)
        Me.OptionButton3.TabIndex = 23
        Me.OptionButton3.TabStop = True
        Me.OptionButton3.Text = "使用不连贯的数据区域，每个选择框代表一个区域"
        Me.OptionButton3.UseVisualStyleBackColor = False
        '
        'OptionButton1
        '
        Me.OptionButton1.AutoSize = True
        Me.OptionButton1.BackColor = System.Drawing.SystemColors.Control
        Me.OptionButton1.Checked = True
        Me.OptionButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionButton1.Location = New System.Drawing.Point(10, 20)
        Me.OptionButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.OptionButton1.Name = "OptionButton1"
        Me.OptionButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionButton1.Size = New System.Drawing.Size(215, 16)
        Me.OptionButton1.TabIndex = 22
        Me.OptionButton1.TabStop = True
        Me.OptionButton1.Text = "单张表的指定区域"
        Me.OptionButton1.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(11, 104)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(443, 12)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "请选择数据匹配要忽略的列："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(11, 82)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(329, 12)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "请选择第一行中带有数据的列(可同时选择多个)"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(103, 7)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(350, 20)
        Me.Label5.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "①比如说汇总二月楼层表"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 62)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "②比如说B列的数据："
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.Option1)
        Me.GroupBox1.Controls.Add(Me.Option2)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 135)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(485, 72)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "请选择多数据汇总用的合并方式"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.LinkLabel3)
        Me.GroupBox6.Controls.Add(Me.Czml)
        Me.GroupBox6.Controls.Add(Me.cWJJ)
        Me.GroupBox6.Location = New System.Drawing.Point(134, 27)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(314, 40)
        Me.GroupBox6.TabIndex = 19
        Me.GroupBox6.TabStop = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Enabled = False
        Me.LinkLabel3.Location = New System.Drawing.Point(249, 18)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel3.TabIndex = 3
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "说明"
        '
        'Czml
        '
        Me.Czml.AutoSize = True
        Me.Czml.Enabled = False
        Me.Czml.Location = New System.Drawing.Point(159, 17)
        Me.Czml.Name = "Czml"
        Me.Czml.Size = New System.Drawing.Size(84, 16)
        Me.Czml.TabIndex = 1
        Me.Czml.Text = "表头与第二列数据行的分隔行"
        Me.Czml.UseVisualStyleBackColor = True
        '
        'cWJJ
        '
        Me.cWJJ.AutoSize = True
        Me.cWJJ.Location = New System.Drawing.Point(9, 17)
        Me.cWJJ.Name = "cWJJ"
        Me.cWJJ.Size = New System.Drawing.Size(144, 16)
        Me.cWJJ.TabIndex = 0
        Me.cWJJ.Text = "创建新的工作簿"
        Me.cWJJ.UseVisualStyleBackColor = True
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Checked = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(10, 18)
        Me.Option1.Margin = New System.Windows.Forms.Padding(2)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(119, 16)
        Me.Option1.TabIndex = 16
        Me.Option1.TabStop = True
        Me.Option1.Text = "相同表头，不同数据"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.BackColor = System.Drawing.SystemColors.Control
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(10, 44)
        Me.Option2.Margin = New System.Windows.Forms.Padding(2)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(107, 16)
        Me.Option2.TabIndex = 15
        Me.Option2.TabStop = True
        Me.Option2.Text = "相同单位，相同数据"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(9, 18)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(330, 16)
        Me.CheckBox1.TabIndex = 23
        Me.CheckBox1.Text = "保护工作表（既删除原数据也会隐藏原来的表）"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(215, 343)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(74, 30)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "帮助(&P)"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'chkGS
        '
        Me.chkGS.AutoSize = True
        Me.chkGS.Location = New System.Drawing.Point(9, 39)
        Me.chkGS.Name = "chkGS"
        Me.chkGS.Size = New System.Drawing.Size(168, 16)
        Me.chkGS.TabIndex = 25
        Me.chkGS.Text = "汇总后保留原数据格式"
        Me.chkGS.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(196, 40)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel1.TabIndex = 26
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "说明"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.LinkLabel1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.chkGS)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 206)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(485, 125)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 332)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(485, 8)
        Me.ProgressBar1.TabIndex = 28
        Me.ProgressBar1.Visible = False
        '
        'DBHZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CommandButton2
        Me.ClientSize = New System.Drawing.Size(492, 378)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.CommandButton2)
        Me.Controls.Add(Me.CommandButton1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DBHZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "数据汇总工具"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CommandButton2 As System.Windows.Forms.Button
    Public WithEvents CommandButton1 As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents YS As System.Windows.Forms.Label
    Public WithEvents OptionButton3 As System.Windows.Forms.RadioButton
    Public WithEvents OptionButton2 As System.Windows.Forms.RadioButton
    Public WithEvents OptionButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Option1 As System.Windows.Forms.RadioButton
    Public WithEvents Option2 As System.Windows.Forms.RadioButton
    Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Czml As System.Windows.Forms.CheckBox
    Friend WithEvents cWJJ As System.Windows.Forms.CheckBox
    Friend WithEvents chkGS As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
