' Out of the build: the handlers of ExcelToolboxRibbon.SavePathRefresh.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.SavePathRefresh.vb once they compile.
Imports Microsoft.Office.Interop
Imports Office = Microsoft.Office.Core
Imports Microsoft.Office.Tools.Ribbon
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports EXCEL必备工具箱.ExcelToolboxRibbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' Three checks run in order, and each exits early when it fails. First, a negative key state
    ''' opens MessageDialog. Next, if no workbook is open, a Critical box reports there is no table
    ''' to process. Then, if RegisteredUser is empty, ZCTIP opens modally. SelectionForm is created
    ''' only when all three checks pass.
    ''' </summary>
    Private Sub OnSelectionButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles QuickSortButton.Click
        ' The guard here is written in the inverse form. A negative result opens MessageDialog and
        ' exits with Exit Sub, so the rest of the method runs only when the result is zero or
        ' more.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f3 As New MessageDialog With {.Tag = b.Tag}
            f3.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox("没有要处理的表格，操作停止", MsgBoxStyle.Critical, "提示")
            Exit Sub
        End If
        ' When RegisteredUser is empty, ShowDialog blocks until ZCTIP closes. The handler then
        ' exits without opening the tool.
        If ExcelTools.ExcelHelper.RegisteredUser = "" Then
            Dim f As New ZCTIP
            f.ShowDialog()
            Exit Sub
        End If
        Dim f2 As New SelectionForm With {.Tag = b.Tag}
        f2.Show()
        f2.Show()
    End Sub

    Private Sub OnTextEntryClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f2 As New MessageDialog() With {.Tag = b.Tag}
            f2.Show()
            Exit Sub
        End If
        Dim myfrm As New TextEntryForm With {.Tag = b.Tag}
        myfrm.Show()
        ' Show does not wait for the form to close. Text1 is therefore read as it stands just
        ' after the form opens, before the user can change anything in it.
        Clipboard.SetText(myfrm.Text1)
    End Sub

    Private Sub OnListButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles QuinaryButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f2 As New MessageDialog With {.Tag = b.Tag}
            f2.Show()
            Exit Sub
        End If

        Dim f As New ListForm3 With {.Tag = b.Tag}
        f.Show()

    End Sub

    Private Sub OnMessageButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog With {.Tag = b.Tag}
            f.Show()
            Exit Sub
        End If
        Dim f2 As New MessageForm With {.Tag = b.Tag}
        f2.Show()
    End Sub

    Private Sub OnDetailButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog With {.Tag = b.Tag}
            f.Show()
            Exit Sub
        End If
        ' The membership gate applies only when RequiresVip is true. If IsVip() returns True,
        ' control falls through the empty Then branch to DetailForm2. Otherwise a membership
        ' message appears and the handler exits.
        If ExcelTools.ExcelHelper.RequiresVip Then
            If ExcelTools.ExcelHelper.IsVip() = True Then
            Else
                MsgBox("请联系购买小飞工具箱会员，解锁完整版功能", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
        End If
        Dim f2 As New DetailForm2 With {.Tag = b.Tag}
        f2.Show()

    End Sub

    Private Sub OnSetupButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles PrimarySplitButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog With {.Tag = b.Tag}
            f.Show()
            Exit Sub
        End If

        Dim f2 As New SetupForm With {.Tag = b.Tag}
        f2.Show()

    End Sub

    Private Sub OnPathButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles SenaryButton.Click
        Dim f As String

        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f2 As New MessageDialog With {.Tag = b.Tag}
            f2.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox("没有要处理的表格，操作停止", MsgBoxStyle.Critical, "提示")
            Exit Sub
        End If
        ' Each of the two settings is read, given a default when empty, and written back. The
        ' save-path setting defaults to the prompt text "请设置eelbx附加路径". The path setting defaults
        ' to ".\附加文件夹". For example, on a first run with neither setting stored, both defaults are
        ' written. A later run finds both values set and writes them back unchanged. Either way,
        ' both settings hold non-empty text before BatchZip.ExcelAddComments is called.
        f = ExcelTools.ExcelHelper.ReadSetting("eelbx附加保存路径")
        If f = "" Then
            f = "请设置eelbx附加路径"
        End If
        ExcelTools.ExcelHelper.WriteSetting("eelbx附加保存路径", f)
        f = ""
        f = ExcelTools.ExcelHelper.ReadSetting("eelbx附加路径")
        If f = "" Then
            f = ".\附加文件夹"
        End If
        ExcelTools.ExcelHelper.WriteSetting("eelbx附加路径", f)

        ' ExcelAddComments is called with no arguments, and only after both settings have been
        ' written.
        BatchZip.ExcelAddComments()

    End Sub

    ''' <summary>
    ''' Unlike OnSetupButtonClick, this handler also requires an open workbook. It creates SetupForm
    ''' without passing the sender's Tag.
    ''' </summary>
    Private Sub OnSetupDialogClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles OctonaryButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f2 As New MessageDialog With {.Tag = b.Tag}
            f2.Show()
            Exit Sub
        End If
        If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
            MsgBox("没有要处理的表格，操作停止", MsgBoxStyle.Critical, "提示")
            Exit Sub
        End If
        Dim f As New SetupForm
        f.Show()
    End Sub

    Private Sub OnConfigButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog With {.Tag = b.Tag}
            f.Show()
            Exit Sub
        End If
        ' ConfigForm uses only the key-state guard; no workbook or registration check is made.
        Dim f2 As New ConfigForm With {.Tag = b.Tag}
        f2.Show()
    End Sub

    Private Sub OnMailSetupClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog With {.Tag = b.Tag}
            f.Show()
            Exit Sub
        End If
        ' MailSetup opens with the sender's Tag behind the same single guard as ConfigForm.
        Dim f2 As New MailSetup With {.Tag = b.Tag}
        f2.Show()
    End Sub

    Private Sub OnPreviewButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog With {.Tag = b.Tag}
            f.Show()
            Exit Sub
        End If
        Dim f2 As New PreviewForm2 With {.Tag = b.Tag}
        f2.Show()
    End Sub

    Private Sub OnMailButtonClick(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim f As New MessageDialog With {.Tag = b.Tag}
            f.Show()
            Exit Sub
        End If
        ' PTMail is opened here behind the inverse guard. The mail handlers in the group-hiding
        ' part open the same form behind the if/else form of the test.
        Dim f2 As New PTMail With {.Tag = b.Tag}
        f2.Show()
    End Sub
End Class
