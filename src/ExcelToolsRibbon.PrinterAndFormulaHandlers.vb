' Ribbon click handlers that choose between opening a form, showing a message or writing a formula
' into the active cell. Each handler first calls GetKeyState(17): a result of zero or more runs
' the normal action, and a negative result opens a MessageDialog instead. That dialog's Tag is
' read from the sender by CallByName, using a property name taken from StringLookup. The two
' formula handlers share one path: map the sender's tag to a formula, check the active workbook,
' prepare the active cell, write the formula and call CompleteFormulaEntry.
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Tools

Partial Public Class ExcelToolsRibbon

    Private Sub HandleMainButtonClick(ByVal e As System.Object, ByVal m As _
        Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim o As InfoForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' With no installed printers, the handler shows a message and stops before the
            ' registration check, so no form opens.
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
                MsgBox(StringLookup.S0spXgFNZGA(24318), MsgBoxStyle.Information, StringLookup.S0spXgFNZGA(18102))
                Exit Sub
            End If
            ' An empty RegistrationCode shows ZCTIP modally and returns. InfoForm is reached only
            ' when a code is present.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                Dim y As New ZCTIP
                y.ShowDialog()
                Exit Sub
            End If
            If ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                o = New InfoForm
                o.Show()
            End If
        Else
            x = New MessageDialog
            x.Tag = CallByName(e, StringLookup.S0spXgFNZGA(17908), CallType.Get)
            x.Show()
        End If
    End Sub

    Private Sub HandleToggleButtonClick(ByVal e As System.Object, ByVal m As _
        Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim o As ConfigForm
        Dim x As TagForm
        ' ZBTS.Checked is set to match ToggleState before the key check, so it is synced on both
        ' branches, including when the message box below exits early.
        If ExcelTools.ExcelHelper.ToggleState Then
            ZBTS.Checked = True
        Else
            ZBTS.Checked = False
        End If
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' ConfigForm needs at least one open workbook. With zero workbooks the handler shows a
            ' critical message instead.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringLookup.S0spXgFNZGA(18056), MsgBoxStyle.Critical, StringLookup.S0spXgFNZGA(18102))
                Exit Sub
            End If
            o = New ConfigForm
            o.Show()
        Else
            x = New MessageDialog
            x.Tag = CallByName(e, StringLookup.S0spXgFNZGA(17908), CallType.Get)
            x.Show()
        End If
    End Sub

    Private Sub HandleTagFormClick(ByVal e As System.Object, ByVal m As _
        Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim o As DetailForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            o = New DetailForm
            o.Show()
        Else
            x = New MessageDialog
            x.Tag = CallByName(e, StringLookup.S0spXgFNZGA(17908), CallType.Get)
            x.Show()
        End If
    End Sub

    Private Sub HandleDetailButtonClick(ByVal e As System.Object, ByVal m As _
        Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim o As PreviewForm
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            o = New PreviewForm
            ' PreviewForm reads its Tag through lookup 17908, while the dialog branch below uses
            ' lookup 24908, so the two branches read different sender properties.
            o.Tag = CallByName(e, StringLookup.S0spXgFNZGA(17908), CallType.Get)
            o.Show()
        Else
            x = New MessageDialog
            x.Tag = CallByName(e, StringLookup.S0spXgFNZGA(24908), CallType.Get)
            x.Show()
        End If
    End Sub

    Private Sub HandleWriteFormulaClick(ByVal e As System.Object, ByVal m As _
        Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim o As String
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            o = ""
            ' Only two tag values give a formula. Any other value leaves o empty, and the handler
            ' then does nothing at all.
            Dim tagValue As Object = CallByName(e, StringLookup.S0spXgFNZGA(17908), CallType.Get)
            If tagValue = StringLookup.S0spXgFNZGA(11864) Then
                o = StringLookup.S0spXgFNZGA(24920)
            ElseIf tagValue = StringLookup.S0spXgFNZGA(11964) Then
                o = StringLookup.S0spXgFNZGA(25178)
            End If
            If o <> "" Then
                ' OrElse keeps FullName from being read when no workbook is active. InStr with
                ' CompareMethod.Binary is case-sensitive, so the path must contain the lookup text
                ' with exact casing.
                If ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook Is Nothing OrElse InStr(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.FullName, StringLookup.S0spXgFNZGA(22758), CompareMethod.Binary) = 0 Then
                    MsgBox(StringLookup.S0spXgFNZGA(25292), MsgBoxStyle.Information, StringLookup.S0spXgFNZGA(18102))
                    Exit Sub
                End If
                Dim y As Microsoft.Office.Interop.Excel.Range = ExcelTools.ExcelHelper.ExcelApp.ActiveCell
                ' The active cell goes through RangeHelper.TAvjmf5B4D before the formula is
                ' assigned. The formula write and CompleteFormulaEntry run only after this step.
                RangeHelper.TAvjmf5B4D(y)
                y.Formula = o
                CompleteFormulaEntry(StringLookup.S0spXgFNZGA(25310))
            End If
        Else
            x = New MessageDialog
            x.Tag = CallByName(e, StringLookup.S0spXgFNZGA(24908), CallType.Get)
            x.Show()
        End If
    End Sub

    Private Sub HandleWriteFormulaAltClick(ByVal e As System.Object, ByVal m As _
        Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim o As String
        Dim x As TagForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            o = ""
            Dim tagValue As Object = CallByName(e, StringLookup.S0spXgFNZGA(17908), CallType.Get)
            ' This follows HandleWriteFormulaClick step for step. The only difference is the
            ' second tag, which maps to lookup 25332 instead of 25178.
            If tagValue = StringLookup.S0spXgFNZGA(11864) Then
                o = StringLookup.S0spXgFNZGA(24920)
            ElseIf tagValue = StringLookup.S0spXgFNZGA(11964) Then
                o = StringLookup.S0spXgFNZGA(25332)
            End If
            If o <> "" Then
                If ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook Is Nothing OrElse InStr(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.FullName, StringLookup.S0spXgFNZGA(22758), CompareMethod.Binary) = 0 Then
                    MsgBox(StringLookup.S0spXgFNZGA(25292), MsgBoxStyle.Information, StringLookup.S0spXgFNZGA(18102))
                    Exit Sub
                End If
                Dim y As Microsoft.Office.Interop.Excel.Range = ExcelTools.ExcelHelper.ExcelApp.ActiveCell
                ' The steps match the other handler: prepare the cell, assign the formula, then
                ' call CompleteFormulaEntry with the same lookup 25310.
                RangeHelper.TAvjmf5B4D(y)
                y.Formula = o
                CompleteFormulaEntry(StringLookup.S0spXgFNZGA(25310))
            End If
        Else
            x = New MessageDialog
            x.Tag = CallByName(e, StringLookup.S0spXgFNZGA(24908), CallType.Get)
            x.Show()
        End If
    End Sub

End Class
