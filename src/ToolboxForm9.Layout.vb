''' <summary>ToolboxForm9's layout, which no file held: the controls its files declare, in a
''' plain layout (the folder/files options in GroupBox1, the three jobs' buttons in Panel1).</summary>
Partial Public Class ToolboxForm9

    Private Sub InitializeComponent()
        Me.Button1 = New Button()
        Me.Button2 = New Button()
        Me.Button3 = New Button()
        Me.ProgressBar1 = New ProgressBar()
        Me.GroupBox1 = New GroupBox()
        Me.RadioFold = New RadioButton()
        Me.Label17 = New Label()
        Me.Czml = New CheckBox()
        Me.Radiofiles = New RadioButton()
        Me.Button4 = New Button()
        Me.Button5 = New Button()
        Me.Label1 = New Label()
        Me.Panel1 = New Panel()
        Me.Label2 = New Label()
        Me.Label3 = New Label()
        Me.LinkLabel1 = New LinkLabel()
        Me.Label4 = New Label()
        Me.Label5 = New Label()
        Me.Label6 = New Label()
        Me.SuspendLayout()
        Me.Button2.Location = New System.Drawing.Point(8, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 25)
        Me.Button2.TabIndex = 24
        Me.Controls.Add(Me.Button2)
        Me.Button3.Location = New System.Drawing.Point(104, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 25)
        Me.Button3.TabIndex = 29
        Me.Controls.Add(Me.Button3)
        Me.ProgressBar1.Location = New System.Drawing.Point(200, 8)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 20)
        Me.ProgressBar1.TabIndex = 34
        Me.Controls.Add(Me.ProgressBar1)
        Me.RadioFold.Location = New System.Drawing.Point(8, 18)
        Me.RadioFold.Name = "RadioFold"
        Me.RadioFold.Size = New System.Drawing.Size(130, 20)
        Me.RadioFold.TabIndex = 39
        Me.GroupBox1.Controls.Add(Me.RadioFold)
        Me.Czml.Location = New System.Drawing.Point(144, 18)
        Me.Czml.Name = "Czml"
        Me.Czml.Size = New System.Drawing.Size(130, 20)
        Me.Czml.TabIndex = 44
        Me.GroupBox1.Controls.Add(Me.Czml)
        Me.Radiofiles.Location = New System.Drawing.Point(280, 18)
        Me.Radiofiles.Name = "Radiofiles"
        Me.Radiofiles.Size = New System.Drawing.Size(130, 20)
        Me.Radiofiles.TabIndex = 49
        Me.GroupBox1.Controls.Add(Me.Radiofiles)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 46)
        Me.GroupBox1.TabIndex = 54
        Me.Controls.Add(Me.GroupBox1)
        Me.Label17.Location = New System.Drawing.Point(434, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 20)
        Me.Label17.TabIndex = 59
        Me.Controls.Add(Me.Label17)
        Me.Label1.Location = New System.Drawing.Point(8, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 64
        Me.Controls.Add(Me.Label1)
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 25)
        Me.Button1.TabIndex = 69
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Button4.Location = New System.Drawing.Point(104, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 25)
        Me.Button4.TabIndex = 74
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Button5.Location = New System.Drawing.Point(200, 8)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 25)
        Me.Button5.TabIndex = 79
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Location = New System.Drawing.Point(114, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 41)
        Me.Panel1.TabIndex = 84
        Me.Controls.Add(Me.Panel1)
        Me.Label2.Location = New System.Drawing.Point(420, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 89
        Me.Controls.Add(Me.Label2)
        Me.Label3.Location = New System.Drawing.Point(8, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 94
        Me.Controls.Add(Me.Label3)
        Me.LinkLabel1.Location = New System.Drawing.Point(114, 138)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(100, 20)
        Me.LinkLabel1.TabIndex = 99
        Me.Controls.Add(Me.LinkLabel1)
        Me.Label4.Location = New System.Drawing.Point(220, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 104
        Me.Controls.Add(Me.Label4)
        Me.Label5.Location = New System.Drawing.Point(326, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 109
        Me.Controls.Add(Me.Label5)
        Me.Label6.Location = New System.Drawing.Point(432, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 114
        Me.Controls.Add(Me.Label6)
        Me.ClientSize = New System.Drawing.Size(544, 166)
        Me.Name = "ToolboxForm9"
        Me.ResumeLayout(False)
    End Sub
End Class
