Partial Public Class ExcelToolboxForm10

    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents SourceTextBox As TextBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents txtRow As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckColBZ As CheckBox
    Friend WithEvents Check1 As CheckBox
    Friend WithEvents Check3 As CheckBox
    Friend WithEvents Check4 As CheckBox
    Friend WithEvents TotalsCheck As CheckBox
    Friend WithEvents ColorCheck As CheckBox
    Friend WithEvents LinkLabel3 As LinkLabel

    ''' <summary>The sheet the rows are gathered into, the sheet being read, the listed workbook
    ''' open for reading and the active one; _selectedIndex is the first data row (rows above it are
    ''' titles) and _rowIndex the last output row used.</summary>
    Private _sourceSheet As Excel.Worksheet
    Private _targetSheet As Excel.Worksheet
    Private _sourceWorkbook As Excel.Workbook
    Private _targetWorkbook As Excel.Workbook
    Private _selectedIndex As Integer
    Private _rowIndex As Integer

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf OnToolboxOpened
        AddHandler TotalsCheck.CheckedChanged, AddressOf OnWorkbookStateChecked
        AddHandler Option1.CheckedChanged, AddressOf RefreshGroupStates
    End Sub

    ''' <summary>A plain layout of the controls the form's files use: the source (Option1, the
    ''' current workbook; GroupBox6 and LinkLabel3 for listed workbooks), the key column, keyword and
    ''' exact match of 按关键字提取行, the row address of 提取指定行, and the output options. The
    ''' files give no captions.</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Option1 = New RadioButton() : Me.GroupBox6 = New GroupBox() : Me.LinkLabel3 = New LinkLabel()
        Me.ComboBox1 = New ComboBox() : Me.SourceTextBox = New TextBox() : Me.RadioButton1 = New RadioButton()
        Me.txtRow = New TextBox() : Me.CheckBox1 = New CheckBox() : Me.CheckColBZ = New CheckBox()
        Me.Check1 = New CheckBox() : Me.Check3 = New CheckBox() : Me.Check4 = New CheckBox()
        Me.TotalsCheck = New CheckBox() : Me.ColorCheck = New CheckBox()
        Me.SuspendLayout()

        Place(Me.Option1, Me, 10, 10, 150, 22) : Place(Me.GroupBox6, Me, 170, 4, 250, 40)
        Place(Me.LinkLabel3, Me.GroupBox6, 10, 16, 120, 20)
        Place(Me.ComboBox1, Me, 10, 52, 60, 22) : Place(Me.SourceTextBox, Me, 80, 52, 200, 22)
        Place(Me.RadioButton1, Me, 290, 52, 130, 22) : Place(Me.txtRow, Me, 10, 82, 100, 22)
        Place(Me.CheckBox1, Me, 10, 112, 130, 22) : Place(Me.CheckColBZ, Me, 150, 112, 130, 22)
        Place(Me.Check1, Me, 290, 112, 130, 22) : Place(Me.Check3, Me, 10, 140, 130, 22)
        Place(Me.Check4, Me, 150, 140, 130, 22) : Place(Me.TotalsCheck, Me, 10, 168, 130, 22)
        Place(Me.ColorCheck, Me, 150, 168, 130, 22)

        Me.Option1.Checked = True : Me.GroupBox6.Enabled = False : Me.LinkLabel3.Enabled = False
        Me.ColorCheck.Enabled = False : Me.ComboBox1.Text = "A"
        Me.ClientSize = New System.Drawing.Size(430, 200)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "ExcelToolboxForm10"
        Me.ResumeLayout(False)
    End Sub

    Private Shared Sub ActivateSheet(ByVal sheet As Excel.Worksheet)
        DirectCast(sheet, Excel._Worksheet).Activate()
    End Sub

    ''' <summary>The rows a pick spans: a union of rows counts each area's rows.</summary>
    Private Shared Function ZHS(ByVal range As Excel.Range) As Integer
        Dim rows As Integer = 0
        For Each area As Excel.Range In range.Areas
            rows += area.Rows.Count
        Next
        Return rows
    End Function

End Class
