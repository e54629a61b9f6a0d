' Handles the toolbox form's menu and tab events. It saves the selected tab's caption as a
' setting, builds a new workbook of text and formatting, shows information boxes, closes the form,
' and enables option groups to match their checkboxes. The handlers share the _stateValue flag,
' and some act only while it is False. All captions, cell addresses and messages are looked up by
' numeric id through ResourceStrings.StringTable.GetString or GetLocalizedText. Workbook creation
' needs ExcelHelper.ExcelApp to hold a live Excel instance.
Imports Excel = Microsoft.Office.Interop.Excel
Imports ExcelTools

Partial Public Class ToolboxForm2
    Inherits System.Windows.Forms.Form

    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label

    ''' <summary>
    ''' Writes the current tab's Text under a setting key only while _stateValue is False, so tab
    ''' changes made while the flag is True are not stored.
    ''' </summary>
    Private Sub OnTabPageShown(ByVal sender As Object, ByVal e As EventArgs)
        If _stateValue = False Then
            ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(429248), TabControl1.SelectedTab.Text)
        End If
    End Sub

    ''' <summary>
    ''' Adds a workbook and fills its active sheet. Each Range call takes its address from one
    ''' string id and its value from another.
    ''' </summary>
    Private Sub CreateReportWorkbook(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Screen updating stays off while the cells are written and is turned back on at the
            ' end of the Try block.
            ExcelHelper.ExcelApp.ScreenUpdating = False
            ExcelHelper.ExcelApp.Workbooks.Add()
            ' Workbooks.Add makes the new workbook active, so ActiveSheet is a sheet of that
            ' workbook and not of the one the user had open.
            Dim sheet As Excel.Worksheet = CType(ExcelHelper.ExcelApp.ActiveSheet, Excel.Worksheet)
            sheet.Range(ResourceStrings.StringTable.GetString(8260)).Value = GetLocalizedText(429452)
            sheet.Range(ResourceStrings.StringTable.GetString(28516)).Value = ResourceStrings.StringTable.GetString(429474)
            sheet.Range(GetLocalizedText(8166)).Value = ResourceStrings.StringTable.GetString(429484)
            sheet.Range(ResourceStrings.StringTable.GetString(7818)).Value = GetLocalizedText(429494)
            sheet.Range(ResourceStrings.StringTable.GetString(8512)).Value = GetLocalizedText(429504)
            sheet.Range(GetLocalizedText(8738)).Value = GetLocalizedText(429474)
            sheet.Range(ResourceStrings.StringTable.GetString(8964)).Value = ResourceStrings.StringTable.GetString(429634)
            sheet.Range(ResourceStrings.StringTable.GetString(9190)).Value = GetLocalizedText(429644)
            sheet.Range(ResourceStrings.StringTable.GetString(28674)).Value = ResourceStrings.StringTable.GetString(429654)
            sheet.Range(GetLocalizedText(28712)).Value = GetLocalizedText(429484)
            sheet.Range(GetLocalizedText(28750)).Value = ResourceStrings.StringTable.GetString(429664)
            sheet.Range(ResourceStrings.StringTable.GetString(28790)).Value = ResourceStrings.StringTable.GetString(429674)
            sheet.Range(ResourceStrings.StringTable.GetString(28824)).Value = GetLocalizedText(429684)
            sheet.Range(ResourceStrings.StringTable.GetString(28858)).Value = ResourceStrings.StringTable.GetString(429494)
            sheet.Range(GetLocalizedText(28894)).Value = ResourceStrings.StringTable.GetString(429694)
            sheet.Range(ResourceStrings.StringTable.GetString(32658)).Value = ResourceStrings.StringTable.GetString(429704)
            sheet.Range(GetLocalizedText(32872)).Value = ResourceStrings.StringTable.GetString(429714)
            sheet.Range(GetLocalizedText(33300)).Value = GetLocalizedText(20602)
            sheet.Range(ResourceStrings.StringTable.GetString(33514)).Value = GetLocalizedText(429724)
            sheet.Range(ResourceStrings.StringTable.GetString(116726)).Value = GetLocalizedText(429798)
            ' Bold, fill and font colours are applied only after all values are written.
            ' ColorIndex 19 picks an entry from the workbook's colour palette.
            sheet.Range(ResourceStrings.StringTable.GetString(429868)).Font.Bold = True
            sheet.Range(GetLocalizedText(429892)).Interior.ColorIndex = 19
            ' Uses the same address id as the first value written, so that cell also gets a font
            ' colour.
            sheet.Range(ResourceStrings.StringTable.GetString(8260)).Font.Color = -16776961
            sheet.Range(GetLocalizedText(429940)).Font.Color = -6279056
            ' The active window is the new workbook's window, so gridlines are hidden only there.
            ExcelHelper.ExcelApp.ActiveWindow.DisplayGridlines = False
            ExcelHelper.ExcelApp.ScreenUpdating = True
        Catch ex As Exception
            ' Any failure while building the workbook ends in ExcelHelper.MsgErr, and the
            ' exception itself is not used.
            ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Close the form, like the other handlers below whose whole body is Me.Close().
    ''' </summary>
    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only checks JGH_cTC while _stateValue is False. It never unchecks it.
    ''' </summary>
    Private Sub OnShowGridClick(ByVal sender As Object, ByVal e As EventArgs)
        If _stateValue = False Then
            JGH_cTC.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps JGH_Grp1 enabled exactly while JGH_cTC is checked.
    ''' </summary>
    Private Sub OnToggleOptionsClick(ByVal sender As Object, ByVal e As EventArgs)
        If JGH_cTC.Checked Then
            JGH_Grp1.Enabled = True
        Else
            JGH_Grp1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The information boxes share title id 3290. OnAboutClick and OnVersionClick fetch it through
    ''' GetLocalizedText, the others through StringTable directly.
    ''' </summary>
    Private Sub OnInstructionsClick(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(430028), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
    End Sub

    Private Sub OnCloseMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub OnAboutClick(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(430266), MsgBoxStyle.Information, GetLocalizedText(3290))
    End Sub

    Private Sub OnHideFormClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub OnContactClick(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox(ResourceStrings.StringTable.GetString(430718), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
    End Sub

    Private Sub OnDismissClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub OnMinimizeClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub OnVersionClick(ByVal sender As Object, ByVal e As EventArgs)
        MsgBox(GetLocalizedText(430996), MsgBoxStyle.Information, GetLocalizedText(3290))
    End Sub

    ''' <summary>
    ''' Same pattern as OnToggleOptionsClick: ZD_Grp1 is enabled exactly while ZD_cTC is checked.
    ''' </summary>
    Private Sub OnRangeToggleClick(ByVal sender As Object, ByVal e As EventArgs)
        If ZD_cTC.Checked Then
            ZD_Grp1.Enabled = True
        Else
            ZD_Grp1.Enabled = False
        End If
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

End Class
