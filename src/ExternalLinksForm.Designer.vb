<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ExternalLinksForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OptionFour = New System.Windows.Forms.RadioButton()
        Me.OptionThree = New System.Windows.Forms.RadioButton()
        Me.OptionTwo = New System.Windows.Forms.RadioButton()
        Me.OptionOne = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SourceThree = New System.Windows.Forms.RadioButton()
        Me.SourceTwo = New System.Windows.Forms.RadioButton()
        Me.SourceOne = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.chk_PLnotClosing = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.IgnoreCheck = New System.Windows.Forms.CheckBox()
        Me.Frame2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.OptionFour)
        Me.Frame2.Controls.Add(Me.OptionThree)
        Me.Frame2.Controls.Add(Me.OptionTwo)
        Me.Frame2.Controls.Add(Me.OptionOne)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(11, 17)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(499, 41)
        Me.Frame2.TabIndex = 47
        Me.Frame2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Label3"
        '
        'OptionFour
        '
        Me.OptionFour.AutoSize = True
        Me.OptionFour.BackColor = System.Drawing.SystemColors.Control
        Me.OptionFour.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionFour.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionFour.Location = New System.Drawing.Point(343, 18)
        Me.OptionFour.Name = "OptionFour"
        Me.OptionFour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionFour.Size = New System.Drawing.Size(131, 16)
        Me.OptionFour.TabIndex = 88
        Me.OptionFour.Text = "OptionFour"
        Me.OptionFour.UseVisualStyleBackColor = False
        '
        'OptionThree
        '
        Me.OptionThree.AutoSize = True
        Me.OptionThree.BackColor = System.Drawing.SystemColors.Control
        Me.OptionThree.Checked = True
        Me.OptionThree.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionThree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionThree.Location = New System.Drawing.Point(256, 18)
        Me.OptionThree.Name = "OptionThree"
        Me.OptionThree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionThree.Size = New System.Drawing.Size(71, 16)
        Me.OptionThree.TabIndex = 87
        Me.OptionThree.TabStop = True
        Me.OptionThree.Text = "OptionThree"
        Me.OptionThree.UseVisualStyleBackColor = False
        '
        'OptionTwo
        '
        Me.OptionTwo.AutoSize = True
        Me.OptionTwo.BackColor = System.Drawing.SystemColors.Control
        Me.OptionTwo.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionTwo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionTwo.Location = New System.Drawing.Point(165, 18)
        Me.OptionTwo.Name = "OptionTwo"
        Me.OptionTwo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionTwo.Size = New System.Drawing.Size(83, 16)
        Me.OptionTwo.TabIndex = 86
        Me.OptionTwo.Text = "OptionTwo"
        Me.OptionTwo.UseVisualStyleBackColor = False
        '
        'OptionOne
        '
        Me.OptionOne.AutoSize = True
        Me.OptionOne.BackColor = System.Drawing.SystemColors.Control
        Me.OptionOne.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptionOne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionOne.Location = New System.Drawing.Point(80, 18)
        Me.OptionOne.Name = "OptionOne"
        Me.OptionOne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionOne.Size = New System.Drawing.Size(71, 16)
        Me.OptionOne.TabIndex = 85
        Me.OptionOne.Text = "OptionOne"
        Me.OptionOne.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.SourceThree)
        Me.GroupBox2.Controls.Add(Me.SourceTwo)
        Me.GroupBox2.Controls.Add(Me.SourceOne)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(10, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(500, 42)
        Me.GroupBox2.TabIndex = 49
        Me.GroupBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "Label5"
        '
        'SourceThree
        '
        Me.SourceThree.AutoSize = True
        Me.SourceThree.BackColor = System.Drawing.SystemColors.Control
        Me.SourceThree.Cursor = System.Windows.Forms.Cursors.Default
        Me.SourceThree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SourceThree.Location = New System.Drawing.Point(382, 17)
        Me.SourceThree.Name = "SourceThree"
        Me.SourceThree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SourceThree.Size = New System.Drawing.Size(107, 16)
        Me.SourceThree.TabIndex = 88
        Me.SourceThree.Text = "SourceThree"
        Me.SourceThree.UseVisualStyleBackColor = False
        '
        'SourceTwo
        '
        Me.SourceTwo.AutoSize = True
        Me.SourceTwo.BackColor = System.Drawing.SystemColors.Control
        Me.SourceTwo.Checked = True
        Me.SourceTwo.Cursor = System.Windows.Forms.Cursors.Default
        Me.SourceTwo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SourceTwo.Location = New System.Drawing.Point(287, 17)
        Me.SourceTwo.Name = "SourceTwo"
        Me.SourceTwo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SourceTwo.Size = New System.Drawing.Size(71, 16)
        Me.SourceTwo.TabIndex = 87
        Me.SourceTwo.TabStop = True
        Me.SourceTwo.Text = "SourceTwo"
        Me.SourceTwo.UseVisualStyleBackColor = False
        '
        'SourceOne
        '
        Me.SourceOne.AutoSize = True
        Me.SourceOne.BackColor = System.Drawing.SystemColors.Control
        Me.SourceOne.Cursor = System.Windows.Forms.Cursors.Default
        Me.SourceOne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SourceOne.Location = New System.Drawing.Point(103, 17)
        Me.SourceOne.Name = "SourceOne"
        Me.SourceOne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SourceOne.Size = New System.Drawing.Size(167, 16)
        Me.SourceOne.TabIndex = 86
        Me.SourceOne.Text = "SourceOne"
        Me.SourceOne.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Location = New System.Drawing.Point(371, 127)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 28)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(425, 244)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(91, 28)
        Me.Button2.TabIndex = 51
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(328, 244)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(91, 28)
        Me.Button3.TabIndex = 52
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'chk_PLnotClosing
        '
        Me.chk_PLnotClosing.AutoSize = True
        Me.chk_PLnotClosing.Location = New System.Drawing.Point(489, 139)
        Me.chk_PLnotClosing.Name = "chk_PLnotClosing"
        Me.chk_PLnotClosing.Size = New System.Drawing.Size(240, 16)
        Me.chk_PLnotClosing.TabIndex = 53
        Me.chk_PLnotClosing.Text = "chk_PLnotClosing"
        Me.chk_PLnotClosing.UseVisualStyleBackColor = True
        Me.chk_PLnotClosing.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(517, 62)
        Me.GroupBox3.TabIndex = 54
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(357, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Label2"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(376, 23)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(93, 29)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(329, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.IgnoreCheck)
        Me.GroupBox4.Controls.Add(Me.chk_PLnotClosing)
        Me.GroupBox4.Controls.Add(Me.Frame2)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 75)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(516, 163)
        Me.GroupBox4.TabIndex = 55
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(265, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(239, 12)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Label4"
        '
        'IgnoreCheck
        '
        Me.IgnoreCheck.AutoSize = True
        Me.IgnoreCheck.Location = New System.Drawing.Point(13, 105)
        Me.IgnoreCheck.Name = "IgnoreCheck"
        Me.IgnoreCheck.Size = New System.Drawing.Size(240, 16)
        Me.IgnoreCheck.TabIndex = 50
        Me.IgnoreCheck.Text = "IgnoreCheck"
        Me.IgnoreCheck.UseVisualStyleBackColor = True
        '
        'ExternalLinksForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(524, 277)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExternalLinksForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ExternalLinksForm"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents OptionThree As System.Windows.Forms.RadioButton
    Public WithEvents OptionTwo As System.Windows.Forms.RadioButton
    Public WithEvents OptionOne As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents SourceOne As System.Windows.Forms.RadioButton
    Public WithEvents SourceThree As System.Windows.Forms.RadioButton
    Public WithEvents SourceTwo As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents OptionFour As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents chk_PLnotClosing As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents IgnoreCheck As System.Windows.Forms.CheckBox
End Class
