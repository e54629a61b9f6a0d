Partial Public Class MailSetup

    ' The mail settings window had no layout code in any file: its controls were declared but never
    ' created. This plain layout creates them; a text the files don't give is the control's name.
    Public WithEvents SSL As System.Windows.Forms.CheckBox
    Public WithEvents SendAsHtml As System.Windows.Forms.CheckBox
    Public WithEvents RequireAuth As System.Windows.Forms.CheckBox

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The caller's caption for the window (ToolboxForm10 opens it when mail is not set up).</summary>
    Public Sub MailSetup(ByVal caption As String)
        Me.Text = caption
    End Sub

    ''' <summary>Shows the saved settings, read under the keys the OK button (Command1) saves them under, so
    ''' that opening the window and pressing OK keeps them.</summary>
    Private Sub MailSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each setting is read under a key looked up by number in the string table, so the same
        ' number must be used wherever that setting is written.
        Dim saved = Function(id As Integer) ExcelTools.ExcelHelper.ReadSetting(ResourceLoader.StringResources.GetString(id))
        server.Text = saved(385826) : UserName.Text = saved(385850) : FJRmail.Text = saved(385896)
        FJRname.Text = saved(385922) : SenderOrganization.Text = saved(11734) : PORT.Text = saved(384410)
        ' The stored password is decrypted only when present, so an empty setting leaves the box
        ' as created.
        If saved(385980) <> "" Then Password.Text = ExcelTools.ExcelHelper.DecryptText(saved(385980))
        SSL.Checked = saved(384536) <> ""
        ' Inverted compared with SSL above: an empty setting checks the box, so SendAsHtml and
        ' RequireAuth default to on when nothing is saved.
        SendAsHtml.Checked = saved(10788) = ""
        RequireAuth.Checked = saved(384882) = ""
        OptionCheckBox.Checked = saved(385948) <> ""
    End Sub

    Private Sub InitializeComponent()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.Frame1 = New GroupBox() : Me.GroupBox1 = New GroupBox() : Me.GroupBox2 = New GroupBox()
        Me.server = New ComboBox() : Me.PORT = New TextBox() : Me.UserName = New TextBox()
        Me.Password = New TextBox() : Me.FJRmail = New TextBox() : Me.FJRname = New TextBox()
        Me.SenderOrganization = New TextBox()
        Me.SSL = New CheckBox() : Me.RequireAuth = New CheckBox() : Me.SendAsHtml = New CheckBox()
        Me.OptionCheckBox = New CheckBox()
        Me.LinkLabel5 = New LinkLabel() : Me.LinkLabel6 = New LinkLabel()
        Me.Command1 = New Button() : Me.Command2 = New Button() : Me.Button1 = New Button()
        Me.Label1 = New Label() : Me.Label2 = New Label() : Me.Label3 = New Label() : Me.Label4 = New Label()
        Me.Label5 = New Label() : Me.Label6 = New Label() : Me.Label7 = New Label() : Me.Label8 = New Label()
        Me.Label9 = New Label() : Me.Label10 = New Label() : Me.Label11 = New Label() : Me.Label12 = New Label()
        Me.Label13 = New Label() : Me.Label14 = New Label() : Me.Label15 = New Label() : Me.Label16 = New Label()
        Me.SuspendLayout()

        server.Name = "server" : PORT.Name = "PORT" : UserName.Name = "UserName" : Password.Name = "Password"
        FJRmail.Name = "FJRmail" : FJRname.Name = "FJRname" : SenderOrganization.Name = "SenderOrganization"
        Dim row As Integer = 20
        For Each pair In New Object()() {
                New Object() {Frame1, Label1, server}, New Object() {Frame1, Label2, PORT},
                New Object() {Frame1, Label3, UserName}, New Object() {Frame1, Label4, Password},
                New Object() {GroupBox1, Label5, FJRmail}, New Object() {GroupBox1, Label6, FJRname},
                New Object() {GroupBox1, Label7, SenderOrganization}}
            Dim box As GroupBox = pair(0), caption As Label = pair(1), field As Control = pair(2)
            If field Is FJRmail Then row = 20
            caption.Text = field.Name
            caption.AutoSize = True
            caption.Location = New Point(10, row + 3)
            field.Location = New Point(140, row)
            field.Size = New Size(250, 21)
            box.Controls.Add(caption)
            box.Controls.Add(field)
            row += 28
        Next
        Password.PasswordChar = "*"c
        SSL.Text = "SSL" : SSL.Location = New Point(140, 132) : SSL.AutoSize = True
        RequireAuth.Text = "RequireAuth" : RequireAuth.Location = New Point(220, 132) : RequireAuth.AutoSize = True
        Frame1.Controls.Add(SSL) : Frame1.Controls.Add(RequireAuth)
        Frame1.Text = "Frame1" : Frame1.Location = New Point(10, 8) : Frame1.Size = New Size(410, 160)
        GroupBox1.Text = "GroupBox1" : GroupBox1.Location = New Point(10, 172) : GroupBox1.Size = New Size(410, 110)
        SendAsHtml.Text = "SendAsHtml" : SendAsHtml.Location = New Point(10, 20) : SendAsHtml.AutoSize = True
        OptionCheckBox.Text = "OptionCheckBox" : OptionCheckBox.Location = New Point(140, 20) : OptionCheckBox.AutoSize = True
        LinkLabel5.Text = "LinkLabel5" : LinkLabel5.Location = New Point(10, 48) : LinkLabel5.AutoSize = True
        LinkLabel6.Text = "LinkLabel6" : LinkLabel6.Location = New Point(140, 48) : LinkLabel6.AutoSize = True
        For Each c As Control In {SendAsHtml, OptionCheckBox, LinkLabel5, LinkLabel6}
            GroupBox2.Controls.Add(c)
        Next
        GroupBox2.Text = "GroupBox2" : GroupBox2.Location = New Point(10, 286) : GroupBox2.Size = New Size(410, 76)
        Command1.Name = "Command1" : Command1.Text = "Command1" : Command1.Location = New Point(180, 372)
        Command2.Name = "Command2" : Command2.Text = "Command2" : Command2.Location = New Point(262, 372)
        Command2.DialogResult = DialogResult.Cancel
        Button1.Name = "Button1" : Button1.Text = "Button1" : Button1.Location = New Point(344, 372)
        Dim top As Integer = 8
        For Each c In {Label8, Label9, Label10, Label11, Label12, Label13, Label14, Label15, Label16}
            c.AutoSize = True
            c.Location = New Point(430, top)
            top += 20
            Me.Controls.Add(c)
        Next
        For Each c As Control In {Frame1, GroupBox1, GroupBox2, Command1, Command2, Button1}
            Me.Controls.Add(c)
        Next
        Me.AcceptButton = Command1
        Me.CancelButton = Command2
        Me.ClientSize = New Size(440, 408)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MailSetup"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
