' A Windows Forms dialog whose option groups, buttons and progress bar are switched between an
' idle state and a running state. SetControlsEnabled makes that switch. _isClosing records that
' closing has begun. The cancel button closes the form, and the other button opens help. The two
' radio buttons decide whether the CZML export option can be used.
Option Explicit On
Partial Public Class ToolboxForm27
    Inherits System.Windows.Forms.Form

    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents AutoSaveCheck As System.Windows.Forms.CheckBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents StatusLabel As System.Windows.Forms.Label
    Public WithEvents DetailLabel As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents SummaryLabel As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents RadioFold As System.Windows.Forms.RadioButton
    Friend WithEvents Radiofiles As System.Windows.Forms.RadioButton
    Friend WithEvents ExportCzmlCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GoogleSheetsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Set to True by HandleFormClosing; nothing here sets it back to False.
    ''' </summary>
    Private _isClosing As Boolean

    Private Sub HandleFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        _isClosing = True
    End Sub

    ''' <summary>
    ''' True disables the four groups and Command1 and shows the progress bar; the default False
    ''' reverses all of that. Command2 is not touched, so it stays usable while running.
    ''' </summary>
    Private Sub SetControlsEnabled(Optional ByVal isRunning As Boolean = False)
        Frame1.Enabled = Not isRunning
        Frame2.Enabled = Not isRunning
        Frame3.Enabled = Not isRunning
        GroupBox6.Enabled = Not isRunning
        Command1.Enabled = Not isRunning
        ProgressBar1.Visible = isRunning
    End Sub

    ''' <summary>
    ''' Close raises FormClosing before the form goes away, and a handler there may still cancel it.
    ''' </summary>
    Private Sub OnCancelClick(sender As Object, e As EventArgs) Handles Command2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Despite the handler's name, the click only passes this form to
    ''' ExcelTools.ExcelHelper.ShowHelp.
    ''' </summary>
    Private Sub OnBrowseClick(sender As Object, e As EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    ''' <summary>
    ''' Both radios share this handler, so it fires for the one turning off and for the one turning
    ''' on. It rereads RadioFold.Checked each time, so the result is right whichever event comes
    ''' last. Picking Radiofiles disables ExportCzmlCheck, but the box keeps its Checked value.
    ''' </summary>
    Private Sub OnFolderOptionChanged(sender As Object, e As EventArgs) Handles RadioFold.CheckedChanged, Radiofiles.CheckedChanged
        If RadioFold.Checked = True Then
            ExportCzmlCheck.Enabled = True
        Else
            ExportCzmlCheck.Enabled = False
        End If
    End Sub
End Class
