' The QR code and barcode window's layout (its Name is QRTXM), which no file held: a plain InitializeComponent
' creating the controls its files declare or use (the twelve used and declared nowhere are declared here, with
' the types their use shows), and its wiring.
Partial Public Class QrBarcodeForm

    ''' <summary>
    ''' The two tab pages hang off this control. Changing the selected page calls
    ''' SaveSelectedTabIndex, which is attached in New rather than by a Handles clause.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' PictureBox1 and txmPictureBox1 use CenterImage, so an image larger than 180 by 180 is shown
    ''' unscaled and cropped. PreviewPictureBox uses Zoom and scales its image to fit.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txmComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents txmComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents txmComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents txmRadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents txmPictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox

    Public Sub New()
        InitializeComponent()
        ' Handlers are attached only after InitializeComponent, because before it every control
        ' field is Nothing and AddHandler on it would throw a NullReferenceException.
        AddHandler TabControl1.SelectedIndexChanged, AddressOf SaveSelectedTabIndex
        AddHandler TextBox2.TextChanged, AddressOf SaveNumericSetting
        AddHandler ComboBox1.SelectedIndexChanged, AddressOf ShowComboBox2Message
        AddHandler ComboBox2.SelectedIndexChanged, AddressOf ShowComboBox2Status
        AddHandler ComboBox3.SelectedIndexChanged, AddressOf ShowComboMessage
        AddHandler CheckBox1.CheckedChanged, AddressOf ApplyPictureBoxMode
        AddHandler CheckBox2.CheckedChanged, AddressOf ValidateCheckBox
        AddHandler txmCheckBox1.CheckedChanged, AddressOf ApplyTxmPictureMode
        AddHandler txmComboBox1.SelectedIndexChanged, AddressOf ApplyTxmComboBox1
        AddHandler txmComboBox2.SelectedIndexChanged, AddressOf ShowSctMessage
        AddHandler txmComboBox3.SelectedIndexChanged, AddressOf ShowGUvMessage
        AddHandler Button10.Click, AddressOf SavePicture
        AddHandler Button11.Click, AddressOf ShowAboutDialog
        AddHandler Button13.Click, AddressOf RefreshLayout
        ' Button14 is also the form's CancelButton, so pressing Escape clicks it and runs
        ' CloseForm.
        AddHandler Button14.Click, AddressOf CloseForm
    End Sub

    Private Sub InitializeComponent()
        Dim qrPage As New TabPage With {.Name = "TabPage1", .Text = "QRTXM"}
        Dim txmPage As New TabPage With {.Name = "TabPage2", .Text = "txm"}
        TabControl1 = New TabControl With {.Name = "TabControl1", .Location = New Point(8, 8), .Size = New Size(424, 300)}
        GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Text = "GroupBox3", .Location = New Point(6, 6), .Size = New Size(200, 260)}
        Label7 = New Label With {.Name = "Label7", .Text = "Label7", .Location = New Point(8, 22), .AutoSize = True}
        ComboBox1 = New ComboBox With {.Name = "ComboBox1", .Location = New Point(80, 18), .Width = 110}
        Label10 = New Label With {.Name = "Label10", .Text = "Label10", .Location = New Point(8, 52), .AutoSize = True}
        ComboBox2 = New ComboBox With {.Name = "ComboBox2", .Location = New Point(80, 48), .Width = 110}
        Label15 = New Label With {.Name = "Label15", .Text = "Label15", .Location = New Point(8, 82), .AutoSize = True}
        ComboBox3 = New ComboBox With {.Name = "ComboBox3", .Location = New Point(80, 78), .Width = 110}
        RadioButton2 = New RadioButton With {.Name = "RadioButton2", .Text = "RadioButton2", .Location = New Point(8, 108), .AutoSize = True}
        Label22 = New Label With {.Name = "Label22", .Text = "Label22", .Location = New Point(8, 142), .AutoSize = True}
        TextBox2 = New TextBox With {.Name = "TextBox2", .Location = New Point(80, 138), .Width = 110}
        CheckBox1 = New CheckBox With {.Name = "CheckBox1", .Text = "CheckBox1", .Location = New Point(8, 170), .AutoSize = True}
        CheckBox2 = New CheckBox With {.Name = "CheckBox2", .Text = "CheckBox2", .Location = New Point(8, 198), .AutoSize = True}
        GroupBox3.Controls.AddRange(New Control() {Label7, ComboBox1, Label10, ComboBox2, Label15, ComboBox3, RadioButton2, Label22, TextBox2, CheckBox1, CheckBox2})
        GroupBox5 = New GroupBox With {.Name = "GroupBox5", .Text = "GroupBox5", .Location = New Point(212, 6), .Size = New Size(196, 260)}
        PictureBox1 = New PictureBox With {.Name = "PictureBox1", .Location = New Point(8, 20), .Size = New Size(180, 180), .SizeMode = PictureBoxSizeMode.CenterImage}
        GroupBox5.Controls.Add(PictureBox1)
        qrPage.Controls.AddRange(New Control() {GroupBox3, GroupBox5})
        GroupBox6 = New GroupBox With {.Name = "GroupBox6", .Text = "GroupBox6", .Location = New Point(6, 6), .Size = New Size(200, 260)}
        Label20 = New Label With {.Name = "Label20", .Text = "Label20", .Location = New Point(8, 22), .AutoSize = True}
        txmComboBox1 = New ComboBox With {.Name = "txmComboBox1", .Location = New Point(80, 18), .Width = 110}
        Label23 = New Label With {.Name = "Label23", .Text = "Label23", .Location = New Point(8, 52), .AutoSize = True}
        txmComboBox2 = New ComboBox With {.Name = "txmComboBox2", .Location = New Point(80, 48), .Width = 110}
        Label24 = New Label With {.Name = "Label24", .Text = "Label24", .Location = New Point(8, 82), .AutoSize = True}
        txmComboBox3 = New ComboBox With {.Name = "txmComboBox3", .Location = New Point(80, 78), .Width = 110}
        txmRadioButton2 = New RadioButton With {.Name = "txmRadioButton2", .Text = "txmRadioButton2", .Location = New Point(8, 108), .AutoSize = True}
        txmCheckBox1 = New CheckBox With {.Name = "txmCheckBox1", .Text = "txmCheckBox1", .Location = New Point(8, 138), .AutoSize = True}
        GroupBox6.Controls.AddRange(New Control() {Label20, txmComboBox1, Label23, txmComboBox2, Label24, txmComboBox3, txmRadioButton2, txmCheckBox1})
        txmPictureBox1 = New PictureBox With {.Name = "txmPictureBox1", .Location = New Point(220, 26), .Size = New Size(180, 180), .SizeMode = PictureBoxSizeMode.CenterImage}
        txmPage.Controls.AddRange(New Control() {GroupBox6, txmPictureBox1})
        TabControl1.TabPages.AddRange(New TabPage() {qrPage, txmPage})
        ShowPreviewCheckBox = New CheckBox With {.Name = "ShowPreviewCheckBox", .Text = "ShowPreviewCheckBox", .Location = New Point(440, 12), .AutoSize = True}
        Label14 = New Label With {.Name = "Label14", .Text = "Label14", .Location = New Point(440, 42), .AutoSize = True}
        SearchTextBox = New TextBox With {.Name = "SearchTextBox", .Location = New Point(440, 62), .Width = 180}
        PreviewPictureBox = New PictureBox With {.Name = "PreviewPictureBox", .Location = New Point(440, 92), .Size = New Size(180, 180), .SizeMode = PictureBoxSizeMode.Zoom}
        Button10 = New Button With {.Name = "Button10", .Text = "Button10", .Location = New Point(8, 318), .Size = New Size(96, 28)}
        Button11 = New Button With {.Name = "Button11", .Text = "Button11", .Location = New Point(112, 318), .Size = New Size(96, 28)}
        Button13 = New Button With {.Name = "Button13", .Text = "Button13", .Location = New Point(216, 318), .Size = New Size(96, 28)}
        Button14 = New Button With {.Name = "Button14", .Text = "Button14", .Location = New Point(320, 318), .Size = New Size(96, 28)}
        Controls.AddRange(New Control() {TabControl1, ShowPreviewCheckBox, Label14, SearchTextBox, PreviewPictureBox, Button10, Button11, Button13, Button14})
        ClientSize = New Size(632, 356)
        CancelButton = Button14
        Name = "QRTXM"
        StartPosition = FormStartPosition.CenterScreen
        Text = "QRTXM"
    End Sub

End Class
