' Filters a list of directory paths in place. It drops any path whose access rules cannot be read,
' then optionally keeps only paths whose last segment contains the first label, then drops paths
' whose last segment contains the second label. GetShortMLname supplies the last segment, and all
' label matching is case-sensitive.
Imports System.Security.AccessControl
Partial Class ToolboxForm21
    Inherits System.Windows.Forms.Form

    Private Sub ProcessEntries(ByRef mList As List(Of String))
        Dim ii, jj, kk As Integer
        Dim mLabel As String = ""
        Try
            If mList.Count = 0 Then Exit Sub

            Dim dirSecurity As New DirectorySecurity()

            ' Walking backwards keeps the remaining indices valid after each RemoveAt.
            For ii = mList.Count - 1 To 0 Step -1
                Try
                    dirSecurity = New DirectorySecurity(mList(ii), AccessControlSections.Access)
                    If IsNothing(dirSecurity) Then mList.RemoveAt(ii)
                Catch ex As Exception
                    ' Any path whose access rules cannot be read throws here and is removed.
                    mList.RemoveAt(ii)
                End Try
            Next ii

            If mList.Count = 0 Then Exit Sub

            If ML_Cbh.Checked Then
                mLabel = ML_tBH.Text
                ' An empty label ends the whole method, so the list keeps only the security pass.
                If mLabel = "" Then
                    MsgBox("", MsgBoxStyle.Information, "")
                    ML_tBH.Focus()
                    Exit Sub
                End If

                For jj = mList.Count - 1 To 0 Step -1
                    If InStr(GetShortMLname(mList(jj)), mLabel, CompareMethod.Binary) = 0 Then mList.RemoveAt(jj)
                Next jj
            End If

            If ML_Cbbh.Checked Then
                mLabel = ML_tBBH.Text
                If mLabel = "" Then
                    MsgBox("", MsgBoxStyle.Information, "")
                    ML_tBBH.Focus()
                    Exit Sub
                End If

                For kk = mList.Count - 1 To 0 Step -1
                    If InStr(GetShortMLname(mList(kk)), mLabel, CompareMethod.Binary) > 0 Then mList.RemoveAt(kk)
                Next kk
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Function GetShortMLname(ByVal ML As String) As String
        Dim t As Integer
        Dim Result As String
        '取得短名
        t = InStrRev(ML, "\", -1, CompareMethod.Binary)
        If t > 0 Then
            Result = Strings.Right(ML, Len(ML) - t)
        Else
            Result = ML
        End If
        Return Result
    End Function
End Class
