' Handlers for a toolbox window that works with Excel through ExcelTools.ExcelHelper. On load, the
' form sets its owner, deletes the file at _cachedValue if one exists, runs a file check and turns
' IME off. The install handler makes sure Excel is running, starting it if needed. It then
' replaces a standard VBA module in the active workbook with one loaded from a path built from
' _cachedValue. Link and button handlers launch external commands, show help, open a comparison
' form or close the window.
Imports System.IO

Partial Public Class ToolboxForm16
    Inherits Form

    Public WithEvents Label18 As Label
    Friend WithEvents LinkLabel10 As LinkLabel
    Public WithEvents Label51 As Label

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Any failure in this outer block skips the remaining setup and shows the helper's
            ' general error message.
            Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
            ' The delete has its own Try, so a locked or missing file does not stop the file check
            ' or the IME setting.
            Try
                If File.Exists(_cachedValue) Then
                    File.Delete(_cachedValue)
                End If
            Catch ex As Exception
            End Try
            If Not ExcelTools.ExcelHelper.CheckFile("") Then
                MsgBox("", MsgBoxStyle.Critical, "")
            End If
            Me.ImeMode = ImeMode.Off
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub ShowMainMenu(sender As Object, e As EventArgs) Handles Command12.Click
        Me.Close()
    End Sub

    Private Sub OpenHelpDocument(sender As Object, e As EventArgs) Handles LinkLabel52.Click
        ' Shell returns as soon as the process starts, leaving it minimized with focus.
        Shell("", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub OpenReadmeFile(sender As Object, e As EventArgs) Handles LinkLabel62.Click
        Shell("", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub InstallVbaModule(sender As Object, e As EventArgs) Handles Command22.Click
        Dim g As String
        Dim m As Object, n As Object
        Dim r As Integer
        Try
            ' This is recorded before any launch, so the check further down knows whether this
            ' handler started Excel.
            Dim excelRunning As Boolean = ExcelTools.ExcelHelper.CheckExcelApp()
            If Not excelRunning Then
                ' The form stays hidden while Excel starts and reappears only if Excel still
                ' cannot be found.
                Me.Hide()
                ExcelTools.ExcelHelper.StartExcelApp(True)
                If Not ExcelTools.ExcelHelper.CheckExcelApp() Then
                    MsgBox("", MsgBoxStyle.Information, "")
                    Me.Show()
                    Exit Sub
                End If
            End If
            g = _cachedValue & ""
            m = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.VBProject.VBComponents
            ' VBComponents is 1-based, and type 1 is a standard module. The loop removes at most
            ' one matching module and stops at once, because removal shifts the remaining indices.
            For r = 1 To m.Count
                If m(r).Type = 1 Then
                    If m(r).Name = "" Then
                        m.Remove(VBComponent:=m.Item(r))
                        Exit For
                    End If
                End If
            Next
            ' Add(1) creates a new standard module, which is then renamed and filled from file g.
            n = m.Add(1)
            n.Name = ""
            n.CodeModule.AddFromFile(g)
            m = Nothing
            n = Nothing
            Try
                ' The macro runs only when the helper reports the workbook is not dirty. Any
                ' failure in it is ignored, so the install still finishes.
                If Not ExcelTools.ExcelHelper.IsDirty Then
                    ExcelTools.ExcelHelper.ExcelApp.Run("")
                End If
            Catch ex As Exception
            End Try
            ' The UI is switched off only for an Excel instance this handler launched itself.
            If Not excelRunning Then
                ExcelTools.ExcelHelper.SetUiEnabled(False)
            End If
            Me.Close()
            MsgBox("", MsgBoxStyle.Information, "")
        Catch ex As Exception
            If Err.Number <> 0 Then
                ' Error 91 is a null object reference, for example when there is no active
                ' workbook. It gets its own message, and other errors go to the general handler.
                If Err.Number = 91 Then
                    MsgBox("", MsgBoxStyle.Critical, "")
                Else
                    ExcelTools.ExcelHelper.MsgErr()
                End If
            End If
        End Try
    End Sub

    Private Sub OpenGuideFile(sender As Object, e As EventArgs) Handles LinkLabel82.Click
        Shell("", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub OpenWebsite(sender As Object, e As EventArgs) Handles LinkLabel92.Click
        Shell("", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub ShowAboutForm(sender As Object, e As EventArgs) Handles Button16.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OpenSupportLink(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel22.LinkClicked
        Shell("", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub OpenDetailForm(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        ' Each click opens a new, non-modal comparison form.
        Dim frm As New ComparisonToolForm()
        frm.Text = ""
        frm.Show()
    End Sub

    Private Sub ShowDonationInfo(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel42.LinkClicked
        MsgBox("", MsgBoxStyle.Information, "")
    End Sub
End Class
