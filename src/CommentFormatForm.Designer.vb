<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommentFormatForm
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
        Me.components = New System.ComponentModel.Container()
        Me.chk_PLnotClosing = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.ThirdRadio = New System.Windows.Forms.RadioButton()
        Me.SecondRadio = New System.Windows.Forms.RadioButton()
        Me.FirstRadio = New System.Windows.Forms.RadioButton()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.UnderlineCheckBox = New System.Windows.Forms.CheckBox()
        Me.BoldCheckBox = New System.Windows.Forms.CheckBox()
        Me.SizeUpDown = New System.Windows.Forms.NumericUpDown()
        Me.FontComboBox = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cAutoSize = New System.Windows.Forms.CheckBox()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.SizeUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chk_PLnotClosing
        '
        Me.chk_PLnotClosing.AutoSize = True
        Me.chk_PLnotClosing.Location = New System.Drawing.Point(380, 188)
        Me.chk_PLnotClosing.Margin = New System.Windows.Forms.Padding(2)
        Me.chk_PLnotClosing.Name = ResourceStrings.StringTable.GetString(17764)
        Me.chk_PLnotClosing.Size = New System.Drawing.Size(240, 16)
        Me.chk_PLnotClosing.TabIndex = 56
        Me.chk_PLnotClosing.Text = ResourceStrings.StringTable.GetString(17800)
        Me.chk_PLnotClosing.UseVisualStyleBackColor = True
        Me.chk_PLnotClosing.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(143, 178)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = ResourceStrings.StringTable.GetString(2752)
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(91, 34)
        Me.Button1.TabIndex = 55
        Me.Button1.Text = ResourceStrings.StringTable.GetString(2804)
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.ThirdRadio)
        Me.Frame2.Controls.Add(Me.SecondRadio)
        Me.Frame2.Controls.Add(Me.FirstRadio)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(5, 9)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = ResourceStrings.StringTable.GetString(17896)
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(406, 48)
        Me.Frame2.TabIndex = 53
        Me.Frame2.TabStop = False
        Me.Frame2.Text = ResourceStrings.StringTable.GetString(17912)
        '
        'ThirdRadio
        '
        Me.ThirdRadio.AutoSize = True
        Me.ThirdRadio.BackColor = System.Drawing.SystemColors.Control
        Me.ThirdRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThirdRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdRadio.Location = New System.Drawing.Point(238, 20)
        Me.ThirdRadio.Margin = New System.Windows.Forms.Padding(2)
        Me.ThirdRadio.Name = ResourceStrings.StringTable.GetString(17926)
        Me.ThirdRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThirdRadio.Size = New System.Drawing.Size(155, 16)
        Me.ThirdRadio.TabIndex = 15
        Me.ThirdRadio.TabStop = True
        Me.ThirdRadio.Text = ResourceStrings.StringTable.GetString(17936)
        Me.ThirdRadio.UseVisualStyleBackColor = False
        '
        'SecondRadio
        '
        Me.SecondRadio.AutoSize = True
        Me.SecondRadio.BackColor = System.Drawing.SystemColors.Control
        Me.SecondRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondRadio.Location = New System.Drawing.Point(114, 20)
        Me.SecondRadio.Margin = New System.Windows.Forms.Padding(2)
        Me.SecondRadio.Name = ResourceStrings.StringTable.GetString(17962)
        Me.SecondRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SecondRadio.Size = New System.Drawing.Size(83, 16)
        Me.SecondRadio.TabIndex = 14
        Me.SecondRadio.TabStop = True
        Me.SecondRadio.Text = ResourceStrings.StringTable.GetString(17972)
        Me.SecondRadio.UseVisualStyleBackColor = False
        '
        'FirstRadio
        '
        Me.FirstRadio.AutoSize = True
        Me.FirstRadio.BackColor = System.Drawing.SystemColors.Control
        Me.FirstRadio.Checked = True
        Me.FirstRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstRadio.Location = New System.Drawing.Point(14, 20)
        Me.FirstRadio.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstRadio.Name = ResourceStrings.StringTable.GetString(17986)
        Me.FirstRadio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FirstRadio.Size = New System.Drawing.Size(71, 16)
        Me.FirstRadio.TabIndex = 13
        Me.FirstRadio.TabStop = True
        Me.FirstRadio.Text = ResourceStrings.StringTable.GetString(17996)
        Me.FirstRadio.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(285, 178)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = ResourceStrings.StringTable.GetString(17856)
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(91, 34)
        Me.Command2.TabIndex = 52
        Me.Command2.Text = ResourceStrings.StringTable.GetString(2838)
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(11, 178)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = ResourceStrings.StringTable.GetString(17876)
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(91, 34)
        Me.Command1.TabIndex = 51
        Me.Command1.Text = ResourceStrings.StringTable.GetString(2770)
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.UnderlineCheckBox)
        Me.Frame1.Controls.Add(Me.BoldCheckBox)
        Me.Frame1.Controls.Add(Me.SizeUpDown)
        Me.Frame1.Controls.Add(Me.FontComboBox)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(5, 56)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = ResourceStrings.StringTable.GetString(44254)
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(406, 89)
        Me.Frame1.TabIndex = 50
        Me.Frame1.TabStop = False
        '
        'UnderlineCheckBox
        '
        Me.UnderlineCheckBox.AutoSize = True
        Me.UnderlineCheckBox.Location = New System.Drawing.Point(321, 57)
        Me.UnderlineCheckBox.Name = ResourceStrings.StringTable.GetString(44270)
        Me.UnderlineCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.UnderlineCheckBox.TabIndex = 63
        Me.UnderlineCheckBox.Text = ResourceStrings.StringTable.GetString(17138)
        Me.UnderlineCheckBox.UseVisualStyleBackColor = True
        '
        'BoldCheckBox
        '
        Me.BoldCheckBox.AutoSize = True
        Me.BoldCheckBox.Location = New System.Drawing.Point(178, 57)
        Me.BoldCheckBox.Name = ResourceStrings.StringTable.GetString(44282)
        Me.BoldCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.BoldCheckBox.TabIndex = 62
        Me.BoldCheckBox.Text = ResourceStrings.StringTable.GetString(44292)
        Me.BoldCheckBox.UseVisualStyleBackColor = True
        '
        'SizeUpDown
        '
        Me.SizeUpDown.Location = New System.Drawing.Point(46, 55)
        Me.SizeUpDown.Maximum = New Decimal(New Integer() {408, 0, 0, 0})
        Me.SizeUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SizeUpDown.Name = ResourceStrings.StringTable.GetString(44304)
        Me.SizeUpDown.Size = New System.Drawing.Size(65, 21)
        Me.SizeUpDown.TabIndex = 61
        Me.SizeUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SizeUpDown.Value = New Decimal(New Integer() {11, 0, 0, 0})
        '
        'FontComboBox
        '
        Me.FontComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.FontComboBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.FontComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FontComboBox.Location = New System.Drawing.Point(81, 21)
        Me.FontComboBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FontComboBox.Name = ResourceStrings.StringTable.GetString(44314)
        Me.FontComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FontComboBox.Size = New System.Drawing.Size(312, 20)
        Me.FontComboBox.TabIndex = 58
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(9, 58)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = ResourceStrings.StringTable.GetString(2462)
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = ResourceStrings.StringTable.GetString(44322)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 24)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = ResourceStrings.StringTable.GetString(2496)
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = ResourceStrings.StringTable.GetString(44332)
        '
        'cAutoSize
        '
        Me.cAutoSize.AutoSize = True
        Me.cAutoSize.Location = New System.Drawing.Point(19, 150)
        Me.cAutoSize.Name = ResourceStrings.StringTable.GetString(44348)
        Me.cAutoSize.Size = New System.Drawing.Size(228, 16)
        Me.cAutoSize.TabIndex = 57
        Me.cAutoSize.Text = ResourceStrings.StringTable.GetString(44370)
        Me.cAutoSize.UseVisualStyleBackColor = True
        '
        'CommentFormatForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 220)
        Me.Controls.Add(Me.cAutoSize)
        Me.Controls.Add(Me.chk_PLnotClosing)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font(ResourceStrings.StringTable.GetString(2690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStrings.StringTable.GetString(44408)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStrings.StringTable.GetString(44428)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.SizeUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chk_PLnotClosing As System.Windows.Forms.CheckBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents ThirdRadio As System.Windows.Forms.RadioButton
    Public WithEvents SecondRadio As System.Windows.Forms.RadioButton
    Public WithEvents FirstRadio As System.Windows.Forms.RadioButton
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents FontComboBox As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SizeUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents cAutoSize As System.Windows.Forms.CheckBox
    Friend WithEvents UnderlineCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BoldCheckBox As System.Windows.Forms.CheckBox
End Class
