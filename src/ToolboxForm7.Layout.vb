''' <summary>What the translation window lacked in every file: InitializeLayout, the code that
''' creates the controls ToolboxForm7.vb declares (a plain layout), and the wiring of its handlers.
''' The files give no captions, so each control shows its name.</summary>
Partial Public Class ToolboxForm7

    ''' <summary>
    ''' Every control is created before any bounds are set. A second call would build a new set of
    ''' controls and add the form's own Load and FormClosing handlers again.
    ''' </summary>
    Private Sub InitializeLayout()
        _components = New System.ComponentModel.Container()
        GroupBox1 = New GroupBox() : RadioGoogle = New RadioButton() : RadioYouDao = New RadioButton()
        GroupBox3 = New GroupBox() : Label1 = New Label() : ComboBox1 = New ComboBox()
        Label2 = New Label() : ComboBox2 = New ComboBox() : Label3 = New Label()
        GroupBox2 = New GroupBox() : PrimaryRadioButton = New RadioButton() : RadioOutputRight = New RadioButton()
        ProgressBar1 = New ProgressBar() : Label4 = New Label() : Label5 = New Label() : Label6 = New Label()
        Button1 = New Button() : Button2 = New Button() : Button3 = New Button()
        LinkLabel1 = New LinkLabel() : LinkLabel2 = New LinkLabel() : LinkLabel3 = New LinkLabel()
        LinkLabel4 = New LinkLabel() : LinkLabel5 = New LinkLabel() : LinkLabel6 = New LinkLabel()
        ' This pairs with ResumeLayout(False) and PerformLayout at the end, so layout runs once
        ' after every bound and child is set, rather than after each change.
        SuspendLayout()

        ' The translation engine.
        GroupBox1.SetBounds(8, 4, 400, 48) : GroupBox1.Text = "GroupBox1"
        ' These bounds are relative to GroupBox1. Radios in the same container exclude each other,
        ' so this pair is independent of the pair in GroupBox2.
        RadioGoogle.SetBounds(12, 18, 100, 22) : RadioGoogle.Text = "RadioGoogle"
        RadioYouDao.SetBounds(130, 18, 100, 22) : RadioYouDao.Text = "RadioYouDao"
        LinkLabel4.SetBounds(240, 22, 70, 18) : LinkLabel4.Text = "LinkLabel4"
        LinkLabel5.SetBounds(316, 22, 70, 18) : LinkLabel5.Text = "LinkLabel5"
        GroupBox1.Controls.AddRange(New Control() {RadioGoogle, RadioYouDao, LinkLabel4, LinkLabel5})

        ' The source and target languages; the link between them swaps the two.
        GroupBox3.SetBounds(8, 56, 400, 80) : GroupBox3.Text = "GroupBox3"
        Label1.SetBounds(12, 22, 60, 20) : Label1.Text = "Label1"
        ComboBox1.SetBounds(76, 19, 120, 21)
        LinkLabel1.SetBounds(204, 22, 30, 18) : LinkLabel1.Text = "LinkLabel1"
        Label2.SetBounds(240, 22, 60, 20) : Label2.Text = "Label2"
        ComboBox2.SetBounds(304, 19, 88, 21)
        ' Label3, like Label4 to Label6, is given no Text, so it starts blank.
        Label3.SetBounds(12, 52, 380, 20)
        GroupBox3.Controls.AddRange(New Control() {Label1, ComboBox1, LinkLabel1, Label2, ComboBox2, Label3})

        ' Where the translation goes: over the text, or into the cell to its right.
        GroupBox2.SetBounds(8, 140, 400, 48) : GroupBox2.Text = "GroupBox2"
        PrimaryRadioButton.SetBounds(12, 18, 150, 22) : PrimaryRadioButton.Text = "PrimaryRadioButton"
        RadioOutputRight.SetBounds(180, 18, 180, 22) : RadioOutputRight.Text = "RadioOutputRight"
        GroupBox2.Controls.AddRange(New Control() {PrimaryRadioButton, RadioOutputRight})

        ' The bar stays hidden until SetControlsEnabled(True) shows it.
        ProgressBar1.SetBounds(8, 196, 400, 16) : ProgressBar1.Visible = False
        Label4.SetBounds(8, 218, 400, 18) : Label5.SetBounds(8, 236, 400, 18) : Label6.SetBounds(8, 254, 400, 18)
        LinkLabel2.SetBounds(8, 282, 60, 18) : LinkLabel2.Text = "LinkLabel2"
        LinkLabel3.SetBounds(72, 282, 60, 18) : LinkLabel3.Text = "LinkLabel3"
        LinkLabel6.SetBounds(136, 282, 60, 18) : LinkLabel6.Text = "LinkLabel6"
        Button1.SetBounds(236, 278, 80, 25) : Button1.Text = "Button1"
        Button2.SetBounds(328, 278, 80, 25) : Button2.Text = "Button2"
        ' Button3 has no handler in any file; it is created but not placed.
        Controls.AddRange(New Control() {GroupBox1, GroupBox3, GroupBox2, ProgressBar1, Label4, Label5, Label6,
                                         LinkLabel2, LinkLabel3, LinkLabel6, Button1, Button2})
        ' With this setting, Esc clicks Button2, which runs OnCloseClicked and closes the form.
        CancelButton = Button2

        ' Load handlers run in the order they are added: OnFormLoad, then OnFormLoad2, so
        ' SetupForm is called twice per load. Because every handler is wired before Load, the
        ' radio and combo changes OnFormLoad2 makes already raise their handlers. The combo
        ' handlers skip only while _pendingFlag converts to True, and OnFormLoad2 clears it only
        ' after filling both boxes.
        AddHandler Load, AddressOf OnFormLoad
        AddHandler Load, AddressOf OnFormLoad2
        AddHandler FormClosing, AddressOf HandleFormClosing
        ' Moving the check between the two radios raises CheckedChanged twice, once for the radio
        ' losing the check and once for the one gaining it.
        AddHandler RadioGoogle.CheckedChanged, AddressOf OnTranslateClick
        AddHandler RadioYouDao.CheckedChanged, AddressOf OnTranslateClick
        AddHandler PrimaryRadioButton.CheckedChanged, AddressOf OnConfirmClick
        AddHandler RadioOutputRight.CheckedChanged, AddressOf OnConfirmClick
        ' With RadioYouDao checked, OnTranslateClicked may set ComboBox2.Text. That can raise
        ' OnTargetLanguageChanged, which then finds ComboBox2 already holding the resource 2288
        ' value and stops there.
        AddHandler ComboBox1.SelectedIndexChanged, AddressOf OnTranslateClicked
        AddHandler ComboBox2.SelectedIndexChanged, AddressOf OnTargetLanguageChanged
        AddHandler LinkLabel1.LinkClicked, AddressOf OnSourceLinkClicked
        AddHandler LinkLabel2.LinkClicked, AddressOf OnAboutLinkClicked2
        AddHandler LinkLabel3.LinkClicked, AddressOf OnHelpLinkClicked
        AddHandler LinkLabel4.LinkClicked, AddressOf OnYouDaoLinkClicked
        AddHandler LinkLabel5.LinkClicked, AddressOf OnServiceLinkClicked
        AddHandler LinkLabel6.LinkClicked, AddressOf OnAboutLinkClicked
        AddHandler Button1.Click, AddressOf TranslateSelection
        AddHandler Button2.Click, AddressOf OnCloseClicked

        ' The sizes leave margins inside 416 by 312: the groups span 8 to 408, and the buttons end
        ' at 278 + 25 = 303.
        ClientSize = New Size(416, 312)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Name = "ToolboxForm7"
        ' Passing False defers the layout pass, and PerformLayout then runs exactly one.
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
