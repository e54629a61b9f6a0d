<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelToolboxForm7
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
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.FirstInputBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SecondButton = New System.Windows.Forms.Button()
        Me.SecondInputBox = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "选择查找的列："
        '
        'FirstButton
        '
        Me.FirstButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstButton.Location = New System.Drawing.Point(259, 12)
        Me.FirstButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstButton.Name = "B1"
        Me.FirstButton.Size = New System.Drawing.Size(20, 22)
        Me.FirstButton.TabIndex = 12
        Me.FirstButton.Text = "…"
        Me.FirstButton.UseVisualStyleBackColor = True
        '
        'FirstInputBox
        '
        Me.FirstInputBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FirstInputBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstInputBox.Location = New System.Drawing.Point(140, 12)
        Me.FirstInputBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstInputBox.Name = "tQY1"
        Me.FirstInputBox.ReadOnly = True
        Me.FirstInputBox.Size = New System.Drawing.Size(115, 21)
        Me.FirstInputBox.TabIndex = 11
        Me.FirstInputBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 12)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "选择需要输出的列："
        '
        'SecondButton
        '
        Me.SecondButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondButton.Location = New System.Drawing.Point(259, 47)
        Me.SecondButton.Margin = New System.Windows.Forms.Padding(2)
        Me.SecondButton.Name = "B2"
        Me.SecondButton.Size = New System.Drawing.Size(20, 23)
        Me.SecondButton.TabIndex = 17
        Me.SecondButton.Text = "…"
        Me.SecondButton.UseVisualStyleBackColor = True
        '
        'SecondInputBox
        '
        Me.SecondInputBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SecondInputBox.Location = New System.Drawing.Point(140, 49)
        Me.SecondInputBox.Margin = New System.Windows.Forms.Padding(2)
        Me.SecondInputBox.Name = "tQY2"
        Me.SecondInputBox.ReadOnly = True
        Me.SecondInputBox.Size = New System.Drawing.Size(115, 21)
        Me.SecondInputBox.TabIndex = 16
        Me.SecondInputBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.Location = New System.Drawing.Point(12, 103)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 29)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "输出"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button4.Location = New System.Drawing.Point(134, 103)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 29)
        Me.Button4.TabIndex = 19
        Me.Button4.Text = "输出全部"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button5.Location = New System.Drawing.Point(215, 103)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 29)
        Me.Button5.TabIndex = 20
        Me.Button5.Text = "退出"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(197, 12)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "指定按某列相同的重新输出到某列"
        '
        'ExcelToolboxForm7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button5
        Me.ClientSize = New System.Drawing.Size(298, 140)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.SecondButton)
        Me.Controls.Add(Me.SecondInputBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FirstButton)
        Me.Controls.Add(Me.FirstInputBox)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FXXZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "指定按某列相同的重新输出到某列"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents FirstInputBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SecondButton As System.Windows.Forms.Button
    Friend WithEvents SecondInputBox As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
