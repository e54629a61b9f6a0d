''' <summary>ToolboxForm23's constructor and layout, which no file held: the controls its files
''' declare, in a plain layout (the export's controls on TabPage2, each frame's box and check in it).</summary>
Partial Public Class ToolboxForm23

    ''' <summary>
    ''' Owns the ToolTip, so disposing this container also disposes it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.Command2 = New Button()
        Me.Command1 = New Button()
        Me.Frame3 = New GroupBox()
        Me.FwTextBox = New TextBox()
        Me.FwCheckBox = New CheckBox()
        Me.Frame2 = New GroupBox()
        Me.XgTextBox = New TextBox()
        Me.XgCheckBox = New CheckBox()
        Me.Frame1 = New GroupBox()
        Me.CjTextBox = New TextBox()
        Me.CjCheckBox = New CheckBox()
        Me.Label3 = New Label()
        Me.Label2 = New Label()
        Me.Label1 = New Label()
        Me.GroupBox1 = New GroupBox()
        Me.RadioButton2 = New RadioButton()
        Me.RadioButton1 = New RadioButton()
        Me.Button1 = New Button()
        Me.TabControl1 = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.TabPage2 = New TabPage()
        Me.BT_edit = New Button()
        Me.BT_help = New Button()
        Me.BT_exit = New Button()
        Me.Label7 = New Label()
        Me.BT_group1 = New GroupBox()
        Me.SaveButton = New CheckBox()
        Me.HelpButton = New Button()
        Me.Label8 = New Label()
        Me.Label5 = New Label()
        Me.Label4 = New Label()
        Me.ProgressBar1 = New ProgressBar()
        Me.SuspendLayout()
        Me.Command2.Location = New System.Drawing.Point(8, 8)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(90, 25)
        Me.Command2.TabIndex = 39
        Me.TabPage1.Controls.Add(Me.Command2)
        Me.Command1.Location = New System.Drawing.Point(104, 8)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(90, 25)
        Me.Command1.TabIndex = 44
        Me.TabPage1.Controls.Add(Me.Command1)
        Me.FwTextBox.Location = New System.Drawing.Point(8, 18)
        Me.FwTextBox.Name = "FwTextBox"
        Me.FwTextBox.Size = New System.Drawing.Size(120, 21)
        Me.FwTextBox.TabIndex = 49
        Me.Frame3.Controls.Add(Me.FwTextBox)
        Me.FwCheckBox.Location = New System.Drawing.Point(134, 18)
        Me.FwCheckBox.Name = "FwCheckBox"
        Me.FwCheckBox.Size = New System.Drawing.Size(130, 20)
        Me.FwCheckBox.TabIndex = 54
        Me.Frame3.Controls.Add(Me.FwCheckBox)
        Me.Frame3.Location = New System.Drawing.Point(200, 8)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(274, 47)
        Me.Frame3.TabIndex = 59
        Me.TabPage1.Controls.Add(Me.Frame3)
        Me.XgTextBox.Location = New System.Drawing.Point(8, 18)
        Me.XgTextBox.Name = "XgTextBox"
        Me.XgTextBox.Size = New System.Drawing.Size(120, 21)
        Me.XgTextBox.TabIndex = 64
        Me.Frame2.Controls.Add(Me.XgTextBox)
        Me.XgCheckBox.Location = New System.Drawing.Point(134, 18)
        Me.XgCheckBox.Name = "XgCheckBox"
        Me.XgCheckBox.Size = New System.Drawing.Size(130, 20)
        Me.XgCheckBox.TabIndex = 69
        Me.Frame2.Controls.Add(Me.XgCheckBox)
        Me.Frame2.Location = New System.Drawing.Point(8, 61)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(274, 47)
        Me.Frame2.TabIndex = 74
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.CjTextBox.Location = New System.Drawing.Point(8, 18)
        Me.CjTextBox.Name = "CjTextBox"
        Me.CjTextBox.Size = New System.Drawing.Size(120, 21)
        Me.CjTextBox.TabIndex = 79
        Me.Frame1.Controls.Add(Me.CjTextBox)
        Me.CjCheckBox.Location = New System.Drawing.Point(134, 18)
        Me.CjCheckBox.Name = "CjCheckBox"
        Me.CjCheckBox.Size = New System.Drawing.Size(130, 20)
        Me.CjCheckBox.TabIndex = 84
        Me.Frame1.Controls.Add(Me.CjCheckBox)
        Me.Frame1.Location = New System.Drawing.Point(8, 114)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(274, 47)
        Me.Frame1.TabIndex = 89
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.Label3.Location = New System.Drawing.Point(288, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 94
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.Label2.Location = New System.Drawing.Point(394, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 99
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.Label1.Location = New System.Drawing.Point(8, 167)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 104
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.RadioButton2.Location = New System.Drawing.Point(8, 18)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(130, 20)
        Me.RadioButton2.TabIndex = 109
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.RadioButton1.Location = New System.Drawing.Point(144, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(130, 20)
        Me.RadioButton1.TabIndex = 114
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(114, 167)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(284, 46)
        Me.GroupBox1.TabIndex = 119
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.Button1.Location = New System.Drawing.Point(404, 167)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 25)
        Me.Button1.TabIndex = 124
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.BT_edit.Location = New System.Drawing.Point(8, 8)
        Me.BT_edit.Name = "BT_edit"
        Me.BT_edit.Size = New System.Drawing.Size(90, 25)
        Me.BT_edit.TabIndex = 131
        Me.TabPage2.Controls.Add(Me.BT_edit)
        Me.BT_help.Location = New System.Drawing.Point(104, 8)
        Me.BT_help.Name = "BT_help"
        Me.BT_help.Size = New System.Drawing.Size(90, 25)
        Me.BT_help.TabIndex = 136
        Me.TabPage2.Controls.Add(Me.BT_help)
        Me.BT_exit.Location = New System.Drawing.Point(200, 8)
        Me.BT_exit.Name = "BT_exit"
        Me.BT_exit.Size = New System.Drawing.Size(90, 25)
        Me.BT_exit.TabIndex = 141
        Me.TabPage2.Controls.Add(Me.BT_exit)
        Me.Label7.Location = New System.Drawing.Point(296, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 146
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.SaveButton.Location = New System.Drawing.Point(8, 18)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(130, 20)
        Me.SaveButton.TabIndex = 151
        Me.BT_group1.Controls.Add(Me.SaveButton)
        Me.BT_group1.Location = New System.Drawing.Point(8, 39)
        Me.BT_group1.Name = "BT_group1"
        Me.BT_group1.Size = New System.Drawing.Size(148, 46)
        Me.BT_group1.TabIndex = 156
        Me.TabPage2.Controls.Add(Me.BT_group1)
        Me.HelpButton.Location = New System.Drawing.Point(162, 39)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(90, 25)
        Me.HelpButton.TabIndex = 161
        Me.TabPage2.Controls.Add(Me.HelpButton)
        Me.Label8.Location = New System.Drawing.Point(258, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.TabIndex = 166
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.Label5.Location = New System.Drawing.Point(364, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 171
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.Label4.Location = New System.Drawing.Point(8, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 176
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.ProgressBar1.Location = New System.Drawing.Point(114, 91)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 20)
        Me.ProgressBar1.TabIndex = 181
        Me.TabPage2.Controls.Add(Me.ProgressBar1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(560, 251)
        Me.TabControl1.TabIndex = 190
        Me.Controls.Add(Me.TabControl1)
        Me.ClientSize = New System.Drawing.Size(578, 267)
        Me.Name = "ToolboxForm23"
        Me.ResumeLayout(False)
    End Sub
End Class
