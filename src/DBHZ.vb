' A WinForms dialog that writes one combined formula into every cell of a given Excel range, built
' from parallel entry and keyword arrays held on a shared helper. CreateSummaryFormulas first
' joins one term per array position, then writes the result into each area of the range, putting a
' per-cell value in place of a placeholder piece. Both loops pump messages and poll a flag that
' the FormClosing handler sets, so closing the form stops the work and restores Excel's
' application settings. The other handlers toggle controls or show messages.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Public Class DBHZ
    Public SelectedCount As Integer
    ''' <summary>
    ''' Set when the form starts closing and never cleared here; CreateSummaryFormulas checks it
    ''' after each DoEvents to stop early.
    ''' </summary>
    Dim fated As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' The wiring of CommandButton1/2 and OptionButton1-3 to handlers that stand in no file is
        ' kept out of the build in DBHZ.Out.vb.
    End Sub

    Private Sub DBHZ_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' DoEvents inside the running loops can let this fire mid-operation, which is how a close
        ' request reaches them.
        fated = True
    End Sub
    ''' <summary>
    ''' True means busy: inputs are disabled and the progress bar is shown. The default False
    ''' restores the idle state.
    ''' </summary>
    Private Sub SetControlEnabled(Optional ByVal flag As Boolean = False)
        Frame1.Enabled = Not flag
        GroupBox1.Enabled = Not flag
        GroupBox2.Enabled = Not flag
        ProgressBar1.Visible = flag
        Button1.Enabled = Not flag
    End Sub
    Private Sub CreateSummaryFormulas(ByRef KK As Microsoft.Office.Interop.Excel.Range)
        Dim sheetsNo As String
        Dim sourceSht As String
        Dim prefix As String
        Dim formula As String
        Dim aera As Microsoft.Office.Interop.Excel.Range
        Dim address As String
        Dim formulas As Object(,)
        Try
            If KK Is Nothing Then
                Return
            End If
            Dim sheet As Excel.Worksheet = CType(KK.Parent, Excel.Worksheet)
            sheetsNo = sheet.Name
            ' The parent value is compared with each entry to tell terms from the target's own
            ' parent apart from terms that need a path prefix.
            sourceSht = CStr(CallByName(sheet.Parent, ResourceLoader.StringResources.GetString(266380), CallType.Get))
            prefix = ""
            formula = ""
            SetControlEnabled(True)
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = UBound(ExcelTools.ExcelHelper.Keywords, 1)
            ' Starts at index 1, so element 0 of the arrays is never read. Entries and Keywords
            ' must have matching indexes up to the upper bound of Keywords.
            For s As Integer = 1 To UBound(ExcelTools.ExcelHelper.Keywords, 1)
                ProgressBar1.Value = ProgressBar1.Value + 1
                Application.DoEvents()
                If fated Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
                    Return
                End If
                ' The term for the target sheet itself is skipped. For example, with upper bound 3
                ' and position 2 matching, the formula is the start piece plus term 1, then the
                ' separator plus term 3.
                If ExcelTools.ExcelHelper.Entries(s) = sourceSht AndAlso ExcelTools.ExcelHelper.Keywords(s) = sheetsNo Then
                    Continue For
                End If
                prefix = ""
                ' Only entries from another parent get a prefix built from the entry's directory
                ' and file name.
                If ExcelTools.ExcelHelper.Entries(s) <> sourceSht Then
                    prefix = Path.GetDirectoryName(ExcelTools.ExcelHelper.Entries(s)) & ResourceLoader.StringResources.GetString(86900) & Path.GetFileName(ExcelTools.ExcelHelper.Entries(s)) & ResourceLoader.StringResources.GetString(23780)
                End If
                If formula <> "" Then
                    formula = formula & ResourceLoader.StringResources.GetString(509814) & prefix & ExcelTools.ExcelHelper.Keywords(s) & ResourceLoader.StringResources.GetString(509800)
                Else
                    formula = ResourceLoader.StringResources.GetString(462516) & prefix & ExcelTools.ExcelHelper.Keywords(s) & ResourceLoader.StringResources.GetString(509800)
                End If
            Next
            aera = Nothing
            address = ""
            ' Screen updating and automatic calculation are switched off for the writes and
            ' switched back on in each exit path.
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationManual
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = KK.Areas.Count
            ' The whole range is backed up before any cell changes. The operation is recorded only
            ' after every area has been written.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(KK, 0)
            For areaIndex As Integer = 1 To KK.Areas.Count
                ProgressBar1.Value = ProgressBar1.Value + 1
                Application.DoEvents()
                If fated Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
                    Return
                End If
                aera = KK.Areas(areaIndex)
                ' A single cell takes its relative A1 address directly. Larger blocks are filled
                ' through an array instead.
                If aera.Rows.Count = 1 AndAlso aera.Columns.Count = 1 Then
                    address = aera.Address(False, False, Excel.XlReferenceStyle.xlA1)
                    aera.Formula = formula.Replace(ResourceLoader.StringResources.GetString(509824), address)
                Else
                    ' Reads the block's formulas as a 1-based 2D array, fills every slot, and
                    ' writes it back in one assignment instead of one COM call per cell.
                    formulas = CType(aera.Formula, Object(,))
                    For rowIndex As Integer = 1 To aera.Rows.Count
                        For colIndex As Integer = 1 To aera.Columns.Count
                            ' Each slot gets the placeholder replaced by a value from a late-bound
                            ' call on that cell, passing two False arguments.
                            formulas(rowIndex, colIndex) = formula.Replace(ResourceLoader.StringResources.GetString(509824), CStr(CallByName(aera(rowIndex, colIndex), ResourceLoader.StringResources.GetString(45394), CallType.Get, False, False)))
                        Next
                    Next
                    aera.Formula = formulas
                End If
            Next
            ' Clears the shared arrays only on success. After a cancel or an error they keep their
            ' contents.
            ExcelTools.ExcelHelper.Entries = Nothing
            ExcelTools.ExcelHelper.Keywords = Nothing
            SetControlEnabled(False)
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(510508))
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
            MsgBox(ResourceLoader.StringResources.GetString(510536), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
        Catch ex As Exception
            SetControlEnabled(False)
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            ExcelTools.ExcelHelper.ExcelApp.Calculation = Excel.XlCalculation.xlCalculationAutomatic
            ' Any failure re-enables the form and restores updating and calculation before the
            ' helper reports the error.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub
    ''' <summary>
    ''' Handles both option buttons, so the state follows whichever one changes. GroupBox6 and
    ''' LinkLabel3 are usable only while Option1 is unchecked.
    ''' </summary>
    Private Sub Option1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged, Option2.CheckedChanged
        If Option1.Checked Then
            GroupBox6.Enabled = False
            LinkLabel3.Enabled = False
        Else
            GroupBox6.Enabled = True
            LinkLabel3.Enabled = True
        End If
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        MsgBox(ResourceLoader.StringResources.GetString(160004), MsgBoxStyle.OkOnly)
    End Sub
    Private Sub cWJJ_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cWJJ.CheckedChanged
        ' Czml is enabled exactly while cWJJ is checked.
        If cWJJ.Checked Then
            Czml.Enabled = True
        Else
            Czml.Enabled = False
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox(ResourceLoader.StringResources.GetString(510910), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
    End Sub
End Class
