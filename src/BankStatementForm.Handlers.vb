' Handlers for a statement-import form. A stored setting picks the import format. The
' option-button handlers write that setting and turn Frame2 on or off. The open handler reads the
' setting, shows the file dialog, makes the file's folder the working directory, resets
' _recordWritten and calls one import routine. It then reads _recordWritten to pick its closing
' message. The year and month text boxes and their scroll controls mirror each other's values.
Imports vb = Microsoft.VisualBasic
Partial Public Class BankStatementForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path chosen in the dialog; overwritten on every successful pick.
    ''' </summary>
    Private _filePath As String
    ''' <summary>
    ''' Built from ReadSetting applied to the chosen path, plus a resource-string suffix.
    ''' </summary>
    Private _outputPath As String
    ''' <summary>
    ''' Cleared before the import routine runs and read afterwards, so its value at that point
    ''' decides which message box appears.
    ''' </summary>
    Private _recordWritten As Boolean

    Private Sub OnOpenStatementClick(sender As Object, e As EventArgs) Handles Command2.Click
        Dim value As String
        Dim filter As String
        Dim ofd As OpenFileDialog
        Try
            Dim title As String = ""
            filter = ""
            ' The same setting key is written by the four option-button handlers below, so the
            ' last selected option decides both the dialog text and the routine called.
            value = ExcelTools.ExcelHelper.ReadSetting(ResourceStrings.StringTable.GetString(549794))
            ' Each matching branch sets the dialog title, and some set a filter. An unmatched
            ' value still gets a title but no filter.
            If value = ResourceStrings.StringTable.GetString(549318) Then
                title = ResourceStrings.StringTable.GetString(549828)
                filter = ResourceStrings.StringTable.GetString(549886)
            ElseIf value = ResourceStrings.StringTable.GetString(549816) Then
                title = ResourceStrings.StringTable.GetString(549962)
            ElseIf value = CStr(ExcelTools.ExcelHelper.GetResourceString(40158)) Then
                title = CStr(ExcelTools.ExcelHelper.GetResourceString(550000))
                filter = ResourceStrings.StringTable.GetString(550042)
            ElseIf value = CStr(ExcelTools.ExcelHelper.GetResourceString(549268)) Then
                title = CStr(ExcelTools.ExcelHelper.GetResourceString(550094))
                filter = ResourceStrings.StringTable.GetString(550144)
            Else
                title = ResourceStrings.StringTable.GetString(550172)
            End If

            ofd = OpenFileDialog1
            ofd.FileName = ""
            ofd.Filter = filter
            ofd.Title = title
            ofd.InitialDirectory = CurDir()
            If ofd.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            _filePath = ofd.FileName
            ofd = Nothing
            ' Guards against an empty name even after OK, before any directory change or file
            ' access.
            If _filePath = "" Then
                Exit Sub
            End If
            If ExcelTools.ExcelHelper.GetDirectoryPath(_filePath) <> "" Then
                ChDir(ExcelTools.ExcelHelper.GetDirectoryPath(_filePath))
            End If
            _outputPath = CStr(ExcelTools.ExcelHelper.ReadSetting(_filePath)) & CStr(ExcelTools.ExcelHelper.GetResourceString(550206))
            _recordWritten = False

            If value = ResourceStrings.StringTable.GetString(549318) Then
                ' The last four characters of the path, trimmed, are compared with a resource
                ' string. When they differ, the file's contents decide whether a routine runs at
                ' all.
                If Trim(vb.Right(_filePath, 4)) <> ResourceStrings.StringTable.GetString(550224) Then
                    FileOpen(1, _filePath, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
                    ' Reading to EOF keeps only the final line in value. For an empty file, value
                    ' still holds the setting string, so the five-character prefix test runs
                    ' against that instead.
                    Do While Not EOF(1)
                        value = LineInput(1)
                    Loop
                    FileClose(1)
                    If vb.Left(value, 5) = ResourceStrings.StringTable.GetString(550236) Then
                        工行对账单()
                    End If
                Else
                    工行明细单()
                End If
            ElseIf value = CStr(ExcelTools.ExcelHelper.GetResourceString(549342)) Then
                建行简版网银()
            ElseIf value = ResourceStrings.StringTable.GetString(40158) Then
                中行网银()
            ElseIf value = CStr(ExcelTools.ExcelHelper.GetResourceString(549268)) Then
                大唐财务公司网银()
            End If

            ' No routine ran, or none set the flag.
            If Not _recordWritten Then
                MsgBox(ResourceStrings.StringTable.GetString(550312), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
            Else
                MsgBox(ResourceStrings.StringTable.GetString(550246) & ExcelTools.ExcelHelper.GetDirectoryPath(_filePath) & ResourceStrings.StringTable.GetString(550256), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
            End If
        Catch ex As Exception
            ' Any failure in the steps above is reported by its message only. Nothing is rethrown.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub OnAboutClick(sender As Object, e As EventArgs) Handles Command1.Click
        MsgBox(ResourceStrings.StringTable.GetString(550334), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(550736))
    End Sub

    Private Sub OnCloseClick(sender As Object, e As EventArgs) Handles Command3.Click
        Me.Close()
    End Sub

    Private Sub OnYearScrollRefresh(sender As Object, e As EventArgs) Handles Edit1.TextChanged
        ' Val reads the leading number, so "2024x" gives 2024. Values outside 2000–3000 leave
        ' UpDown1 unchanged.
        Dim year As Integer = CInt(Val(Edit1.Text))
        If year >= 2000 And year <= 3000 Then
            UpDown1.Value = CInt(Val(Edit1.Text))
        End If
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles Edit2.TextChanged
        Dim month As Integer = CInt(Val(Edit2.Text))
        ' Same pattern for months, accepting only 1 to 12.
        If month >= 1 And month <= 12 Then
            UpDown2.Value = CInt(Val(Edit2.Text))
        End If
    End Sub

    Private Sub OnDetailsOpen(sender As Object, e As EventArgs) Handles RadioOption3.CheckedChanged
        ' Reads a sender property whose name comes from a resource string and acts only when it is
        ' True. CheckedChanged also fires on the button being cleared, and this check skips that
        ' case.
        If CBool(CallByName(sender, ResourceStrings.StringTable.GetString(321604), CallType.Get)) Then
            Frame2.Enabled = False
            ' Stores the format choice under the key that OnOpenStatementClick reads.
            ExcelTools.ExcelHelper.WriteSetting(ExcelTools.ExcelHelper.GetResourceString(549794), ExcelTools.ExcelHelper.GetResourceString(549318))
        End If
    End Sub

    Private Sub OnDetailsShow(sender As Object, e As EventArgs) Handles FourthOptionButton.CheckedChanged
        If CBool(CallByName(sender, CStr(ExcelTools.ExcelHelper.GetResourceString(321604)), CallType.Get)) Then
            ' This option is the one that enables Frame2; the other three disable it.
            Frame2.Enabled = True
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(549794), CStr(ExcelTools.ExcelHelper.GetResourceString(549342)))
        End If
    End Sub

    Private Sub OnUpDown1Scroll(sender As Object, e As ScrollEventArgs) Handles UpDown1.Scroll
        ' Writing the text raises Edit1.TextChanged. That handler assigns the same value back, so
        ' the round trip settles after one pass.
        Edit1.Text = CStr(UpDown1.Value)
    End Sub

    Private Sub OnUpDown2Scroll(sender As Object, e As ScrollEventArgs) Handles UpDown2.Scroll
        ' Month counterpart of the year sync above.
        Edit2.Text = CStr(UpDown2.Value)
    End Sub

    Private Sub OnDetailsHide(sender As Object, e As EventArgs) Handles RadioOption2.CheckedChanged
        If CBool(CallByName(sender, ResourceStrings.StringTable.GetString(321604), CallType.Get)) Then
            Frame2.Enabled = False
            ' The stored value matches the third branch tested in OnOpenStatementClick's dispatch.
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(549794), ExcelTools.ExcelHelper.GetResourceString(40158))
        End If
    End Sub

    Private Sub OnDetailsReset(sender As Object, e As EventArgs) Handles FirstOptionButton.CheckedChanged
        If CBool(CallByName(sender, CStr(ExcelTools.ExcelHelper.GetResourceString(321604)), CallType.Get)) Then
            Frame2.Enabled = False
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(549794), ResourceStrings.StringTable.GetString(549268))
        End If
    End Sub
End Class
