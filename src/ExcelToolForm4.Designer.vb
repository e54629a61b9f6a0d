<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExcelToolForm4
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
        Me.SheetValueBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StartRowBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UnitCombo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ColumnBox = New System.Windows.Forms.TextBox()
        Me.SheetNameBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ValueBox = New System.Windows.Forms.TextBox()
        Me.SheetCombo = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ZLdate = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.RangeBox = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NameBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ">标题必须位于行"
        '
        'SheetValueBox
        '
        Me.SheetValueBox.Location = New System.Drawing.Point(98, 5)
        Me.SheetValueBox.Name = "SheetValueBox"
        Me.SheetValueBox.Size = New System.Drawing.Size(120, 21)
        Me.SheetValueBox.TabIndex = 1
        Me.SheetValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(306, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "，起始于第(及以后)列"
        '
        'StartRowBox
        '
        Me.StartRowBox.Location = New System.Drawing.Point(396, 6)
        Me.StartRowBox.Name = "StartRowBox"
        Me.StartRowBox.Size = New System.Drawing.Size(41, 21)
        Me.StartRowBox.TabIndex = 3
        Me.StartRowBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "方式：每列位于相同"
        '
        'UnitCombo
        '
        Me.UnitCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UnitCombo.FormattingEnabled = True
        Me.UnitCombo.Items.AddRange(New Object() {"", "", "", ""})
        Me.UnitCombo.Location = New System.Drawing.Point(128, 33)
        Me.UnitCombo.Name = "UnitCombo"
        Me.UnitCombo.Size = New System.Drawing.Size(110, 20)
        Me.UnitCombo.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(132, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "列，每个记"
        '
        'ColumnBox
        '
        Me.ColumnBox.Location = New System.Drawing.Point(191, 64)
        Me.ColumnBox.Name = "ColumnBox"
        Me.ColumnBox.Size = New System.Drawing.Size(38, 21)
        Me.ColumnBox.TabIndex = 7
        Me.ColumnBox.Text = "1"
        Me.ColumnBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SheetNameBox
        '
        Me.SheetNameBox.Location = New System.Drawing.Point(326, 66)
        Me.SheetNameBox.Name = "SheetNameBox"
        Me.SheetNameBox.Size = New System.Drawing.Size(47, 21)
        Me.SheetNameBox.TabIndex = 9
        Me.SheetNameBox.Text = "1"
        Me.SheetNameBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(266, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "列，后续"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(233, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "行，每隔一行，相同列中的内容将"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(263, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "列，后续每个"
        '
        'ValueBox
        '
        Me.ValueBox.Location = New System.Drawing.Point(232, 91)
        Me.ValueBox.Name = "ValueBox"
        Me.ValueBox.Size = New System.Drawing.Size(67, 21)
        Me.ValueBox.TabIndex = 12
        Me.ValueBox.Text = "1"
        Me.ValueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SheetCombo
        '
        Me.SheetCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SheetCombo.FormattingEnabled = True
        Me.SheetCombo.Items.AddRange(New Object() {"", ""})
        Me.SheetCombo.Location = New System.Drawing.Point(359, 33)
        Me.SheetCombo.Name = "SheetCombo"
        Me.SheetCombo.Size = New System.Drawing.Size(78, 20)
        Me.SheetCombo.TabIndex = 13
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(26, 181)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(93, 31)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "转换(&G)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(170, 181)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(78, 31)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "说明(&V)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(339, 181)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(78, 31)
        Me.Button3.TabIndex = 16
        Me.Button3.Text = "返回(&R)"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 156)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(389, 12)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "例如：标题"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 12)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "日期，可以为"
        '
        'ZLdate
        '
        Me.ZLdate.Location = New System.Drawing.Point(97, 119)
        Me.ZLdate.Name = "ZLdate"
        Me.ZLdate.Size = New System.Drawing.Size(113, 21)
        Me.ZLdate.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(230, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 12)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "列开始，每隔一"
        '
        'RangeBox
        '
        Me.RangeBox.Location = New System.Drawing.Point(342, 120)
        Me.RangeBox.Name = "RangeBox"
        Me.RangeBox.Size = New System.Drawing.Size(51, 21)
        Me.RangeBox.TabIndex = 21
        Me.RangeBox.Text = "1"
        Me.RangeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(252, 181)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 31)
        Me.Button4.TabIndex = 22
        Me.Button4.Text = "帮助(&B)"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "例如：从第"
        '
        'NameBox
        '
        Me.NameBox.Location = New System.Drawing.Point(65, 63)
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(45, 21)
        Me.NameBox.TabIndex = 24
        Me.NameBox.Text = "1"
        Me.NameBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(301, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(11, 12)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "起始，每隔两行，相同列的内容将成"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(113, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 12)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "2行和第4行，第3列和第5列的内容"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(230, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 12)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "每隔两列的内"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(376, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 12)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "列开始把每个"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(397, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(11, 12)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "行第2列第4列"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(220, -1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(73, 31)
        Me.Button5.TabIndex = 30
        Me.Button5.Text = "示例"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ExcelToolForm4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 219)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.RangeBox)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.NameBox)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ZLdate)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SheetCombo)
        Me.Controls.Add(Me.ValueBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SheetNameBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ColumnBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.UnitCombo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StartRowBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SheetValueBox)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ExcelToolForm4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "行内容转列"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SheetValueBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StartRowBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UnitCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ColumnBox As System.Windows.Forms.TextBox
    Friend WithEvents SheetNameBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ValueBox As System.Windows.Forms.TextBox
    Friend WithEvents SheetCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ZLdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RangeBox As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
