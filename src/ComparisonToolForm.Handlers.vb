' Backs a comparison-tool form inside Excel: it sets up a two-column grid, restores that grid from
' a text file under a folder named by an environment variable, and restores the last selected tab
' from a stored setting. The Load handler and ClearGrid use the same file path, so entries saved
' there reappear on the next load until Clear deletes the file. Other handlers keep the option
' checkboxes mutually exclusive, open a popup menu, show help, show the active Excel cell's value,
' or close the form.
Imports System.IO
Imports System.Text
Imports ExcelTools

Partial Public Class ComparisonToolForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 导出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents multiLineCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ZZ_TestTool As System.Windows.Forms.LinkLabel

    Private _initialized As Boolean
    Private _isClosing As Boolean

    Private Sub MarkClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _isClosing = True
    End Sub

    ''' <summary>
    ''' Passing True puts the form in a busy state: inputs are disabled and the progress bar is
    ''' shown. The default False reverses this.
    ''' </summary>
    Private Sub SetControlsEnabled(Optional ByVal isOk As Boolean = False)
        Me.TabControl1.Enabled = Not (isOk)
        Me.FormatComboBox.Enabled = Not (isOk)
        Me.ProgressBar1.Visible = isOk
        Me.Button1.Enabled = Not (isOk)
    End Sub

    Private Sub LoadForm(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Owner = ExcelHelper.GetOwnerForm(Me)
            With Me.DataGridView1
                ' With user row-adding on, the grid already holds its blank new-row line, so the
                ' later Rows.Add needs only one row fewer than there are lines.
                .AllowUserToAddRows = True
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .RowHeadersWidth = 20
                .AllowUserToResizeRows = False
            End With
            Me.FormatComboBox.SelectedIndex = 0
            ' The folder comes from an environment variable and the file name from resource
            ' strings; ClearGrid builds the identical path.
            Dim path As String = Environ(ResourceStrings.StringTable.MNqA3mNKj59(21094)) & ResourceStrings.StringTable.MNqA3mNKj59(170772)
            If File.Exists(path) Then
                Dim content As String = File.ReadAllText(path, Encoding.GetEncoding(DirectCast(GetResourceText(11902), String)))
                If content <> "" Then
                    Dim lines() As String = ExcelHelper.SplitText(content, DirectCast(GetResourceText(10494), String))
                    With Me.DataGridView1
                        ' For 3 lines this adds 2 rows, which with the new-row line gives
                        ' indexable rows 0 to 2. A single line needs no added row.
                        If lines.Length > 1 Then .Rows.Add(lines.Length - 1)
                        For i = 0 To lines.Length - 1
                            ' A line equal to this marker string is skipped, leaving its grid row
                            ' blank.
                            If lines(i) <> ResourceStrings.StringTable.MNqA3mNKj59(170800) Then
                                ' Each line is split into a pair, and its first two parts fill
                                ' columns 0 and 1.
                                Dim parts() As String = ExcelHelper.SplitText(lines(i), ResourceStrings.StringTable.MNqA3mNKj59(170812))
                                Me.DataGridView1.Item(0, i).Value = parts(0)
                                Me.DataGridView1.Item(1, i).Value = parts(1)
                            End If
                        Next
                    End With
                End If
            End If
            ' Val returns 0 for non-numeric text, so a missing or invalid setting selects the
            ' first tab.
            Me.TabControl1.SelectedIndex = CInt(Val(ExcelHelper.ReadSetting(DirectCast(GetResourceText(170820), String))))
            _initialized = False
        Catch ex As Exception
            ' Any failure while loading is reported through MsgErr, so the form still opens.
            ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub ShowAbout(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub ShowActiveCellValue(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Shows the value of Excel's active cell through the shared ExcelHelper application
        ' object.
        MsgBox(ExcelHelper.ExcelApp.ActiveCell.Value)
    End Sub

    Private Sub RefreshCheckState(sender As Object, e As EventArgs) Handles SecondOptionCheckBox.CheckedChanged
        ' Checking this box clears FourthOptionCheckBox, which is the reverse of the rule in
        ' ValidateRadioSelection.
        If Me.SecondOptionCheckBox.Checked Then
            Me.FourthOptionCheckBox.Checked = False
        End If
    End Sub

    Private Sub HandleIgnoredEvent(sender As Object, e As EventArgs)
    End Sub

    Private Sub ApplyEnvironment(sender As Object, e As EventArgs) Handles Button4.Click
        ExcelHelper.ShowHelp(Me)
    End Sub

    ''' <summary>
    ''' Keeps the options exclusive: RadioButton2 clears FourthOptionCheckBox, which in turn clears
    ''' SecondOptionCheckBox.
    ''' </summary>
    Private Sub ValidateRadioSelection(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged, FourthOptionCheckBox.CheckedChanged
        If RadioButton2.Checked Then
            MsgBox("请确认Excel表，并勾选", MsgBoxStyle.Information, "温馨提示")
            Me.FourthOptionCheckBox.Checked = False
        End If

        If Me.FourthOptionCheckBox.Checked Then
            Me.SecondOptionCheckBox.Checked = False
        End If
    End Sub

    Private Sub HandleNoAction(sender As Object, e As EventArgs)
    End Sub

    Private Sub ShowPopupAtControl(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Opens the context menu just below the clicked control, using the control's height as the
        ' y offset.
        Me.ContextMenuStrip1.Show(CType(sender, Control), New System.Drawing.Point(0, CInt(sender.Height)))
    End Sub

    Private Sub ClearGrid(sender As Object, e As EventArgs) Handles 清除ToolStripMenuItem.Click
        Try
            ' Ends any cell edit still in progress before the rows are cleared.
            Me.DataGridView1.EndEdit()
            Me.DataGridView1.Rows.Clear()
            Dim path As String = Environ(ResourceStrings.StringTable.MNqA3mNKj59(21094)) & ResourceStrings.StringTable.MNqA3mNKj59(170772)
            If File.Exists(path) Then
                ' Deleting the file means the next load starts with an empty grid.
                File.Delete(path)
            End If
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
