<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelToolForm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cTextbox = New System.Windows.Forms.CheckBox()
        Me.CBQ2 = New System.Windows.Forms.CheckBox()
        Me.cBQ1 = New System.Windows.Forms.CheckBox()
        Me.HtmlTextBox = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(497, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "图片位置偏差值修正，修正Excel表格及文字中的图片位置"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(460, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "注意：文档中千万不要使用Ctrl+Z"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(22, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(395, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "1.文字为嵌入型，图片为四周型，图片默认位置是处在左上角的 1×1 单元格。"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cTextbox)
        Me.GroupBox1.Controls.Add(Me.CBQ2)
        Me.GroupBox1.Controls.Add(Me.cBQ1)
        Me.GroupBox1.Controls.Add(Me.HtmlTextBox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 65)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "数值"
        '
        'cTextbox
        '
        Me.cTextbox.AutoSize = True
        Me.cTextbox.Checked = True
        Me.cTextbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cTextbox.Location = New System.Drawing.Point(291, 18)
        Me.cTextbox.Name = "cTextbox"
        Me.cTextbox.Size = New System.Drawing.Size(84, 16)
        Me.cTextbox.TabIndex = 3
        Me.cTextbox.Text = "Textbox1"
        Me.cTextbox.UseVisualStyleBackColor = True
        '
        'CBQ2
        '
        Me.CBQ2.AutoSize = True
        Me.CBQ2.Checked = True
        Me.CBQ2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBQ2.Location = New System.Drawing.Point(154, 18)
        Me.CBQ2.Name = "CBQ2"
        Me.CBQ2.Size = New System.Drawing.Size(114, 16)
        Me.CBQ2.TabIndex = 2
        Me.CBQ2.Text = "Checkbox1的替换图片"
        Me.CBQ2.UseVisualStyleBackColor = True
        '
        'cBQ1
        '
        Me.cBQ1.AutoSize = True
        Me.cBQ1.Checked = True
        Me.cBQ1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cBQ1.Location = New System.Drawing.Point(29, 18)
        Me.cBQ1.Name = "cBQ1"
        Me.cBQ1.Size = New System.Drawing.Size(96, 16)
        Me.cBQ1.TabIndex = 1
        Me.cBQ1.Text = "Checkbox1"
        Me.cBQ1.UseVisualStyleBackColor = True
        '
        'HtmlTextBox
        '
        Me.HtmlTextBox.AutoSize = True
        Me.HtmlTextBox.Checked = True
        Me.HtmlTextBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HtmlTextBox.Location = New System.Drawing.Point(404, 18)
        Me.HtmlTextBox.Name = "HtmlTextBox"
        Me.HtmlTextBox.Size = New System.Drawing.Size(108, 16)
        Me.HtmlTextBox.TabIndex = 0
        Me.HtmlTextBox.Text = "文字直接放到表格"
        Me.HtmlTextBox.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(491, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "2.文字的替换图片用不到图片为网络"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 184)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 34)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "开始(&S)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(307, 184)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(102, 34)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "关闭(&C)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(415, 184)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(102, 34)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "导出日志(&B)"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(531, 91)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 168)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(531, 10)
        Me.ProgressBar1.TabIndex = 9
        Me.ProgressBar1.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(199, 184)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(102, 34)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "帮助(&H)"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ExcelToolForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 225)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = My.Resources.AppIcon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExcelToolForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "读取控件值"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents HtmlTextBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cBQ1 As System.Windows.Forms.CheckBox
    Friend WithEvents cTextbox As System.Windows.Forms.CheckBox
    Friend WithEvents CBQ2 As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
