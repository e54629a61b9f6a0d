<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShapeCountForm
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
        Me.SelectionRadio = New System.Windows.Forms.RadioButton()
        Me.WorkbookRadio = New System.Windows.Forms.RadioButton()
        Me.ActiveSheetRadio = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.SelectionRadio)
        Me.Frame2.Controls.Add(Me.WorkbookRadio)
        Me.Frame2.Controls.Add(Me.ActiveSheetRadio)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(12, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(404, 51)
        Me.Frame2.TabIndex = 56
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "1、选择复制方式"
        '
        'SelectionRadio
        '
        Me.SelectionRadio.AutoSize = True
        Me.SelectionRadio.BackColor = System.Drawing.SystemColors.Control
        Me.SelectionRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectionRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectionRadio.Location = New System.Drawing.Point(233, 21)
        Me.SelectionRadio.Name = "SelectionRadio"
        Me.SelectionRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SelectionRadio.Size = New System.Drawing.Size(155, 16)
        Me.SelectionRadio.TabIndex = 87
        Me.SelectionRadio.Text = "链接复制(仅限控件)"
        Me.SelectionRadio.UseVisualStyleBackColor = False
        '
        'WorkbookRadio
        '
        Me.WorkbookRadio.AutoSize = True
        Me.WorkbookRadio.BackColor = System.Drawing.SystemColors.Control
        Me.WorkbookRadio.Checked = True
        Me.WorkbookRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.WorkbookRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WorkbookRadio.Location = New System.Drawing.Point(114, 21)
        Me.WorkbookRadio.Name = "WorkbookRadio"
        Me.WorkbookRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WorkbookRadio.Size = New System.Drawing.Size(83, 16)
        Me.WorkbookRadio.TabIndex = 86
        Me.WorkbookRadio.TabStop = True
        Me.WorkbookRadio.Text = "图片复制"
        Me.WorkbookRadio.UseVisualStyleBackColor = False
        '
        'ActiveSheetRadio
        '
        Me.ActiveSheetRadio.AutoSize = True
        Me.ActiveSheetRadio.BackColor = System.Drawing.SystemColors.Control
        Me.ActiveSheetRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.ActiveSheetRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActiveSheetRadio.Location = New System.Drawing.Point(12, 21)
        Me.ActiveSheetRadio.Name = "ActiveSheetRadio"
        Me.ActiveSheetRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ActiveSheetRadio.Size = New System.Drawing.Size(71, 16)
        Me.ActiveSheetRadio.TabIndex = 85
        Me.ActiveSheetRadio.Text = "格式复制"
        Me.ActiveSheetRadio.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(314, 87)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(81, 31)
        Me.Button3.TabIndex = 59
        Me.Button3.Text = "退出"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(178, 87)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(81, 31)
        Me.Button2.TabIndex = 58
        Me.Button2.Text = "恢复默认参数"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(24, 87)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 31)
        Me.Button1.TabIndex = 57
        Me.Button1.Text = "复制"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ShapeCountForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button3
        Me.ClientSize = New System.Drawing.Size(429, 136)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ו", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShapeCountForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "图片快速复制"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents SelectionRadio As System.Windows.Forms.RadioButton
    Public WithEvents WorkbookRadio As System.Windows.Forms.RadioButton
    Public WithEvents ActiveSheetRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
