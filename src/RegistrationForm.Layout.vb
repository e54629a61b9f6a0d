''' <summary>What the registration window lacked in every file: its constructor and the code that creates
''' the controls RegistrationForm.vb declares (a plain layout; their texts are in no file, so each shows
''' its name). Its registration routines stand in no file (RegistrationForm.Out.vb): nothing here registers.</summary>
Partial Class RegistrationForm

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        GroupBox1 = New GroupBox() : GroupBox2 = New GroupBox() : GroupBox3 = New GroupBox() : GroupBox5 = New GroupBox()
        GroupBox9 = New GroupBox() : GroupBox10 = New GroupBox() : Button1 = New Button() : Button3 = New Button()
        Button4 = New Button() : Button5 = New Button() : TextBox1 = New TextBox() : KeyTextBox = New TextBox()
        TextBox30 = New TextBox() : TextBox31 = New TextBox() : ComboBox1 = New ComboBox()
        LinkLabel1 = New LinkLabel() : LinkLabel2 = New LinkLabel()
        Label1 = New Label() : Label4 = New Label() : Label5 = New Label() : Label6 = New Label() : Label7 = New Label()
        Label8 = New Label() : Label9 = New Label() : Label10 = New Label() : Label11 = New Label() : Label12 = New Label()
        Label13 = New Label() : Label14 = New Label()
        SuspendLayout()
        For Each f In GetType(RegistrationForm).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim c = TryCast(f.GetValue(Me), Control)
            If c IsNot Nothing Then c.Name = f.Name.TrimStart("_"c)
        Next
        Dim top As Integer = 20
        top = Place(GroupBox1, top, Label1, TextBox1, Button1)
        top = Place(GroupBox3, top, Label4, KeyTextBox, Button3)
        top = Place(GroupBox5, top, Label5, ComboBox1, TextBox30, TextBox31, Button5)
        top = Place(GroupBox9, top, Button4, Label6, Label7, LinkLabel1, Label8, LinkLabel2, Label9)
        top = Place(GroupBox10, top, Label10, Label11, Label12, Label13, Label14)
        GroupBox2.SetBounds(4, 0, 472, top + 4) : GroupBox2.Text = GroupBox2.Name
        GroupBox2.Controls.AddRange(New Control() {GroupBox1, GroupBox3, GroupBox5, GroupBox9, GroupBox10})
        ClientSize = New Size(480, top + 8)
        Controls.Add(GroupBox2)
        StartPosition = FormStartPosition.CenterScreen
        ResumeLayout(False)
    End Sub

    ''' <summary>Lays the controls two to a row in their group box, each showing its name; returns the top of the next box.</summary>
    Private Function Place(box As GroupBox, top As Integer, ParamArray items As Control()) As Integer
        For i As Integer = 0 To items.Length - 1
            items(i).SetBounds(10 + (i Mod 2) * 220, 20 + (i \ 2) * 26, 210, 22)
            If Not TypeOf items(i) Is TextBox AndAlso Not TypeOf items(i) Is ComboBox Then items(i).Text = items(i).Name
        Next
        box.SetBounds(8, top, 456, 26 + ((items.Length + 1) \ 2) * 26)
        box.Text = box.Name
        box.Controls.AddRange(items)
        Return box.Bottom + 6
    End Function
End Class
