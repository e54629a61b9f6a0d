''' <summary>What the compound-interest window lacked in every file: the code that creates the
''' controls ToolboxForm12.vb and ToolboxForm12.Calculate.vb declare (a plain layout), and the wiring of
''' its two handlers. The files give no captions for the six factors, so each row is labelled with
''' the formula that CalculateClick's comments give for it.</summary>
Partial Public Class ToolboxForm12

    Private Sub InitializeComponent()
        GroupBox1 = New GroupBox() : LinkBox = New TextBox() : AmountBox = New TextBox()
        Command1 = New Button() : ResetButton = New Button() : Button1 = New Button()
        Text1 = New TextBox() : Text2 = New TextBox() : Text3 = New TextBox() : Text4 = New TextBox()
        Text5 = New TextBox() : Text6 = New TextBox() : Text7 = New TextBox() : Text8 = New TextBox()
        Text9 = New TextBox() : Text10 = New TextBox() : Text11 = New TextBox() : Text12 = New TextBox()
        Label1 = New Label() : Label2 = New Label() : Label3 = New Label() : Label4 = New Label()
        Label5 = New Label() : Label6 = New Label() : Label7 = New Label() : Label8 = New Label()
        Label9 = New Label() : Label10 = New Label() : Label11 = New Label() : Label12 = New Label()
        Label13 = New Label() : Label14 = New Label() : Label15 = New Label() : Label16 = New Label()
        Label17 = New Label() : Label18 = New Label() : Label19 = New Label() : Label20 = New Label()
        Label21 = New Label() : Label22 = New Label() : Label23 = New Label() : Label24 = New Label()
        Label25 = New Label() : Label26 = New Label() : Label27 = New Label() : Label28 = New Label()
        Label29 = New Label() : Label32 = New Label() : Label33 = New Label()
        SuspendLayout()

        ' The rate (in percent) and the number of years, the two values CalculateClick checks.
        GroupBox1.SetBounds(8, 4, 376, 52)
        Label1.SetBounds(10, 22, 60, 20) : Label1.Text = "Label1"
        LinkBox.SetBounds(72, 19, 100, 21)
        Label2.SetBounds(190, 22, 40, 20) : Label2.Text = "Label2"
        AmountBox.SetBounds(232, 19, 100, 21)
        GroupBox1.Controls.AddRange(New Control() {Label1, LinkBox, Label2, AmountBox})

        ' Six rows: the odd box names the factor, the even box gets its value.
        Dim formulas = {"(1+i)^n", "(1+i)^-n", "((1+i)^n-1)/i", "(1-(1+i)^-n)/i", "i/(1-(1+i)^-n)", "i/((1+i)^n-1)"}
        Dim names = {Text1, Text3, Text5, Text7, Text9, Text11}
        Dim values = {Text2, Text4, Text6, Text8, Text10, Text12}
        For i = 0 To 5
            names(i).SetBounds(8, 66 + i * 28, 180, 21) : names(i).ReadOnly = True : names(i).Text = formulas(i)
            values(i).SetBounds(196, 66 + i * 28, 188, 21) : values(i).ReadOnly = True
        Next
        Controls.AddRange(names) : Controls.AddRange(values)

        Command1.SetBounds(216, 240, 80, 25) : Command1.Text = "Command1"
        Button1.SetBounds(304, 240, 80, 25) : Button1.Text = "Button1"
        ' ResetButton has no handler in any file; it is created but not placed.
        Controls.AddRange(New Control() {GroupBox1, Command1, Button1})
        AcceptButton = Command1 : CancelButton = Button1

        AddHandler Command1.Click, AddressOf CalculateClick
        AddHandler Button1.Click, AddressOf CloseClick

        ClientSize = New Size(392, 274)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Name = "ToolboxForm12"
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
