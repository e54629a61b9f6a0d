' Event handlers for a toolbox dialog that keep its option controls consistent and let the user
' pick a worksheet range in Excel. Radio selections enable or disable dependent controls and move
' the choice off an option that becomes unavailable. Several handlers return at once while
' _skipInit is set, so setting it during setup suppresses their side effects. The range picker
' hides the form, reads a range through Excel's InputBox, checks its size, and stores its sheet
' and address. Messages and prompts are fetched through LookupString by numeric id.
Imports Excel = Microsoft.Office.Interop.Excel

Partial Class ExcelToolboxForm12
    Inherits System.Windows.Forms.Form

    Private Sub OnFormClosing(ByVal a As Object, ByVal b As EventArgs)

        Me.Close()

    End Sub

    Private Sub OnHelpClick(ByVal a As Object, ByVal b As EventArgs)

        ExcelTools.ExcelHelper.ShowHelp(Me)

    End Sub

    Private Sub OnRunClick(ByVal a As Object, ByVal b As EventArgs)

        If _skipInit Then
            Exit Sub
        End If
        ' Persists the selected tab index as a string setting, so the index 2 is written as "2".
        ExcelTools.ExcelHelper.WriteSetting(LookupString(482960), CStr(SSTab1.SelectedIndex))

    End Sub

    Private Sub OnSelectionChanged(ByVal a As Object, ByVal b As EventArgs)

        If RadioFold.Checked Then
            CreateLogCheck.Enabled = True
        Else
            CreateLogCheck.Enabled = False
        End If

        If RadioOnly.Checked Then
            StatusLabel.Text = ""
            Option3.Enabled = True
        Else
            StatusLabel.Text = LookupString(484566)
            Option3.Enabled = False
            ' When Option3 becomes disabled while checked, the selection moves to Option1 so a
            ' disabled option is never left chosen.
            If Option3.Checked Then
                Option1.Checked = True
            End If
        End If

    End Sub

    Private Sub OnApplyClick(ByVal a As Object, ByVal b As EventArgs)

        Try
            StatusLabel.Text = ""
            If Not RadioOnly.Checked Then
                If SecondModeRadio.Checked Then
                    StatusLabel.Text = LookupString(484566)
                End If
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

    Private Sub OnSpareClick(ByVal a As Object, ByVal b As EventArgs)
    End Sub

    Private Sub OnCheckFileClick(ByVal a As Object, ByVal b As EventArgs)

        ' The loop body always exits after one pass, so this acts as an If: any non-empty sheet
        ' name checks Achk.
        While SheetNameBox.Text <> ""
            Achk.Checked = True
            Exit While
        End While

    End Sub

    Private Sub OnOption4Enable(ByVal a As Object, ByVal b As EventArgs)

        ' The loop exits the sub on its first pass, acting as a guard while _skipInit is true.
        While _skipInit
            Exit Sub
        End While
        Option4.Checked = True

    End Sub

    Private Sub OnOption5Enable(ByVal a As Object, ByVal b As EventArgs)

        While _skipInit
            Exit Sub
        End While
        Option5.Checked = True

    End Sub

    Private Sub OnOption5Check(ByVal a As Object, ByVal b As EventArgs)

        While _skipInit
            Exit Sub
        End While
        ' Option5 is checked only when SHtext holds text.
        While SHtext.Text = ""
            Exit Sub
        End While
        Option5.Checked = True

    End Sub

    Private Sub OnOption6Enable(ByVal a As Object, ByVal b As EventArgs)

        While _skipInit
            Exit Sub
        End While
        Option6.Checked = True

    End Sub

    Private Sub OnSelectRangeClick(ByVal a As Object, ByVal b As EventArgs)

        Try
            Me.Hide()
            ' Type 8 makes Excel's InputBox return a Range reference, and a result whose type name
            ' doesn't match the looked-up string leaves early with the form shown again.
            Dim h As Object = ExcelTools.ExcelHelper.ExcelApp.InputBox(LookupString(474090), LookupString(3290), TargetPathBox.Text, , , , , 8)

            If TypeName(h) <> LookupString(3388) Then
                Me.Show()
                Exit Sub
            End If

            Dim selection As Excel.Range = CType(h, Excel.Range)

            If selection IsNot Nothing Then
                ' Only the first area of a multi-area selection is used, so "A1:B5,D1:D3" keeps
                ' A1:B5.
                selection = selection.Areas(1)

                If selection.Columns.Count < 2 Then
                    MsgBox(LookupString(171140), MsgBoxStyle.Information, LookupString(3290))
                    Me.Show()
                    Exit Sub
                End If

                ' A selection of 100001 rows is rejected, while one of exactly 100000 rows passes.
                If selection.Rows.Count > 100000 Then
                    MsgBox(LookupString(483426), MsgBoxStyle.Information, LookupString(3290))
                    Me.Show()
                    Exit Sub
                End If

                ' The range's Parent is its worksheet. The address is stored in relative A1 form,
                ' so $A$1:$B$5 becomes A1:B5.
                _excelSheet = CType(selection.Parent, Excel.Worksheet)
                NameFilterBox.Text = selection.Address(False, False, Excel.XlReferenceStyle.xlA1)
                Me.Show()
            End If

            Me.Show()

        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

    Friend Shared Function LookupString(ByVal id As Integer) As String
        Return ResourceStrings.StringTable.MNqA3mNKj59(id)
    End Function
End Class
