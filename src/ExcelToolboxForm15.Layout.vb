''' <summary>The 工作表排序 window's controls: the files declare and use them but nothing created them.</summary>
Partial Public Class ExcelToolboxForm15

    ''' <summary>
    ''' Holds ToolTip1, which InitializeComponent creates inside this container, so disposing the
    ''' container also releases the tooltip.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call releases the container; the finalizer path skips managed
        ' objects.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        ToolTip1 = New ToolTip(components)
        Frame1 = New GroupBox With {.Location = New Point(10, 8), .Size = New Size(300, 150)}
        Option1 = New RadioButton With {.Location = New Point(10, 20), .AutoSize = True, .Text = "Option1", .Checked = True}
        Text1 = New TextBox With {.Location = New Point(120, 18), .Size = New Size(170, 21), .Text = "A1"}
        Option2 = New RadioButton With {.Location = New Point(10, 50), .AutoSize = True, .Text = "Option2"}
        Option3 = New RadioButton With {.Location = New Point(10, 80), .AutoSize = True, .Text = "Option3"}
        ExcelComboBox = New ComboBox With {.Location = New Point(120, 78), .Size = New Size(170, 21)}
        option4 = New RadioButton With {.Location = New Point(10, 110), .AutoSize = True, .Text = "option4"}
        SourceTextBox = New TextBox With {.Location = New Point(120, 108), .Size = New Size(170, 21)}
        Frame1.Controls.AddRange(New Control() {Option1, Text1, Option2, Option3, ExcelComboBox, option4, SourceTextBox})
        Frame2 = New GroupBox With {.Location = New Point(320, 8), .Size = New Size(220, 250)}
        List1 = New ListBox With {.Location = New Point(10, 20), .Size = New Size(200, 184)}
        ButtonMoveWest = New Button With {.Location = New Point(10, 212), .Size = New Size(95, 28), .Text = "ButtonMoveWest"}
        ButtonSouthWest = New Button With {.Location = New Point(115, 212), .Size = New Size(95, 28), .Text = "ButtonSouthWest"}
        Frame2.Controls.AddRange(New Control() {List1, ButtonMoveWest, ButtonSouthWest})
        GroupBox1 = New GroupBox With {.Location = New Point(10, 162), .Size = New Size(300, 96)}
        Label1 = New Label With {.Location = New Point(10, 20), .AutoSize = True}
        Text2 = New TextBox With {.Location = New Point(120, 18), .Size = New Size(170, 21)}
        Label2 = New Label With {.Location = New Point(10, 46), .AutoSize = True}
        Label3 = New Label With {.Location = New Point(120, 46), .AutoSize = True}
        CheckBox1 = New CheckBox With {.Location = New Point(10, 68), .AutoSize = True}
        GroupBox1.Controls.AddRange(New Control() {Label1, Text2, Label2, Label3, CheckBox1})
        Command1 = New Button With {.Location = New Point(10, 268), .Size = New Size(80, 28), .Text = "Command1"}
        Command4 = New Button With {.Location = New Point(96, 268), .Size = New Size(80, 28), .Text = "Command4"}
        Button1 = New Button With {.Location = New Point(182, 268), .Size = New Size(40, 28), .Text = "Button1"}
        Command5 = New Button With {.Location = New Point(460, 268), .Size = New Size(80, 28), .Text = "Command5"}
        Button2 = New Button With {.Visible = False}
        Button3 = New Button With {.Visible = False}
        ButtonCoordinateX = New Button With {.Visible = False}
        ButtonCoordinateY = New Button With {.Visible = False}
        Controls.AddRange(New Control() {Frame1, Frame2, GroupBox1, Command1, Command4, Button1, Command5, Button2, Button3,
                                         ButtonCoordinateX, ButtonCoordinateY})
        ClientSize = New Size(550, 306)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = ExcelTools.ExcelHelper.msgTitle
        CancelButton = Command5
        AddHandler Load, AddressOf HandleLoad
        AddHandler Load, AddressOf OnFormLoaded
        AddHandler Load, Sub(s, e) RefreshAfterSort()
        AddHandler DragDrop, AddressOf HandleDragDrop
        AddHandler Command1.Click, AddressOf HandleEnableSheetClick
        AddHandler Command4.Click, AddressOf HandleDisableSheetClick
        AddHandler Command5.Click, AddressOf HandleCloseClick
        AddHandler Button1.Click, AddressOf OnAboutClicked
        AddHandler Button2.Click, AddressOf HandleCancelClick
        AddHandler Button3.Click, AddressOf HandleCloseClick2
        AddHandler ButtonCoordinateX.Click, AddressOf HandleResetClick
        AddHandler ButtonCoordinateY.Click, AddressOf HandleBackClick
        AddHandler ButtonMoveWest.Click, AddressOf OnAddSheetItems
        AddHandler ButtonSouthWest.Click, AddressOf OnRemoveSheetItems
        AddHandler Option1.CheckedChanged, AddressOf OnOptionChanged
        AddHandler Option2.CheckedChanged, AddressOf OnOptionChanged
        AddHandler Option3.CheckedChanged, AddressOf OnOptionChanged
        AddHandler option4.CheckedChanged, AddressOf OnOptionChanged
        AddHandler Text1.Click, AddressOf OnOptionOneClicked
        AddHandler SourceTextBox.Click, AddressOf OnOptionTwoClicked
        AddHandler SourceTextBox.TextChanged, AddressOf ReadSelectedRange
    End Sub
End Class
