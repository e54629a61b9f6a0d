Partial Public Class ExcelToolboxForm23

    ''' <summary>
    ''' FQ is the cancel button. It stays hidden until a search starts, and its click sets
    ''' _cancelRequested, which the search loop reads after each DoEvents.
    ''' </summary>
    Friend WithEvents FQ As Button
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents NumericUpDown2 As NumericUpDown
    ''' <summary>
    ''' Maximum is 420 to match the search loop, which steps the bar once every 100000 masks and
    ''' wraps it back to 0 at 420.
    ''' </summary>
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    ''' <summary>
    ''' When XSZ is checked, the search sums each cell's displayed text instead of its stored value.
    ''' </summary>
    Friend WithEvents XSZ As CheckBox
    ''' <summary>
    ''' tHJ holds the target sum. A value that Val reads as 0 sends focus back here and starts no
    ''' search.
    ''' </summary>
    Friend WithEvents tHJ As TextBox
    Private _components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
        ' Load handlers run in the order they are added: the owner is set and _inProgress cleared
        ' before the fifth radio is checked.
        AddHandler Me.Load, AddressOf PrepareFormOnLoad
        AddHandler Me.Load, AddressOf EnableControlOnLoad
        AddHandler Me.Load, AddressOf OnFormLoad
        AddHandler Command1.Click, AddressOf OnApplyClick
        AddHandler Command2.Click, AddressOf OpenHelpForm
        AddHandler FQ.Click, AddressOf RequestCancel
        ' Both mode radios share one handler, so the start and end boxes are re-enabled or
        ' disabled whichever radio changes.
        AddHandler RadioButton5.CheckedChanged, AddressOf ProcessButtonClick
        AddHandler RadioButton6.CheckedChanged, AddressOf ProcessButtonClick
        AddHandler RadioButton2.CheckedChanged, AddressOf SyncRadioButtonSelection
        AddHandler RadioButton2.Click, AddressOf OnModeSelectionChanged
        AddHandler NumericUpDown1.ValueChanged, AddressOf OnSpinValuesChanged
        AddHandler NumericUpDown2.Validated, AddressOf OnRangeValidate
        AddHandler NumericUpDown1.Enter, AddressOf OnRadioFourSelected
        AddHandler NumericUpDown2.Enter, AddressOf OnRadioFourClicked
        AddHandler RadioButton3.CheckedChanged, AddressOf OnSelectionChanged
        AddHandler CountUpDown.ValueChanged, AddressOf OnCountChanged
        AddHandler JsTextBox.TextChanged, AddressOf OnJsChanged
        AddHandler KsTextBox.TextChanged, AddressOf OnKsChanged
    End Sub

    ''' <summary>
    ''' _components is disposed only on an explicit Dispose, and the base form is disposed even if
    ''' that call throws.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then _components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>A plain layout of the controls the form's files declare and use: the target sum
    ''' (tHJ) and the most results (CountUpDown), the search mode (GroupBox1: the fifth and sixth
    ''' radios, with the start and end boxes), the size range (GroupBox2), the options (GroupBox3),
    ''' the progress bar and the run, cancel, close and help buttons.</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.Label2 = New Label() : Me.tHJ = New TextBox() : Me.Label3 = New Label() : Me.CountUpDown = New NumericUpDown()
        Me.GroupBox1 = New GroupBox() : Me.RadioButton5 = New RadioButton() : Me.RadioButton6 = New RadioButton()
        Me.KsLabel = New Label() : Me.KsTextBox = New TextBox() : Me.JsLabel = New Label() : Me.JsTextBox = New TextBox()
        Me.GroupBox2 = New GroupBox() : Me.RadioButton3 = New RadioButton() : Me.RadioButton4 = New RadioButton()
        Me.NumericUpDown1 = New NumericUpDown() : Me.NumericUpDown2 = New NumericUpDown() : Me.Label4 = New Label()
        Me.GroupBox3 = New GroupBox() : Me.Check1 = New CheckBox() : Me.Check2 = New CheckBox() : Me.XSZ = New CheckBox()
        Me.RadioButton2 = New RadioButton() : Me.ProgressBar1 = New ProgressBar()
        Me.Command1 = New Button() : Me.FQ = New Button() : Me.Command2 = New Button() : Me.Button1 = New Button()
        Me.SuspendLayout()

        Place(Me.Label2, Me, 10, 12, 90, 20) : Place(Me.tHJ, Me, 100, 10, 120, 22)
        Place(Me.Label3, Me, 230, 12, 90, 20) : Place(Me.CountUpDown, Me, 320, 10, 80, 22)
        Place(Me.GroupBox1, Me, 10, 40, 390, 76)
        Place(Me.RadioButton5, Me.GroupBox1, 10, 18, 180, 22) : Place(Me.RadioButton6, Me.GroupBox1, 200, 18, 180, 22)
        Place(Me.KsLabel, Me.GroupBox1, 10, 48, 60, 20) : Place(Me.KsTextBox, Me.GroupBox1, 70, 46, 110, 22)
        Place(Me.JsLabel, Me.GroupBox1, 200, 48, 60, 20) : Place(Me.JsTextBox, Me.GroupBox1, 260, 46, 110, 22)
        Place(Me.GroupBox2, Me, 10, 120, 390, 76)
        Place(Me.RadioButton3, Me.GroupBox2, 10, 18, 180, 22) : Place(Me.RadioButton4, Me.GroupBox2, 10, 46, 120, 22)
        Place(Me.NumericUpDown1, Me.GroupBox2, 140, 46, 70, 22) : Place(Me.Label4, Me.GroupBox2, 215, 48, 30, 20)
        Place(Me.NumericUpDown2, Me.GroupBox2, 250, 46, 70, 22)
        Place(Me.GroupBox3, Me, 10, 200, 390, 76)
        Place(Me.Check1, Me.GroupBox3, 10, 18, 180, 22) : Place(Me.Check2, Me.GroupBox3, 200, 18, 180, 22)
        Place(Me.XSZ, Me.GroupBox3, 10, 46, 180, 22) : Place(Me.RadioButton2, Me.GroupBox3, 200, 46, 180, 22)
        Place(Me.ProgressBar1, Me, 10, 282, 390, 14)
        Place(Me.Button1, Me, 10, 302, 80, 28) : Place(Me.Command1, Me, 140, 302, 80, 28)
        Place(Me.FQ, Me, 230, 302, 80, 28) : Place(Me.Command2, Me, 320, 302, 80, 28)

        Me.ProgressBar1.Maximum = 420
        Me.ProgressBar1.Visible = False
        Me.FQ.Visible = False
        Me.CountUpDown.Minimum = 1 : Me.CountUpDown.Maximum = 10000 : Me.CountUpDown.Value = 1
        Me.NumericUpDown1.Minimum = 1 : Me.NumericUpDown2.Minimum = 1
        Me.Check2.Checked = True
        Me.ClientSize = New System.Drawing.Size(410, 338)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "ExcelToolboxForm23"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>The run button: the search over the selected cells.</summary>
    Private Sub OnApplyClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The search runs on the UI thread. Only its periodic DoEvents calls let FQ's click get
        ' through.
        BuildFormattedReportSheet()
    End Sub

    ''' <summary>
    ''' These accessors hand the form's controls to the search and the handlers.
    ''' </summary>
    Private Shared Function GetInputTextBox(ByVal form As ExcelToolboxForm23) As TextBox
        Return form.tHJ
    End Function

    Private Shared Function GetNfaReference(ByVal form As ExcelToolboxForm23) As NumericUpDown
        Return form.CountUpDown
    End Function

    Private Shared Function GetFirstOptionCheck(ByVal form As ExcelToolboxForm23) As CheckBox
        Return form.Check1
    End Function

    Private Shared Function GetApplyButton(ByVal form As ExcelToolboxForm23) As Button
        Return form.Command1
    End Function

    Private Shared Function GetProgressBar(ByVal form As ExcelToolboxForm23) As ProgressBar
        Return form.ProgressBar1
    End Function

    Private Shared Function GetFifthRadio(ByVal form As ExcelToolboxForm23) As RadioButton
        Return form.RadioButton5
    End Function

    Private Shared Function GetSecondRadio(ByVal form As ExcelToolboxForm23) As RadioButton
        Return form.RadioButton2
    End Function

    Private Shared Function GetLblKsLabel(ByVal form As ExcelToolboxForm23) As Label
        Return form.KsLabel
    End Function

    Private Shared Sub SetWindowDisplayZeros(ByVal window As Object, ByVal value As Boolean)
        DirectCast(window, Excel.Window).DisplayZeros = value
    End Sub

    ''' <summary>
    ''' The cast to _Worksheet picks the Activate method, because on Worksheet that name also refers
    ''' to the Activate event.
    ''' </summary>
    Private Shared Sub ActivateWorksheet(ByVal sheet As Excel.Worksheet)
        DirectCast(sheet, Excel._Worksheet).Activate()
    End Sub

End Class
