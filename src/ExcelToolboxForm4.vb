' Lists the active workbook's worksheets in a checklist and pre-checks those selected in Excel's
' active window. When cHLYC is checked, only visible sheets are listed. Load builds the list and
' cHLYC_CheckedChanged rebuilds it the same way, while IsLoading blocks the rebuild and the
' tab-index save until Load is done. Button2 passes the whole form to ExcelHelper.RunExcelAction.
' The other handlers keep Czml tied to RadioFold, pick a target folder into SaveMLtext, and check
' or uncheck every listed sheet.
Imports Microsoft.Office.Interop
Imports ExcelTools

Public Class ExcelToolboxForm4

    Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        AddHandler Button1.Click, AddressOf Button1_Click

    End Sub

    ''' <summary>
    ''' Stays True until Load finishes, so the tab restore and the designer's checked state of cHLYC
    ''' are neither saved back nor trigger a rebuild. If Load throws before the end, the error is
    ''' shown and it is cleared all the same.
    ''' </summary>
    Dim IsLoading As Object = True
    Dim EventVar As Boolean = False

    Private Sub ExcelToolboxForm4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '
        EventVar = True

    End Sub

    ''' <summary>
    ''' With True, disables the tab control, the three group boxes and Button1 and shows the
    ''' progress bar. The default False reverses all six, so calling it with no argument restores
    ''' the idle state.
    ''' </summary>
    Private Sub SetRunning(Optional ByVal running As Boolean = False)

        TabControl1.Enabled = Not running
        GroupBox1.Enabled = Not running
        GroupBox2.Enabled = Not running
        GroupBox3.Enabled = Not running
        ProgressBar1.Visible = running
        Button1.Enabled = Not running

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        '
        If IsLoading = False Then
            ' The index is saved as a string, and Load reads it back through Val.
            ExcelHelper.WriteSetting("ExcelToolboxForm4_SelectedTab", CStr(TabControl1.SelectedIndex))
        End If

    End Sub

    Private Sub ExcelToolboxForm4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim ExcelMAINs As System.Windows.Forms.Form = Me
            '
            Me.Owner = ExcelHelper.GetOwnerForm(ExcelMAINs)
            '
            If ExcelHelper.ExcelApp.Workbooks.Count > 0 Then

                ' Collects the names of the sheets selected in Excel. Only worksheet-type sheets
                ' are kept, so a selected chart sheet never causes a pre-check.
                Dim selectedNames As New List(Of String)

                ' Declared as Object because SelectedSheets can mix sheet types, so Type and Name
                ' are read late-bound.
                For Each selectedSheet As Object In ExcelHelper.ExcelApp.ActiveWindow.SelectedSheets
                    If selectedSheet.Type = Excel.XlSheetType.xlWorksheet Then
                        selectedNames.Add(selectedSheet.Name)
                    End If
                Next

                For Each Sht1 As Excel.Worksheet In ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets

                    ' With cHLYC unchecked, every worksheet is listed. With it checked, only
                    ' xlSheetVisible ones are listed, which drops both hidden and very hidden
                    ' sheets. For example, Sheet1 visible and Sheet2 hidden with cHLYC checked
                    ' gives one item, Sheet1.
                    If Not cHLYC.Checked OrElse (cHLYC.Checked AndAlso Sht1.Visible = Excel.XlSheetVisibility.xlSheetVisible) Then
                        Me.CheckedListBox1.Items.Add(Sht1.Name)

                        If selectedNames.Contains(Sht1.Name) Then
                            ' The item just added is always last, so Count - 1 is its index.
                            CheckedListBox1.SetItemChecked(CheckedListBox1.Items.Count - 1, True)
                        End If
                    End If

                Next Sht1

            End If

            ' Val of a missing or non-numeric setting is 0, which selects the first tab. A stored
            ' "2" selects the third tab.
            TabControl1.SelectedIndex = CInt(Val(ExcelHelper.ReadSetting("ExcelToolboxForm4_SelectedTab")))

            IsLoading = False

        Catch Exs As Exception
            '
            ExcelHelper.MsgErr()
            ' Cleared on failure too, so later tab changes are still saved and cHLYC still
            ' rebuilds the list.
            IsLoading = False

        End Try


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '
        ExcelHelper.RunExcelAction(Me)

    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so Czml is enabled exactly while RadioFold is the
    ''' chosen option.
    ''' </summary>
    Private Sub RadioFold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioFold.CheckedChanged, Radiofiles.CheckedChanged
        '
        If RadioFold.Checked = True Then

            Czml.Enabled = True

        Else

            Czml.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Checking Czml forces RadioFold on, which keeps Czml enabled. Unchecking it leaves the radio
    ''' choice as it is.
    ''' </summary>
    Private Sub Czml_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Czml.CheckedChanged
        '
        If Czml.Checked = True Then RadioFold.Checked = True

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub cHLYC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cHLYC.CheckedChanged

        If IsLoading Then Exit Sub

        Try
            If ExcelHelper.ExcelApp.Workbooks.Count > 0 Then

                ' Clearing first avoids duplicate names. Any checks made by hand are lost, because
                ' check state is rebuilt from Excel's current selection.
                CheckedListBox1.Items.Clear()

                Dim selectedNames As New List(Of String)

                For Each selectedSheet As Object In ExcelHelper.ExcelApp.ActiveWindow.SelectedSheets
                    If selectedSheet.Type = Excel.XlSheetType.xlWorksheet Then
                        selectedNames.Add(selectedSheet.Name)
                    End If
                Next

                For Each Sht1 As Excel.Worksheet In ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets

                    If Not cHLYC.Checked OrElse (cHLYC.Checked AndAlso Sht1.Visible = Excel.XlSheetVisibility.xlSheetVisible) Then
                        CheckedListBox1.Items.Add(Sht1.Name)

                        If selectedNames.Contains(Sht1.Name) Then
                            CheckedListBox1.SetItemChecked(CheckedListBox1.Items.Count - 1, True)
                        End If
                    End If

                Next Sht1

            End If

        Catch Exs As Exception
            '
            ExcelHelper.MsgErr()

        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        '
        Try

            Dim folderDialog As New FolderBrowserDialog

            '
            folderDialog.ShowNewFolderButton = True
            folderDialog.Description = "请选择保存文件的目标文件夹"

            If folderDialog.ShowDialog() = DialogResult.OK Then

                SaveMLtext.Text = folderDialog.SelectedPath

            Else

                Exit Sub

            End If

            ' Only files directly in the folder are counted, not subfolders. The path is kept
            ' either way; the message only suggests a new folder and moves focus to SaveMLtext for
            ' editing.
            If FileIO.FileSystem.GetFiles(SaveMLtext.Text).Count > 0 Then
                MsgBox("新建文件夹：以防破坏原有文件夹结构", MsgBoxStyle.Information, "提示：")
                SaveMLtext.Focus()
            End If

        Catch Exs As Exception
            '
            ExcelHelper.MsgErr()

        End Try


    End Sub

    Private Sub Checksw(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        '
        Try

            Dim lastIndex As Integer, i As Integer

            '
            If CheckedListBox1.Items.Count = 0 Then

                ' With no items, lastIndex would be -1 and the loop would not run anyway; this
                ' exit just skips it early.
                Exit Sub

            Else

                lastIndex = CheckedListBox1.Items.Count - 1

            End If

            i = 0
            '
            Do While i <= lastIndex

                ' Sets each item from index 0 through lastIndex, so every listed sheet ends up
                ' checked.
                CheckedListBox1.SetItemChecked(i, True)

                i = i + 1
            Loop
            '
        Catch Exs As Exception
            '
            ExcelHelper.MsgErr()

        End Try


    End Sub

    Private Sub Checkns(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        '
        Try
            '
            Dim lastIndex As Integer, i As Integer

            '
            If CheckedListBox1.Items.Count = 0 Then

                Exit Sub

            Else

                lastIndex = CheckedListBox1.Items.Count - 1

            End If
            i = 0
            '
            Do While i <= lastIndex
                ' Same walk as Checksw, but clears every item's check.
                CheckedListBox1.SetItemChecked(i, False)
                i = i + 1
            Loop
            '
        Catch Exc As Exception
            '
            ExcelHelper.MsgErr()

        End Try

    End Sub
End Class
