Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class ToolboxForm9
    Inherits Form

    Private 执行中 As Boolean

    Private Sub ResizeSelectedImages(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Call 同时支持按文件夹或所选文件获取所有图片全名函数(RadioFold.Checked, Czml.Checked, True, "", ResourceLoader.StringResources.GetString(37454), ResourceLoader.StringResources.GetString(37476))

            ' When State's type name matches the looked-up string and State equals False, nothing
            ' is processed and the form is shown again.
            If ExcelTools.ExcelHelper.State.GetType.ToString = CStr(LookupString(34912)) AndAlso ExcelTools.ExcelHelper.State = False Then
                Me.Show()
                Exit Sub
            End If

            ' The loop starts at index 1, so an upper bound of 0 means there are no files to
            ' process.
            If ExcelTools.ExcelHelper.State Is Nothing OrElse UBound(ExcelTools.ExcelHelper.State, 1) = 0 Then
                If Not Radiofiles.Checked Then
                    MsgBox(ResourceLoader.StringResources.GetString(34930), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                End If
                Me.Show()
                Exit Sub
            End If

            ToggleProgressView(True)
            ProgressBar1.Value = 0
            ' Value rises once per index, so it ends exactly at Maximum; with an upper bound of 3,
            ' Value goes 1, 2, 3.
            ProgressBar1.Maximum = UBound(ExcelTools.ExcelHelper.State, 1)

            Dim B As String = ""
            Dim Mwimage As System.Drawing.Image = Nothing
            Dim 图片格式 As ImageFormat = Nothing
            Dim 会话时间 As Date = Nothing
            Dim 会话访问时间 As Date = Nothing
            Dim 会话回话时间 As Date = Nothing

            For k = 1 To UBound(ExcelTools.ExcelHelper.State, 1)
                B = CStr(ExcelTools.ExcelHelper.State(k))
                ProgressBar1.Value += 1
                ' DoEvents lets the form handle input mid-loop, which is how ISClose can change
                ' between files.
                Application.DoEvents()

                If ISClose Then
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If

                Dim 会话文件 As New FileInfo(B)
                会话时间 = 会话文件.CreationTime
                会话访问时间 = 会话文件.LastAccessTime
                会话回话时间 = 会话文件.LastWriteTime

                Mwimage = Bitmap.FromFile(B)
                图片格式 = Mwimage.RawFormat

                Dim Bmp As New Bitmap(Mwimage.Width, Mwimage.Height)
                Dim g As Graphics = Graphics.FromImage(Bmp)
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.DrawImage(Mwimage, 0, 0, Mwimage.Width, Mwimage.Height)
                g.Dispose()
                ' Image.FromFile keeps the file locked until the image is disposed, so this must
                ' come before saving to the same path.
                Mwimage.Dispose()
                Bmp.Save(B, 图片格式)
                Bmp.Dispose()

                Dim 新文件 As New FileInfo(B)
                新文件.CreationTime = 会话时间
                新文件.LastAccessTime = 会话访问时间
                新文件.LastWriteTime = 会话回话时间
            Next

            ToggleProgressView(False)
            ExcelTools.ExcelHelper.State = Nothing
            Me.Close()
            MsgBox(String.Format(ResourceLoader.StringResources.GetString(37500), MsgBoxStyle.Information, LookupString(3290)))

        Catch ex As Exception
            ' Any error ends the run, gives the form back and shows the error.
            ToggleProgressView(False)
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
