' Fills a picked Excel range with randomly built name strings and keeps a few form settings.
' Either tab's pick button hides the form, takes a range through Excel's reference input box and
' stores it in _selectedRange, which generation requires. QdButton builds each candidate from a
' surname, a middle part and a last part drawn from resource pools chosen by XM_Male and
' XM_female. It repeats until it has one result per cell or runs out of attempts, then backs up
' the range, writes the results and closes. Changing tabs saves the selected tab index as a
' setting.
Imports Microsoft.Office.Interop.Excel
Partial Public Class ToolboxForm24
    Inherits System.Windows.Forms.Form

    Friend WithEvents ZjmCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents XinComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents XM_ZDXing As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Set only by HandleHelperObject; generation refuses to run while it is Nothing.
    ''' </summary>
    Private _selectedRange As Range
    ''' <summary>
    ''' While True, the tab and XM_ZDXing handlers return without acting.
    ''' </summary>
    Private _isCancelled As Boolean
    ''' <summary>
    ''' Surname source used whenever XinComboBox is disabled or blank.
    ''' </summary>
    Private _candidateItems() As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If _isCancelled = True Then Exit Sub
        ' Stores the tab index as text so it can be saved as a setting.
        ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(342610), CStr(TabControl1.SelectedIndex))
    End Sub

    Private Sub CloseForm(sender As Object, e As EventArgs) Handles XM_exit.Click
        Me.Close()
    End Sub

    Private Sub HandleRefreshClick(sender As Object, e As EventArgs) Handles SJS_Button1.Click
        ' Both pick buttons call the same picker; the tab that is open decides which text box
        ' shows the address.
        HandleHelperObject(Me)
    End Sub

    Private Sub SyncFirstTextOnScroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles VScroll1.Scroll
        ' Mirrors the scroll position into its text box as a number.
        SJS_Text1.Text = CStr(VScroll1.Value)
    End Sub

    Private Sub SyncSecondTextOnScroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles VScroll2.Scroll
        SJS_Text2.Text = CStr(VScroll2.Value)
    End Sub

    Private Sub CancelAndClose(sender As Object, e As EventArgs) Handles SJS_Button3.Click
        Me.Close()
    End Sub

    Private Sub HandleRefreshButton(sender As Object, e As EventArgs) Handles XM_Button1.Click
        HandleHelperObject(Me)
    End Sub

    Private Sub GenerateAndExportRows(sender As Object, e As EventArgs) Handles QdButton.Click
        Try
            Dim maleChars As String = CStr(GetResourceObject(342756))
            Dim maleNames As String = ResourceLoader.StringResources.GetString(343692)
            Dim femaleChars As String = CStr(GetResourceObject(351308))
            Dim femaleNames As String = ResourceLoader.StringResources.GetString(352244)
            Dim isMale As Boolean = XM_Male.Checked
            Dim isFemale As Boolean = XM_female.Checked
            Dim noDuplicates As Boolean = AcceptCheckBox.Checked
            Dim twoChars As Boolean = False
            Dim useList As Boolean = False

            ' At least one of XM_Male or XM_female must be checked, or no character pool can be
            ' chosen.
            If Not isMale AndAlso Not isFemale Then
                MsgBox(ResourceLoader.StringResources.GetString(359446), MsgBoxStyle.Critical, GetResourceObject(3290))
                Exit Sub
            End If
            If _selectedRange Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(359486), MsgBoxStyle.Critical, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            ' Ensures Excel has a workbook open before the range's sheet is activated.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                ExcelTools.ExcelHelper.ExcelApp.Workbooks.Add()
            End If

            ' Range.Select fails on a sheet that is not active, so the workbook and sheet are
            ' activated first; DoEvents then lets Excel process the change.
            Dim sheet As Worksheet = CType(_selectedRange.Parent, Worksheet)
            CType(sheet.Parent, Workbook).Activate()
            sheet.Activate()
            _selectedRange.Select()
            System.Windows.Forms.Application.DoEvents()

            Dim cellCount As Long = ExcelTools.ExcelHelper.CountRangeCells(_selectedRange)
            ' Above 10000 cells the user must confirm; the prompt includes the count.
            If cellCount > 10000 Then
                If MsgBox(ResourceLoader.StringResources.GetString(47432) & cellCount, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, GetResourceObject(3290)) = MsgBoxResult.No Then Exit Sub
            End If

            Dim results As New List(Of String)
            Dim pool As String = ""
            Dim poolLength As Integer = 0
            Dim randomizer As New Random()
            Dim surname As String = ""
            Dim middle As String = ""
            Dim last As String = ""
            Dim candidate As String = ""
            Dim attempt As Integer = 0

            Do
                attempt += 1

                ' XM_ZDXing enables XinComboBox, so a fixed surname applies only while that box is
                ' checked.
                If XinComboBox.Enabled AndAlso Trim(XinComboBox.Text) <> "" Then
                    surname = Trim(XinComboBox.Text)
                Else
                    surname = _candidateItems(randomizer.Next(0, _candidateItems.Count()))
                End If

                ' With both boxes checked, Next(1, 3) returns 1 or 2, so each attempt picks a pool
                ' with even odds.
                If isMale AndAlso isFemale Then
                    If randomizer.Next(1, 3) = 1 Then
                        pool = maleChars
                    Else
                        pool = femaleChars
                    End If
                Else
                    If isMale Then pool = maleChars
                    If isFemale Then pool = femaleChars
                End If
                poolLength = Len(pool)

                ' Next(1, 13) yields 1 to 12, so values 1 to 3 give a single-character form in
                ' about 25% of attempts; ZjmCheckBox overrides this and always uses two.
                If randomizer.Next(1, 13) <= 3 Then
                    twoChars = False
                Else
                    twoChars = True
                End If
                If ZjmCheckBox.Checked Then twoChars = True

                If twoChars Then
                    middle = surname
                    ' Redraws until the middle character differs from the surname. A surname
                    ' longer than one character can never equal a single character, so one draw is
                    ' enough.
                    Do While middle = surname
                        ' Next(1, poolLength + 1) gives 1 to poolLength, which matches the 1-based
                        ' position that Mid expects.
                        middle = Mid(pool, randomizer.Next(1, poolLength + 1), 1)
                    Loop
                Else
                    ' A one-character surname gets a filler from resources; longer surnames get
                    ' none.
                    middle = CStr(IIf(Len(surname) = 1, GetResourceObject(21086), ""))
                End If

                last = Mid(pool, randomizer.Next(1, poolLength + 1), 1)
                candidate = surname & middle & last

                If randomizer.Next(1, 3) = 1 Then
                    useList = True
                Else
                    useList = False
                End If

                ' When the middle part is not blank, about half of attempts replace middle and
                ' last with one whole entry from a comma-separated list.
                If Trim(middle) <> "" AndAlso useList Then
                    If isMale AndAlso isFemale Then
                        If randomizer.Next(1, 3) = 1 Then
                            pool = maleNames
                        Else
                            pool = femaleNames
                        End If
                    Else
                        If isMale Then pool = maleNames
                        If isFemale Then pool = femaleNames
                    End If
                    Dim parts() As String = pool.Split(","c)
                    ' Next(1, n + 1) - 1 yields 0 to n-1. For example, with 4 entries it picks
                    ' index 0 to 3.
                    last = parts(randomizer.Next(1, parts.Length + 1) - 1)
                    candidate = surname & last
                End If

                If noDuplicates Then
                    ' Contains scans the whole list, so with duplicates excluded each attempt
                    ' costs more as results grow.
                    If Not results.Contains(candidate) Then results.Add(candidate)
                Else
                    results.Add(candidate)
                End If

                ' The loop stops at one result per cell. Otherwise it ends after 2,000,001
                ' attempts, which can leave fewer results than cells.
                If results.Count = cellCount Then Exit Do
            Loop While attempt <= 2000000

            Dim writeIndex As Integer = 0
            If results.Count > 0 Then
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                ' The cells are backed up before any write, and screen updating is suspended
                ' during the loop.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(_selectedRange, 0)
                For Each cell As Range In _selectedRange
                    cell.Value = results(writeIndex)
                    writeIndex += 1
                    ' With fewer results than cells, writing stops after the last result and the
                    ' remaining cells keep their values.
                    If writeIndex >= results.Count Then Exit For
                Next
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                ExcelTools.ExcelHelper.ShowMessage(ResourceLoader.StringResources.GetString(359534))
            End If
            Me.Close()
        Catch ex As Exception
            ' Any failure, including a COM error from Excel, ends in the shared error message.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>The range the jobs fill: picked on the sheet while the form steps aside, and shown
    ''' beside the button of the open tab; a cancelled pick keeps the range there was.</summary>
    Private Sub HandleHelperObject(ByVal form As ToolboxForm24)
        ' The form is hidden so the user can select cells on the sheet. Type:=8 makes InputBox
        ' return a Range, or False on cancel, which the TypeOf test filters out.
        form.Hide()
        Dim picked As Object = ExcelTools.ExcelHelper.ExcelApp.InputBox("", Type:=8)
        form.Show()
        If TypeOf picked Is Range Then
            _selectedRange = CType(picked, Range)
            Dim box As System.Windows.Forms.TextBox = If(TabControl1.SelectedTab Is TabPage2, XM_TextBox1, SJS_TextBox1)
            ' Address(False, False) gives a relative reference without dollar signs, such as
            ' B2:C5.
            box.Text = _selectedRange.Address(False, False)
        End If
    End Sub

    Private Sub XM_ZDXing_CheckedChanged(sender As Object, e As EventArgs) Handles XM_ZDXing.CheckedChanged
        If _isCancelled = True Then Exit Sub
        XinComboBox.Enabled = XM_ZDXing.Checked
    End Sub
End Class
