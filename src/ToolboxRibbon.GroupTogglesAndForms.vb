' Click handlers for ribbon controls in the ToolboxRibbon partial class, in two kinds. The form
' openers check AddInHelpers.GetKeyState(17). A non-negative result opens that handler's own form,
' and a negative one opens a MessageDialog instead. Both paths show the form without blocking
' (Show) and hand it the clicked control's Tag. The group hiders read a registry value whose name
' comes from GetHelperItem(304182) and hide one ribbon group when it equals "1". Every click
' builds a new form instance, so repeated clicks can leave several copies open at once.
Imports Microsoft.Office.Tools.Ribbon
Imports WorkbookHelpers

Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Unlike the other openers, the About form always gets the fixed Tag "1" and never the
    ''' sender's Tag, and it skips the key-state check.
    ''' </summary>
    Private Sub ShowAboutForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim aboutForm As New About
        aboutForm.Tag = "1"
        aboutForm.Show()
    End Sub

    ''' <summary>
    ''' Branch rule shared by every opener below: GetKeyState(17) returning 0 or 1 takes the first
    ''' branch, while a negative value such as -128 takes the MessageDialog branch.
    ''' </summary>
    Private Sub ShowSettingsForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim settingsForm As New ToolboxForm24
            ' sender is typed Object, so .Tag is resolved late-bound at run time, and a sender
            ' with no Tag member would throw MissingMemberException.
            settingsForm.Tag = sender.Tag
            settingsForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub HideGroupByCheck(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Only an exact "1" hides the group; any other value, including an empty one, leaves it
        ' unchanged. The handler never sets Visible back to True. The result is cast to
        ' RibbonGroup, so any other type throws InvalidCastException.
        If AddInHelpers.ReadRegistryValue(CStr(GetHelperItem(304182))) = "1" Then CType(GetCheckGroup(Me), RibbonGroup).Visible = False
    End Sub

    Private Sub OpenWorkbookForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' These visibility changes run before the key-state and workbook checks, so they persist
        ' even when the handler exits early with the error message.
        If Not AddInHelpers.IsInitialized Then
            ZBTS.Visible = False
        Else
            GetWorkbookGroup(Me).Visible = True
        End If
        If AddInHelpers.GetKeyState(17) >= 0 Then
            ' With no open workbook, the handler shows a critical message box and returns before
            ' creating WorkbookForm2.
            If AddInHelpers._excelApp.Workbooks.Count = 0 Then
                MsgBox(GetHelperItem(235806), MsgBoxStyle.Critical, GetHelperItem(1270))
                Exit Sub
            End If
            Dim workbookForm As New WorkbookForm2
            workbookForm.Tag = sender.Tag
            workbookForm.Show()
        Else
            ' This path skips the workbook-count check, so the dialog opens even with no workbook
            ' loaded.
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub HideOutGroup(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.ReadRegistryValue(CStr(GetHelperItem(304182))) = "1" Then CType(GetOutGroup(Me), RibbonGroup).Visible = False
    End Sub

    Private Sub ShowHelpForm2(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim helpForm As New HelpForm2
            helpForm.Tag = sender.Tag
            helpForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub ToggleMainGroup(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' GetMainGroup's result is used directly, with no RibbonGroup cast.
        If AddInHelpers.ReadRegistryValue(CStr(GetHelperItem(304182))) = "1" Then GetMainGroup(Me).Visible = False
    End Sub

    Private Sub ShowReviewForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim reviewForm As New ReviewForm
            reviewForm.Tag = sender.Tag
            reviewForm.Show()
        Else
            Dim dataForm As New MessageDialog
            ' Unlike its siblings, this branch reads the Tag value through a late-bound CallByName
            ' property get, using the member name returned by GetHelperItem(4930).
            dataForm.Tag = CallByName(sender, CStr(GetHelperItem(4930)), CallType.Get)
            dataForm.Show()
        End If
    End Sub

    Private Sub ShowSearchForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim searchForm As New SearchForm
            searchForm.Tag = sender.Tag
            searchForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub ToggleJtGroup(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Same registry rule as above, applied to the group that GetToolGroupA returns.
        If AddInHelpers.ReadRegistryValue(CStr(GetHelperItem(304182))) = "1" Then GetToolGroupA(Me).Visible = False
    End Sub

    Private Sub ToggleGrpQtGroup(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Here the group is the ToolsGroup3 field itself rather than the result of a lookup
        ' helper.
        If AddInHelpers.ReadRegistryValue(CStr(GetHelperItem(304182))) = "1" Then ToolsGroup3.Visible = False
    End Sub

    Private Sub ShowExportForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim exportForm As New ExportForm
            exportForm.Tag = sender.Tag
            exportForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub ShowDetailForm2(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim detailForm As New DetailForm
            detailForm.Tag = sender.Tag
            detailForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub ShowListForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim listForm As New ListForm
            listForm.Tag = sender.Tag
            listForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub ShowImportForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim importForm As New ImportForm
            importForm.Tag = sender.Tag
            importForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub ShowReportForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim reportForm As New ReportForm2
            reportForm.Tag = sender.Tag
            reportForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Behaves the same as ShowMailForm: both open a new PTMail, or a MessageDialog on the negative
    ''' branch.
    ''' </summary>
    Private Sub OpenMailForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim mailForm As New PTMail
            mailForm.Tag = sender.Tag
            mailForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub ShowMailForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim mailForm As New PTMail
            mailForm.Tag = sender.Tag
            mailForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub ShowItemForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            ' This handler opens a FolderForm.
            Dim folderForm As New FolderForm
            folderForm.Tag = sender.Tag
            folderForm.Show()
        Else
            Dim dataForm As New MessageDialog
            dataForm.Tag = sender.Tag
            dataForm.Show()
        End If
    End Sub

    Private Sub ToggleHzGroup(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Same registry rule, hiding the HZgroup field directly.
        If AddInHelpers.ReadRegistryValue(CStr(GetHelperItem(304182))) = "1" Then HZgroup.Visible = False
    End Sub

End Class
