' Declares the controls of a Windows Forms dialog and handles its exit, help and about buttons and
' its closing event. The dialog holds three option groups, each pairing a check box with a text
' box, and a tab control. A shared array, _fileList, collects file paths during a recursive
' directory walk. SetControlsEnabled swaps the option group and edit button for a progress bar
' while work runs.
Imports System.IO

Partial Public Class ToolboxForm23
    Inherits System.Windows.Forms.Form

    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents FwTextBox As System.Windows.Forms.TextBox
    Public WithEvents FwCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents XgTextBox As System.Windows.Forms.TextBox
    Public WithEvents XgCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents CjTextBox As System.Windows.Forms.TextBox
    Public WithEvents CjCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents BT_edit As System.Windows.Forms.Button
    Public WithEvents BT_help As System.Windows.Forms.Button
    Public WithEvents BT_exit As System.Windows.Forms.Button
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BT_group1 As System.Windows.Forms.GroupBox
    Friend WithEvents SaveButton As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Shadows hides the inherited Form.HelpButton property, so this name refers to the button
    ''' control.
    ''' </summary>
    Public Shadows WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Shared by every level of ListFilesRecursive, so each recursive call appends to the same
    ''' array.
    ''' </summary>
    Dim _fileList() As String
    ''' <summary>
    ''' Set once the form begins closing, so code elsewhere in the class can test it.
    ''' </summary>
    Private _isClosing As Boolean
    Private Overloads Sub OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _isClosing = True
    End Sub
    ''' <summary>
    ''' With True, the option group and edit button are disabled and the progress bar is shown. The
    ''' default False restores the normal state.
    ''' </summary>
    Private Sub SetControlsEnabled(Optional ByVal v As Boolean = False)
        BT_group1.Enabled = Not v
        ProgressBar1.Visible = v
        BT_edit.Enabled = Not v
    End Sub
    ''' <summary>
    ''' Closes the form as soon as it is called.
    ''' </summary>
    Private Sub OnFormShown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Walks the tree depth first: all subdirectories are listed before the files of the current
    ''' folder. For example, root\A\a.txt is added before root\r.txt. The results of the recursive
    ''' calls are ignored because the calls append to _fileList directly.
    ''' </summary>
    Private Function ListFilesRecursive(ByVal path As String)
        Dim Dir As New System.IO.DirectoryInfo(path)
        Dim fInfos() As FileInfo
        Dim DirInfos() As DirectoryInfo
        Dim DirInfo As DirectoryInfo
        Dim fInfo As FileInfo
        Dim i As Integer
        Dim ii As Integer
        If path Is Nothing = True Then
            ListFilesRecursive = _fileList
            Exit Function
        End If
        DirInfos = Dir.GetDirectories()
        For i = 0 To DirInfos.Length - 1
            DirInfo = DirInfos(i)
            ListFilesRecursive(DirInfo.FullName)
        Next

        ii = 0
        fInfos = Dir.GetFiles
        Do While ii < fInfos.Length
            fInfo = fInfos(ii)
            ' UBound needs _fileList to already be allocated. Each file grows the array by one
            ' slot, and Preserve keeps the earlier entries.
            ReDim Preserve _fileList(UBound(_fileList) + 1)
            _fileList(UBound(_fileList)) = fInfo.FullName
            ii = ii + 1
        Loop
        ListFilesRecursive = _fileList
    End Function
    Private Sub OnAboutClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        ' Passes this form so the about display has an owner window.
        ExcelTools.ExcelHelper.ShowAbout(Me)
    End Sub
    Private Sub OnExitClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_exit.Click
        Me.Close()
    End Sub
    Private Sub OnHelpClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_help.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub
End Class
