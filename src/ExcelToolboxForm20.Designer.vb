<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelToolboxForm20
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FirstSelectionRadio = New System.Windows.Forms.RadioButton()
        Me.SecondSelectionRadio = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SecondWorksheetRadio = New System.Windows.Forms.RadioButton()
        Me.FirstWorksheetRadio = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(24, 123)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "确定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(122, 123)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 32)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "仅当前选区"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(271, 123)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(83, 32)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "取消"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SecondSelectionRadio)
        Me.GroupBox1.Controls.Add(Me.FirstSelectionRadio)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(371, 50)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "字体样式"
        '
        'FirstSelectionRadio
        '
        Me.FirstSelectionRadio.AutoSize = True
        Me.FirstSelectionRadio.Checked = True
        Me.FirstSelectionRadio.Location = New System.Drawing.Point(8, 20)
        Me.FirstSelectionRadio.Name = "FS1"
        Me.FirstSelectionRadio.Size = New System.Drawing.Size(107, 16)
        Me.FirstSelectionRadio.TabIndex = 0
        Me.FirstSelectionRadio.TabStop = True
        Me.FirstSelectionRadio.Text = "仅中文输出宋体"
        Me.FirstSelectionRadio.UseVisualStyleBackColor = True
        '
        'SecondSelectionRadio
        '
        Me.SecondSelectionRadio.AutoSize = True
        Me.SecondSelectionRadio.Location = New System.Drawing.Point(186, 20)
        Me.SecondSelectionRadio.Name = "FS2"
        Me.SecondSelectionRadio.Size = New System.Drawing.Size(119, 16)
        Me.SecondSelectionRadio.TabIndex = 1
        Me.SecondSelectionRadio.Text = "将全部字体设置为："
        Me.SecondSelectionRadio.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SecondWorksheetRadio)
        Me.GroupBox2.Controls.Add(Me.FirstWorksheetRadio)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 65)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(371, 50)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "半角符号"
        '
        'SecondWorksheetRadio
        '
        Me.SecondWorksheetRadio.AutoSize = True
        Me.SecondWorksheetRadio.Checked = True
        Me.SecondWorksheetRadio.Location = New System.Drawing.Point(186, 20)
        Me.SecondWorksheetRadio.Name = "FW2"
        Me.SecondWorksheetRadio.Size = New System.Drawing.Size(83, 16)
        Me.SecondWorksheetRadio.TabIndex = 1
        Me.SecondWorksheetRadio.TabStop = True
        Me.SecondWorksheetRadio.Text = "通通输出为半角符号"
        Me.SecondWorksheetRadio.UseVisualStyleBackColor = True
        '
        'FirstWorksheetRadio
        '
        Me.FirstWorksheetRadio.AutoSize = True
        Me.FirstWorksheetRadio.Location = New System.Drawing.Point(8, 20)
        Me.FirstWorksheetRadio.Name = "FW1"
        Me.FirstWorksheetRadio.Size = New System.Drawing.Size(95, 16)
        Me.FirstWorksheetRadio.TabIndex = 0
        Me.FirstWorksheetRadio.Text = "不做处理"
        Me.FirstWorksheetRadio.UseVisualStyleBackColor = True
        '
        'ExcelToolboxForm20
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 163)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TPDYGSX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TPDYGSX"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SecondSelectionRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FirstSelectionRadio As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SecondWorksheetRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FirstWorksheetRadio As System.Windows.Forms.RadioButton
End Class
