<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConverterForm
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
    Me.TextToNUM = New System.Windows.Forms.Button()
    Me.Button2 = New System.Windows.Forms.Button()
    Me.Button3 = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.chkBLMY = New System.Windows.Forms.CheckBox()
    Me.CheckBox1 = New System.Windows.Forms.CheckBox()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.FW3 = New System.Windows.Forms.RadioButton()
    Me.FW2 = New System.Windows.Forms.RadioButton()
    Me.FW1 = New System.Windows.Forms.RadioButton()
    Me.NUMtoText = New System.Windows.Forms.Button()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'TextToNUM
    '
    Me.TextToNUM.Location = New System.Drawing.Point(4, 138)
    Me.TextToNUM.Name = "TextToNUM"
    Me.TextToNUM.Size = New System.Drawing.Size(112, 29)
    Me.TextToNUM.TabIndex = 0
    Me.TextToNUM.Text = "文本数字转数字"
    Me.TextToNUM.UseVisualStyleBackColor = True
    '
    'Button2
    '
    Me.Button2.Location = New System.Drawing.Point(240, 138)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(85, 29)
    Me.Button2.TabIndex = 1
    Me.Button2.Text = "日期转字符"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'Button3
    '
    Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Button3.Location = New System.Drawing.Point(331, 138)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(85, 29)
    Me.Button3.TabIndex = 2
    Me.Button3.Text = "取消"
    Me.Button3.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.chkBLMY)
    Me.GroupBox1.Controls.Add(Me.CheckBox1)
    Me.GroupBox1.Location = New System.Drawing.Point(6, 62)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(412, 68)
    Me.GroupBox1.TabIndex = 3
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = CStr(GetResourceString(39960))
    '
    'chkBLMY
    '
    Me.chkBLMY.AutoSize = True
    Me.chkBLMY.Location = New System.Drawing.Point(17, 45)
    Me.chkBLMY.Name = "chkBLMY"
    Me.chkBLMY.Size = New System.Drawing.Size(354, 16)
    Me.chkBLMY.TabIndex = 1
    Me.chkBLMY.Text = "保留单元格模样"
    Me.chkBLMY.UseVisualStyleBackColor = True
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.Location = New System.Drawing.Point(17, 23)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(108, 16)
    Me.CheckBox1.TabIndex = 0
    Me.CheckBox1.Text = "仅从选中单元格值提取数字（默认““智能模式””仅提取指定范围值）"
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.FW3)
    Me.GroupBox2.Controls.Add(Me.FW2)
    Me.GroupBox2.Controls.Add(Me.FW1)
    Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(412, 50)
    Me.GroupBox2.TabIndex = 4
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = CStr(GetResourceString(40072))
    '
    'FW3
    '
    Me.FW3.AutoSize = True
    Me.FW3.Location = New System.Drawing.Point(327, 21)
    Me.FW3.Name = "FW3"
    Me.FW3.Size = New System.Drawing.Size(71, 16)
    Me.FW3.TabIndex = 2
    Me.FW3.Text = "智能模式"
    Me.FW3.UseVisualStyleBackColor = True
    '
    'FW2
    '
    Me.FW2.AutoSize = True
    Me.FW2.Location = New System.Drawing.Point(177, 21)
    Me.FW2.Name = "FW2"
    Me.FW2.Size = New System.Drawing.Size(71, 16)
    Me.FW2.TabIndex = 1
    Me.FW2.Text = "搜索模式"
    Me.FW2.UseVisualStyleBackColor = True
    '
    'FW1
    '
    Me.FW1.AutoSize = True
    Me.FW1.Checked = True
    Me.FW1.Location = New System.Drawing.Point(17, 21)
    Me.FW1.Name = "FW1"
    Me.FW1.Size = New System.Drawing.Size(95, 16)
    Me.FW1.TabIndex = 0
    Me.FW1.TabStop = True
    Me.FW1.Text = "正常转换模式"
    Me.FW1.UseVisualStyleBackColor = True
    '
    'NUMtoText
    '
    Me.NUMtoText.Location = New System.Drawing.Point(122, 138)
    Me.NUMtoText.Name = "NUMtoText"
    Me.NUMtoText.Size = New System.Drawing.Size(112, 29)
    Me.NUMtoText.TabIndex = 5
    Me.NUMtoText.Text = "数字转文本数字"
    Me.NUMtoText.UseVisualStyleBackColor = True
    '
    'ConverterForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Button3
    Me.ClientSize = New System.Drawing.Size(421, 178)
    Me.Controls.Add(Me.NUMtoText)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.Button3)
    Me.Controls.Add(Me.Button2)
    Me.Controls.Add(Me.TextToNUM)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "ZH"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "文本数字转数字"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.ResumeLayout(False)

End Sub
    Friend WithEvents TextToNUM As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FW3 As System.Windows.Forms.RadioButton
    Friend WithEvents FW2 As System.Windows.Forms.RadioButton
    Friend WithEvents FW1 As System.Windows.Forms.RadioButton
    Friend WithEvents NUMtoText As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBLMY As System.Windows.Forms.CheckBox
End Class
