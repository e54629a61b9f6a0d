<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DDBT_1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.B1 = New System.Windows.Forms.TextBox
        Me.Bs1 = New System.Windows.Forms.VScrollBar
        Me.B2 = New System.Windows.Forms.TextBox
        Me.Bs2 = New System.Windows.Forms.VScrollBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.T2 = New System.Windows.Forms.TextBox
        Me.Ts1 = New System.Windows.Forms.VScrollBar
        Me.T1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.Command3 = New System.Windows.Forms.Button
        Me.sWT = New System.Windows.Forms.TextBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Ts2 = New System.Windows.Forms.VScrollBar
        Me.Label6 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(242, 123)
        Me.Command2.Margin = New System.Windows.Forms.Padding(2)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(78, 29)
        Me.Command2.TabIndex = 22
        Me.Command2.Text = "取消"
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(26, 123)
        Me.Command1.Margin = New System.Windows.Forms.Padding(2)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(102, 29)
        Me.Command1.TabIndex = 21
        Me.Command1.Text = "更正表頭欄寬"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(11, 60)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(102, 18)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "指定之同步欄位"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(79, 17)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(14, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "="
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(14, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "="
        '
        'B1
        '
        Me.B1.AcceptsReturn = True
        Me.B1.BackColor = System.Drawing.SystemColors.Window
        Me.B1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.B1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.B1.Location = New System.Drawing.Point(25, 14)
        Me.B1.Margin = New System.Windows.Forms.Padding(2)
        Me.B1.MaxLength = 0
        Me.B1.Name = "B1"
        Me.B1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B1.Size = New System.Drawing.Size(44, 21)
        Me.B1.TabIndex = 13
        Me.B1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Bs1
        '
        Me.Bs1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Bs1.LargeChange = 1
        Me.Bs1.Location = New System.Drawing.Point(76, 14)
        Me.Bs1.Maximum = 32767
        Me.Bs1.Minimum = 2
        Me.Bs1.Name = "Bs1"
        Me.Bs1.Size = New System.Drawing.Size(13, 20)
        Me.Bs1.TabIndex = 12
        Me.Bs1.TabStop = True
        Me.Bs1.Value = 2
        '
        'B2
        '
        Me.B2.AcceptsReturn = True
        Me.B2.BackColor = System.Drawing.SystemColors.Window
        Me.B2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.B2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.B2.Location = New System.Drawing.Point(113, 14)
        Me.B2.Margin = New System.Windows.Forms.Padding(2)
        Me.B2.MaxLength = 0
        Me.B2.Name = "B2"
        Me.B2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.B2.Size = New System.Drawing.Size(44, 21)
        Me.B2.TabIndex = 11
        Me.B2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Bs2
        '
        Me.Bs2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Bs2.LargeChange = 1
        Me.Bs2.Location = New System.Drawing.Point(156, 12)
        Me.Bs2.Maximum = 32767
        Me.Bs2.Minimum = 2
        Me.Bs2.Name = "Bs2"
        Me.Bs2.Size = New System.Drawing.Size(13, 20)
        Me.Bs2.TabIndex = 10
        Me.Bs2.TabStop = True
        Me.Bs2.Value = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(4, 17)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(14, 15)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "="
        '
        'T2
        '
        Me.T2.AcceptsReturn = True
        Me.T2.BackColor = System.Drawing.SystemColors.Window
        Me.T2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T2.Location = New System.Drawing.Point(98, 14)
        Me.T2.Margin = New System.Windows.Forms.Padding(2)
        Me.T2.MaxLength = 0
        Me.T2.Name = "T2"
        Me.T2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T2.Size = New System.Drawing.Size(47, 21)
        Me.T2.TabIndex = 6
        Me.T2.Text = ""
        Me.T2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Ts1
        '
        Me.Ts1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ts1.LargeChange = 1
        Me.Ts1.Location = New System.Drawing.Point(65, 14)
        Me.Ts1.Maximum = 32767
        Me.Ts1.Minimum = 1
        Me.Ts1.Name = "Ts1"
        Me.Ts1.Size = New System.Drawing.Size(13, 20)
        Me.Ts1.TabIndex = 5
        Me.Ts1.TabStop = True
        Me.Ts1.Value = 2
        '
        'T1
        '
        Me.T1.AcceptsReturn = True
        Me.T1.BackColor = System.Drawing.SystemColors.Window
        Me.T1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.T1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.T1.Location = New System.Drawing.Point(20, 14)
        Me.T1.Margin = New System.Windows.Forms.Padding(2)
        Me.T1.MaxLength = 0
        Me.T1.Name = "T1"
        Me.T1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.T1.Size = New System.Drawing.Size(47, 21)
        Me.T1.TabIndex = 4
        Me.T1.Text = ""
        Me.T1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(86, 17)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(14, 18)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "="
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 90)
        Me.Check1.Margin = New System.Windows.Forms.Padding(2)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(235, 17)
        Me.Check1.TabIndex = 29
        Me.Check1.Text = "以指定內容為"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(208, 50)
        Me.Command3.Margin = New System.Windows.Forms.Padding(2)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(103, 30)
        Me.Command3.TabIndex = 28
        Me.Command3.Text = "以同列資料更正"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'sWT
        '
        Me.sWT.AcceptsReturn = True
        Me.sWT.BackColor = System.Drawing.SystemColors.Window
        Me.sWT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.sWT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.sWT.Location = New System.Drawing.Point(104, 55)
        Me.sWT.Margin = New System.Windows.Forms.Padding(2)
        Me.sWT.MaxLength = 0
        Me.sWT.Name = "sWT"
        Me.sWT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sWT.Size = New System.Drawing.Size(51, 21)
        Me.sWT.TabIndex = 26
        Me.sWT.Text = ""
        Me.sWT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.B1)
        Me.Frame2.Controls.Add(Me.Bs1)
        Me.Frame2.Controls.Add(Me.B2)
        Me.Frame2.Controls.Add(Me.Bs2)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(175, 3)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(181, 39)
        Me.Frame2.TabIndex = 24
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "第二步驟"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Ts2)
        Me.Frame1.Controls.Add(Me.T2)
        Me.Frame1.Controls.Add(Me.Ts1)
        Me.Frame1.Controls.Add(Me.T1)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(2, 3)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(168, 39)
        Me.Frame1.TabIndex = 23
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "第一步驟"
        '
        'Ts2
        '
        Me.Ts2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ts2.LargeChange = 1
        Me.Ts2.Location = New System.Drawing.Point(143, 12)
        Me.Ts2.Maximum = 32767
        Me.Ts2.Minimum = 1
        Me.Ts2.Name = "Ts2"
        Me.Ts2.Size = New System.Drawing.Size(13, 20)
        Me.Ts2.TabIndex = 7
        Me.Ts2.TabStop = True
        Me.Ts2.Value = 1
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(156, 59)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(14, 18)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "指定之同步欄位"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(143, 123)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(78, 29)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "離開"
        Me.ToolTip1.SetToolTip(Me.Button1, "")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'DDBT_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Command2
        Me.ClientSize = New System.Drawing.Size(362, 156)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.sWT)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DDBT_1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "指定內容更正"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents B1 As System.Windows.Forms.TextBox
    Public WithEvents Bs1 As System.Windows.Forms.VScrollBar
    Public WithEvents B2 As System.Windows.Forms.TextBox
    Public WithEvents Bs2 As System.Windows.Forms.VScrollBar
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents T2 As System.Windows.Forms.TextBox
    Public WithEvents Ts1 As System.Windows.Forms.VScrollBar
    Public WithEvents T1 As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents sWT As System.Windows.Forms.TextBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Ts2 As System.Windows.Forms.VScrollBar
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Button1 As System.Windows.Forms.Button
End Class
