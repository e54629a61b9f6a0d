' Out of the build: the handlers of ExcelToolboxRibbon.ChineseCapitalFormat.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.ChineseCapitalFormat.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon
Imports StringResources

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' The feature level is checked first. Then at least one workbook must be open before
    ''' DetailForm is created; with zero workbooks it shows the critical message and returns without
    ''' opening a window.
    ''' </summary>
    Private Sub OpenItemClick(sender As Object, e As RibbonControlEventArgs)
        ' Below this feature level, the button opens the info window with the same Tag instead of
        ' the tool.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim content As New MessageDialog
            content.Tag = sender.Tag
            content.Show()
            Exit Sub
        End If
        ' The Try covers only the workbook check and the form creation. Any exception there
        ' becomes an information box showing the exception's own message.
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox(StringLookup.GetString(245714), MsgBoxStyle.Critical, StringLookup.GetString(1158))
                Exit Sub
            End If
            Dim detail As New DetailForm With {.Tag = sender.Tag}
            detail.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, StringLookup.GetString(1158))
        End Try
    End Sub

    ''' <summary>
    ''' From here on the handlers have no workbook check and no Try. They open their window even
    ''' when no workbook is open, and an exception from the form's constructor or Show leaves the
    ''' handler.
    ''' </summary>
    Private Sub ShowDetailClick(sender As Object, e As RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim content As New MessageDialog
            content.Tag = sender.Tag
            content.Show()
            Exit Sub
        End If
        Dim item As New ItemForm With {.Tag = sender.Tag}
        ' GetTransformInstance is called with the new form and this ribbon before Show, so it runs
        ' before the window appears.
        GetTransformInstance(item, Me)
        item.Show()
    End Sub

    Private Sub ShowSelectionClick(sender As Object, e As RibbonControlEventArgs) Handles SecondButton2.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim content As New MessageDialog
            content.Tag = sender.Tag
            content.Show()
            Exit Sub
        End If
        Dim selection As New SelectionForm With {.Tag = sender.Tag}
        selection.Show()
    End Sub

    ''' <summary>
    ''' Show is modeless, so each click opens another SummaryForm beside any that are already open.
    ''' </summary>
    Private Sub ShowSummaryClick(sender As Object, e As RibbonControlEventArgs) Handles FirstButton2.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim content As New MessageDialog
            content.Tag = sender.Tag
            content.Show()
            Exit Sub
        End If
        Dim summary As New SummaryForm
        summary.Tag = sender.Tag
        summary.Show()
    End Sub

    Private Sub ShowListClick(sender As Object, e As RibbonControlEventArgs) Handles FifthButton2.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim content As New MessageDialog With {.Tag = sender.Tag}
            content.Show()
            Exit Sub
        End If
        Dim list As New ListForm
        list.Tag = sender.Tag
        list.Show()
    End Sub
End Class
