<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelToolboxForm21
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。 
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.Frame2 = New System.Windows.Forms.GroupBox()
    Me.FwOption3 = New System.Windows.Forms.RadioButton()
    Me.FwOption2 = New System.Windows.Forms.RadioButton()
    Me.FwOption1 = New System.Windows.Forms.RadioButton()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.Command2 = New System.Windows.Forms.Button()
    Me.Command1 = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Spin1 = New System.Windows.Forms.NumericUpDown()
    Me.YOption1 = New System.Windows.Forms.RadioButton()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.YOption3 = New System.Windows.Forms.RadioButton()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Spin32 = New System.Windows.Forms.NumericUpDown()
    Me.Spin31 = New System.Windows.Forms.NumericUpDown()
    Me.Spin2 = New System.Windows.Forms.NumericUpDown()
    Me.YOption2 = New System.Windows.Forms.RadioButton()
    Me.chk_PLnotClosing = New System.Windows.Forms.CheckBox()
    Me.Frame2.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.Spin1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Spin32, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Spin31, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Spin2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Frame2
    '
    Me.Frame2.Controls.Add(Me.FwOption3)
    Me.Frame2.Controls.Add(Me.FwOption2)
    Me.Frame2.Controls.Add(Me.FwOption1)
    Me.Frame2.Location = New System.Drawing.Point(4, 18)
    Me.Frame2.Name = "Frame2"
    Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Frame2.Size = New System.Drawing.Size(385, 52)
    Me.Frame2.TabIndex = 10
    Me.Frame2.TabStop = False
    Me.Frame2.Text = "打印设置"
    '
    'FwOption3
    '
    Me.FwOption3.Location = New System.Drawing.Point(158, 23)
    Me.FwOption3.Name = "FwOption3"
    Me.FwOption3.Padding = New System.Windows.Forms.Padding(2)
    Me.FwOption3.Size = New System.Drawing.Size(155, 16)
    Me.FwOption3.TabIndex = 7
    Me.FwOption3.Text = "表格行列标"
    Me.FwOption3.UseVisualStyleBackColor = False
    '
    'FwOption2
    '
    Me.FwOption2.Location = New System.Drawing.Point(6, 23)
    Me.FwOption2.Name = "FwOption2"
    Me.FwOption2.Padding = New System.Windows.Forms.Padding(2)
    Me.FwOption2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FwOption2.Size = New System.Drawing.Size(100, 16)
    Me.FwOption2.TabIndex = 5
    Me.FwOption2.Text = "工作表标题"
    Me.FwOption2.UseVisualStyleBackColor = False
    '
    'FwOption1
    '
    Me.FwOption1.Checked = True
    Me.FwOption1.Location = New System.Drawing.Point(108, 23)
    Me.FwOption1.Name = "FwOption1"
    Me.FwOption1.Padding = New System.Windows.Forms.Padding(2)
    Me.FwOption1.Size = New System.Drawing.Size(155, 16)
    Me.FwOption1.TabIndex = 6
    Me.FwOption1.Text = "固定表头"
    Me.FwOption1.UseVisualStyleBackColor = False
    '
    'Button1
    '
    Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Button1.Location = New System.Drawing.Point(298, 221)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(75, 32)
    Me.Button1.TabIndex = 3
    Me.Button1.Text = "取消"
    Me.Button1.UseVisualStyleBackColor = False
    '
    'Command2
    '
    Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Command2.Location = New System.Drawing.Point(14, 221)
    Me.Command2.Name = "Command2"
    Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Command2.Size = New System.Drawing.Size(82, 32)
    Me.Command2.TabIndex = 0
    Me.Command2.Text = "打印选中区域"
    Me.Command2.UseVisualStyleBackColor = False
    '
    'Command1
    '
    Me.Command1.Location = New System.Drawing.Point(164, 221)
    Me.Command1.Name = "Command1"
    Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Command1.Size = New System.Drawing.Size(75, 32)
    Me.Command1.TabIndex = 2
    Me.Command1.Text = "打印"
    Me.Command1.UseVisualStyleBackColor = False
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(29, 198)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(311, 12)
    Me.Label1.TabIndex = 13
    Me.Label1.Text = "※注意:当同时打印多表时请确保页眉页脚一致"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.Spin1)
    Me.GroupBox1.Controls.Add(Me.YOption1)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.YOption3)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.Spin32)
    Me.GroupBox1.Controls.Add(Me.Spin31)
    Me.GroupBox1.Controls.Add(Me.Spin2)
    Me.GroupBox1.Controls.Add(Me.YOption2)
    Me.GroupBox1.Location = New System.Drawing.Point(4, 71)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(385, 117)
    Me.GroupBox1.TabIndex = 11
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "选项"
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(157, 25)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(41, 12)
    Me.Label2.TabIndex = 6
    Me.Label2.Text = "起始页"
    '
    'Spin1
    '
    Me.Spin1.Location = New System.Drawing.Point(87, 21)
    Me.Spin1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
    Me.Spin1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.Spin1.Name = "Spin1"
    Me.Spin1.Size = New System.Drawing.Size(63, 21)
    Me.Spin1.TabIndex = 4
    Me.Spin1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.Spin1.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'YOption1
    '
    Me.YOption1.Location = New System.Drawing.Point(9, 24)
    Me.YOption1.Name = "YOption1"
    Me.YOption1.Size = New System.Drawing.Size(71, 16)
    Me.YOption1.TabIndex = 0
    Me.YOption1.Text = "打印起止页"
    Me.YOption1.UseVisualStyleBackColor = True
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(298, 90)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(41, 12)
    Me.Label5.TabIndex = 8
    Me.Label5.Text = "终止页"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(158, 90)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(65, 12)
    Me.Label4.TabIndex = 7
    Me.Label4.Text = "区域起始行"
    '
    'YOption3
    '
    Me.YOption3.Location = New System.Drawing.Point(9, 86)
    Me.YOption3.Name = "YOption3"
    Me.YOption3.Size = New System.Drawing.Size(71, 16)
    Me.YOption3.TabIndex = 2
    Me.YOption3.Text = "打印区域"
    Me.YOption3.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(158, 56)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(41, 12)
    Me.Label3.TabIndex = 1
    Me.Label3.Text = "终止行"
    '
    'Spin32
    '
    Me.Spin32.Location = New System.Drawing.Point(229, 86)
    Me.Spin32.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
    Me.Spin32.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.Spin32.Name = "Spin32"
    Me.Spin32.Size = New System.Drawing.Size(63, 21)
    Me.Spin32.TabIndex = 10
    Me.Spin32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.Spin32.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'Spin31
    '
    Me.Spin31.Location = New System.Drawing.Point(88, 86)
    Me.Spin31.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
    Me.Spin31.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.Spin31.Name = "Spin31"
    Me.Spin31.Size = New System.Drawing.Size(63, 21)
    Me.Spin31.TabIndex = 9
    Me.Spin31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.Spin31.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'Spin2
    '
    Me.Spin2.Location = New System.Drawing.Point(88, 52)
    Me.Spin2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
    Me.Spin2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.Spin2.Name = "Spin2"
    Me.Spin2.Size = New System.Drawing.Size(63, 21)
    Me.Spin2.TabIndex = 5
    Me.Spin2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.Spin2.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'YOption2
    '
    Me.YOption2.AutoSize = True
    Me.YOption2.Checked = True
    Me.YOption2.Location = New System.Drawing.Point(10, 55)
    Me.YOption2.Name = "YOption2"
    Me.YOption2.Size = New System.Drawing.Size(71, 16)
    Me.YOption2.TabIndex = 1
    Me.YOption2.Text = "打印行范围"
    Me.YOption2.UseVisualStyleBackColor = True
    '
    'chk_PLnotClosing
    '
    Me.chk_PLnotClosing.AutoSize = True
    Me.chk_PLnotClosing.Location = New System.Drawing.Point(14, 4)
    Me.chk_PLnotClosing.Name = "chk_PLnotClosing"
    Me.chk_PLnotClosing.Size = New System.Drawing.Size(84, 16)
    Me.chk_PLnotClosing.TabIndex = 12
    Me.chk_PLnotClosing.Text = "保留本窗体"
    Me.chk_PLnotClosing.UseVisualStyleBackColor = True
    '
    'ExcelToolboxForm21
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(397, 261)
    Me.Controls.Add(Me.Frame2)
    Me.Controls.Add(Me.Command2)
    Me.Controls.Add(Me.Command1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.chk_PLnotClosing)
    Me.Controls.Add(Me.Button1)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "ExcelToolboxForm21"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "打印"
    Me.Frame2.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.Spin1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Spin32, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Spin31, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Spin2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents FwOption3 As System.Windows.Forms.RadioButton
    Public WithEvents FwOption2 As System.Windows.Forms.RadioButton
    Public WithEvents FwOption1 As System.Windows.Forms.RadioButton
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Spin1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents YOption1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents YOption3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Spin32 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Spin31 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Spin2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents YOption2 As System.Windows.Forms.RadioButton
    Friend WithEvents chk_PLnotClosing As System.Windows.Forms.CheckBox
End Class
