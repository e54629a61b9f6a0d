<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelToolboxForm8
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FW = New System.Windows.Forms.ComboBox()
        Me.ignoreCaseCheckBox = New System.Windows.Forms.CheckBox()
        Me.chk_PLnotClosing = New System.Windows.Forms.CheckBox()
        Me.TestToolCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ZZ_TestTool = New System.Windows.Forms.LinkLabel()
        Me.chkFontBold = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.StatusPictureBox = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.chkBJS = New System.Windows.Forms.CheckBox()
        Me.chkColor = New System.Windows.Forms.CheckBox()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.StatusPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(298, 258)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(101, 30)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "关闭"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(152, 258)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(101, 30)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "查找替换"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(23, 258)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(101, 30)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "恢复默认"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.Red
        Me.LogoPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LogoPictureBox.Location = New System.Drawing.Point(151, 14)
        Me.LogoPictureBox.Name = "ZTYS"
        Me.LogoPictureBox.Size = New System.Drawing.Size(126, 28)
        Me.LogoPictureBox.TabIndex = 11
        Me.LogoPictureBox.TabStop = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(286, 13)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(101, 29)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "选择字体颜色"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "查找内容："
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(10, 31)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(411, 21)
        Me.TextBox1.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 237)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(413, 12)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "不替换：保持查找到的单元格不变。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "替换为："
        '
        'FW
        '
        Me.FW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FW.FormattingEnabled = True
        Me.FW.Items.AddRange(New Object() {GetResourceString(115236), GetResourceString(17972), GetResourceString(34692)})
        Me.FW.Location = New System.Drawing.Point(88, 102)
        Me.FW.Name = "FW"
        Me.FW.Size = New System.Drawing.Size(126, 20)
        Me.FW.TabIndex = 16
        '
        'ignoreCaseCheckBox
        '
        Me.ignoreCaseCheckBox.AutoSize = True
        Me.ignoreCaseCheckBox.Checked = True
        Me.ignoreCaseCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ignoreCaseCheckBox.Location = New System.Drawing.Point(254, 8)
        Me.ignoreCaseCheckBox.Name = "ignoreCaseCheckBox"
        Me.ignoreCaseCheckBox.Size = New System.Drawing.Size(84, 16)
        Me.ignoreCaseCheckBox.TabIndex = 17
        Me.ignoreCaseCheckBox.Text = "不区分大小写"
        Me.ignoreCaseCheckBox.UseVisualStyleBackColor = True
        '
        'chk_PLnotClosing
        '
        Me.chk_PLnotClosing.AutoSize = True
        Me.chk_PLnotClosing.Location = New System.Drawing.Point(444, 79)
        Me.chk_PLnotClosing.Name = "chk_PLnotClosing"
        Me.chk_PLnotClosing.Size = New System.Drawing.Size(240, 16)
        Me.chk_PLnotClosing.TabIndex = 49
        Me.chk_PLnotClosing.Text = "批量操作时不关闭窗体"
        Me.chk_PLnotClosing.UseVisualStyleBackColor = True
        '
        'TestToolCheckBox
        '
        Me.TestToolCheckBox.AutoSize = True
        Me.TestToolCheckBox.Location = New System.Drawing.Point(120, 9)
        Me.TestToolCheckBox.Name = "cZZ"
        Me.TestToolCheckBox.Size = New System.Drawing.Size(108, 16)
        Me.TestToolCheckBox.TabIndex = 50
        Me.TestToolCheckBox.Text = "整个工作表"
        Me.TestToolCheckBox.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(311, 12)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "替换选项：要在特定的单元格区域查找吗？"
        '
        'ZZ_TestTool
        '
        Me.ZZ_TestTool.AutoSize = True
        Me.ZZ_TestTool.Location = New System.Drawing.Point(12, 80)
        Me.ZZ_TestTool.Name = "ZZ_TestTool"
        Me.ZZ_TestTool.Size = New System.Drawing.Size(173, 12)
        Me.ZZ_TestTool.TabIndex = 67
        Me.ZZ_TestTool.TabStop = True
        Me.ZZ_TestTool.Text = "比正则表达式更强大的工具"
        '
        'chkFontBold
        '
        Me.chkFontBold.AutoSize = True
        Me.chkFontBold.Location = New System.Drawing.Point(15, 45)
        Me.chkFontBold.Name = "chkFontBold"
        Me.chkFontBold.Size = New System.Drawing.Size(72, 16)
        Me.chkFontBold.TabIndex = 68
        Me.chkFontBold.Text = "加粗显示"
        Me.chkFontBold.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.StatusPictureBox)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.chkBJS)
        Me.GroupBox1.Controls.Add(Me.LogoPictureBox)
        Me.GroupBox1.Controls.Add(Me.chkColor)
        Me.GroupBox1.Controls.Add(Me.chkFontBold)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(409, 97)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "替换选项：是否要替换单元格中的字体颜色或背景颜色？是的话请勾选下面的选项，否则者"
        '
        'StatusPictureBox
        '
        Me.StatusPictureBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StatusPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.StatusPictureBox.Location = New System.Drawing.Point(151, 60)
        Me.StatusPictureBox.Name = "BJYS"
        Me.StatusPictureBox.Size = New System.Drawing.Size(126, 28)
        Me.StatusPictureBox.TabIndex = 72
        Me.StatusPictureBox.TabStop = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(286, 59)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(101, 29)
        Me.Button5.TabIndex = 71
        Me.Button5.Text = "选择颜色"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'chkBJS
        '
        Me.chkBJS.AutoSize = True
        Me.chkBJS.Location = New System.Drawing.Point(15, 68)
        Me.chkBJS.Name = "chkBJS"
        Me.chkBJS.Size = New System.Drawing.Size(132, 16)
        Me.chkBJS.TabIndex = 70
        Me.chkBJS.Text = "背景色："
        Me.chkBJS.UseVisualStyleBackColor = True
        '
        'chkColor
        '
        Me.chkColor.AutoSize = True
        Me.chkColor.Checked = True
        Me.chkColor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkColor.Location = New System.Drawing.Point(15, 20)
        Me.chkColor.Name = "chkColor"
        Me.chkColor.Size = New System.Drawing.Size(108, 16)
        Me.chkColor.TabIndex = 69
        Me.chkColor.Text = "字体颜色："
        Me.chkColor.UseVisualStyleBackColor = True
        '
        'ExcelToolboxForm8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(427, 296)
        Me.Controls.Add(Me.FW)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ZZ_TestTool)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TestToolCheckBox)
        Me.Controls.Add(Me.chk_PLnotClosing)
        Me.Controls.Add(Me.ignoreCaseCheckBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "GLXS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查找替换"
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.StatusPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FW As System.Windows.Forms.ComboBox
    Friend WithEvents ignoreCaseCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PLnotClosing As System.Windows.Forms.CheckBox
    Friend WithEvents TestToolCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ZZ_TestTool As System.Windows.Forms.LinkLabel
    Friend WithEvents chkFontBold As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents chkBJS As System.Windows.Forms.CheckBox
    Friend WithEvents chkColor As System.Windows.Forms.CheckBox
End Class
