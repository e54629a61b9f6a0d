''' <summary>The About window's controls: the files declare and use them but nothing created them.</summary>
Partial Public Class About

    ''' <summary>
    ''' Created in InitializeComponent; Dispose releases it only when disposing is True, before the
    ''' base form disposes itself.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents InfoLabel As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents ZCHE As Button
    Friend WithEvents OK_Button As Button

    ''' <summary>
    ''' InitializeComponent also attaches the Load, KeyDown, click and link handlers, so they are
    ''' all wired once the constructor returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        InfoLabel = New Label With {.Location = New Point(20, 20), .Size = New Size(380, 40)}
        Label4 = New Label With {.Location = New Point(20, 65), .AutoSize = True}
        Label15 = New Label With {.Location = New Point(20, 90), .AutoSize = True}
        Label16 = New Label With {.Location = New Point(20, 115), .AutoSize = True}
        Label6 = New Label With {.Location = New Point(20, 140), .AutoSize = True, .Visible = False}
        LinkLabel2 = New LinkLabel With {.Location = New Point(200, 140), .AutoSize = True, .Visible = False}
        LinkLabel5 = New LinkLabel With {.Location = New Point(20, 165), .AutoSize = True}
        LinkLabel10 = New LinkLabel With {.Location = New Point(20, 190), .AutoSize = True}
        LinkLabel11 = New LinkLabel With {.Location = New Point(200, 190), .AutoSize = True}
        RadioButton1 = New RadioButton With {.Location = New Point(20, 220), .AutoSize = True}
        RadioButton2 = New RadioButton With {.Location = New Point(200, 220), .AutoSize = True}
        ZCHE = New Button With {.Location = New Point(20, 255), .Size = New Size(120, 28)}
        OK_Button = New Button With {.Location = New Point(300, 255), .Size = New Size(100, 28), .Text = "OK_Button"}
        Label44 = New Label With {.Location = New Point(400, 4), .AutoSize = True, .Text = "Label44"}
        Controls.AddRange(New Control() {InfoLabel, Label4, Label15, Label16, Label6, LinkLabel2, LinkLabel5, LinkLabel10,
                                         LinkLabel11, RadioButton1, RadioButton2, ZCHE, OK_Button, Label44})
        ClientSize = New Size(420, 300)
        FormBorderStyle = FormBorderStyle.FixedDialog
        KeyPreview = True
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = ExcelTools.ExcelHelper.msgTitle
        AddHandler Load, AddressOf InitializeForm
        AddHandler KeyDown, AddressOf HandleShortcutKey
        AddHandler Label44.Click, AddressOf Label44_Click
        AddHandler OK_Button.Click, AddressOf OK_Button_Click_1
        AddHandler LinkLabel5.LinkClicked, AddressOf OpenWebsiteLink
        AddHandler LinkLabel10.LinkClicked, AddressOf OpenHomepageLink
        AddHandler LinkLabel11.LinkClicked, AddressOf OpenGitHubLink
        AddHandler RadioButton1.Click, AddressOf ApplyRadioSelection
        AddHandler RadioButton2.Click, AddressOf ApplyRadioSelection
    End Sub
End Class
