' Builds output file names from a stored or supplied pattern, and keeps one button's enabled state
' tied to a checkbox. SetFileName is shared, so it needs no form instance: it swaps tokens for
' sheet, workbook, sequence number, separator and date, adds FN's extension, and prefixes FN's
' folder.
Partial Public Class ExcelToolboxForm6
    Inherits System.Windows.Forms.Form

    Private Sub UpdateDotAddState(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' While _startupFlag is True the button is left as is; otherwise it follows KS_chkADD.
        If _startupFlag = False Then
            KS_chkDotAddBT.Enabled = KS_chkADD.Checked
        End If
        
    End Sub

    Private Sub OnPlaceholderClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Public Shared Function SetFileName(ByVal FN As String, ByVal SheetName As String, ByVal WBname As String, ByVal XH As Integer, ByVal FGBZ As String, Optional ByVal TestString As String = "") As String
        Dim Newname As String
        Newname = FN
        Try
            Dim byGS As String = ExcelTools.ExcelHelper.ReadSetting("")
            ' A non-empty TestString overrides the stored pattern.
            If TestString <> "" Then
                byGS = TestString
            End If

            ' With no pattern, FN comes back unchanged.
            If byGS = "" Then
                Return Newname
            End If

            Dim ext As String = IO.Path.GetExtension(FN)
            Dim folder As String = IO.Path.GetDirectoryName(FN)
            If Not folder.EndsWith("") Then
                folder = folder & ""
            End If

            ' Example: pattern *WBNAME*_*XBH* with WBname Book1 and XH 3 gives Book1_3.
            byGS = byGS.Replace("*SHEETNAME*", SheetName)
            byGS = byGS.Replace("*WBNAME*", WBname)
            byGS = byGS.Replace("*XBH*", XH.ToString)
            byGS = byGS.Replace("*FGBZ*", FGBZ)

            Dim dtime As DateTime = Now()
            Dim RQ As String = Format(dtime.Year, "0000") & Format(dtime.Month, "") & Format(dtime.Day, "")
            Dim SJ As String = Format(dtime.Hour, "") & Format(dtime.Minute, "") & Format(dtime.Second, "")

            byGS = byGS.Replace("*DATE*", RQ)
            byGS = byGS.Replace("", SJ)
            byGS = byGS.Replace("", "")
            byGS = byGS.Replace("", "")
            byGS = byGS.Replace("", "")
            byGS = byGS.Replace("", "")
            byGS = byGS.Replace("", "")
            byGS = byGS.Replace("", "")
            byGS = byGS.Replace("", "")
            byGS = byGS.Replace("", "")
            byGS = byGS.Replace("", "")
            byGS = byGS & ext

            ' Only the name is cut to 255 characters, before the folder is prefixed.
            If byGS.Length > 255 Then
                byGS = Strings.Left(byGS, 255)
            End If

            Newname = folder & byGS
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()

        End Try
        Return Newname
    End Function
End Class
