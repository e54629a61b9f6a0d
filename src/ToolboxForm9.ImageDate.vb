' Turns an image's date property into a DateTime by reading its text at fixed positions, and
' handles two form events: a radio button that sets whether Czml is enabled, and a link that opens
' a ToolboxForm23 window.
Imports System.Drawing.Imaging
Imports EXCEL必备工具箱.ToolboxForm9
Imports EXCEL必备工具箱.My
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Tools.Excel.Extensions
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualStudio.Tools.Applications.Runtime

Partial Public Class ToolboxForm9
    Inherits Form
#Region "读取时间数据"
    Function GetImgDate(ByVal propItemDate As PropertyItem) As DateTime
        GetImgDate = Nothing
        ' Fewer than 20 bytes cannot hold the 19 date characters, so the default DateTime is
        ' returned.
        If propItemDate.Len < 20 Then Exit Function
        Dim dateByte(19) As Byte
        dateByte = propItemDate.Value
        Try
            ' Each digit is read from a fixed offset, skipping the separators at 4, 7, 10, 13 and
            ' 16; a non-digit byte gives 0.
            Dim d1 As Integer = Val(Chr(dateByte(0)))
            Dim d2 As Integer = Val(Chr(dateByte(1)))
            Dim d3 As Integer = Val(Chr(dateByte(2)))
            Dim d4 As Integer = Val(Chr(dateByte(3)))
            Dim M1 As Integer = Val(Chr(dateByte(5)))
            Dim M2 As Integer = Val(Chr(dateByte(6)))
            Dim d5 As Integer = Val(Chr(dateByte(8)))
            Dim d6 As Integer = Val(Chr(dateByte(9)))
            Dim h1 As Integer = Val(Chr(dateByte(11)))
            Dim h2 As Integer = Val(Chr(dateByte(12)))
            Dim m3 As Integer = Val(Chr(dateByte(14)))
            Dim m4 As Integer = Val(Chr(dateByte(15)))
            Dim s1 As Integer = Val(Chr(dateByte(17)))
            Dim s2 As Integer = Val(Chr(dateByte(18)))
            ' For "2021:07:15 08:30:05" this gives 2021-07-15 08:30:05; an impossible value
            ' throws, and the catch leaves the default.
            GetImgDate = New DateTime(d1 * 1000 + d2 * 100 + d3 * 10 + d4, M1 * 10 + M2, d5 * 10 + d6, h1 * 10 + h2, m3 * 10 + m4, s1 * 10 + s2)
        Catch ex As Exception

        End Try
    End Function
#End Region


    Private Sub OnFoldRadioClick(sender As Object, e As EventArgs) Handles RadioFold.CheckedChanged
        ' CheckedChanged also fires on uncheck, so Czml is disabled again then.
        Czml.Enabled = RadioFold.Checked
    End Sub

    Private Sub OnHelpLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Dim f As New ToolboxForm23
            f.Text = ""
            f.Show()
        Catch ex As Exception
            ' A failure while opening the window is reported through MsgErr.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
End Class
