' Out of the build: these About handlers open forms that no file declares
' (UpdatePromptForm, HelpForm, FeedbackForm, ExportForm, ChangelogForm); README names them.
Imports ExcelTools

Partial Public Class About

    ''' <summary>
    ''' Asks its Yes/No question only when ExcelHelper.SourceFolder is set, and answering No leaves
    ''' About open with nothing else done; with no folder set, or on Yes, it goes straight to
    ''' UpdatePromptForm.
    ''' </summary>
    Private Sub ShowStartupPrompt(sender As System.Object, e As System.EventArgs)
        If ExcelHelper.SourceFolder <> "" Then
            If MsgBox(vbLf & vbLf & vbLf & "  很广谢使用软件！" & vbLf & vbLf & "是否需要按最初(默认)的路径设置？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "工具箱提示") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' The next form is shown before About closes.
        Dim promptForm As New UpdatePromptForm
        promptForm.Show()
        Me.Close()
    End Sub

    Private Sub OpenHelpLink(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim frmHelp As New HelpForm
        frmHelp.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same as OpenHelpLink, except About closes before the new form is shown.
    ''' </summary>
    Private Sub OpenFeedbackLink(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim aa1 As New FeedbackForm
        Me.Close()
        aa1.Show()
    End Sub

    Private Sub OpenExportClick(sender As System.Object, e As System.EventArgs)
        ' The value read here is held so it can be passed to ShowMessage after the setting has
        ' been rewritten and ExportForm opened.
        Dim saved As String = CStr(GetLocalizedText(""))
        ExcelHelper.WriteSetting("", "")
        Dim frmExport As New ExportForm
        frmExport.Show()
        Me.Close()
        ShowMessage("", saved)
    End Sub

    ''' <summary>
    ''' Opens ExportForm only when the text read names an existing file; otherwise it shows an
    ''' information box and About stays open.
    ''' </summary>
    Private Sub CheckRegistrationLoad(sender As System.Object, e As System.EventArgs)
        Dim folder As String = CStr(GetLocalizedText(""))
        Dim valid As Boolean = True
        Try
            If folder = "" Then
                valid = False
            ElseIf Not System.IO.File.Exists(folder & "") Then
                valid = False
            End If

            If valid Then
                Dim saved As String = CStr(GetLocalizedText(""))
                ExcelHelper.WriteSetting("", "")
                Dim frmExport As New ExportForm
                frmExport.Show()
                Me.Close()
                ' Puts back the value saved before the setting was rewritten.
                ExcelHelper.WriteSetting("", saved)
            Else
                MsgBox("", MsgBoxStyle.Information, "")
            End If
        Catch ex As Exception
            If Err.Number <> 0 Then
                ExcelHelper.MsgErr()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The changelog opens on top, and About stays open.
    ''' </summary>
    Private Sub ShowChangelog(sender As System.Object, e As System.EventArgs)
        Dim frmChangelog As New ChangelogForm
        frmChangelog.Show()
    End Sub

End Class
