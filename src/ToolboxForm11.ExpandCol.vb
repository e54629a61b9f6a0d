' Expands a comma-separated list of column items against the active Excel worksheet. Items
' containing the LookupText(12522) text are split into their individual columns, other items pass
' through unchanged, and all results are joined with the LookupText(12516) text.
Imports Microsoft.Office.Interop

Partial Public Class ToolboxForm11
    Inherits System.Windows.Forms.Form

    Public Shared Function ExpandCol(ByVal S As String) As String
        If S <> "" Then
            ExpandCol = ""
            Dim Item As String = ""
            Dim MyXL As Excel.Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            Dim SP() As String = S.Split(","c)
            Dim ED As Integer = SP.Length - 1
            For S1 As Integer = 0 To ED
                Item = SP(S1)
                If Item <> "" Then
                    ' For a range item, each column of that range on the active sheet yields its
                    ' relative A1 address, cut just before the first LookupText(12522) text.
                    If InStr(Item, CStr(LookupText(12522))) <> 0 Then
                        For Each Rng As Excel.Range In MyXL.Columns(Item)
                            Item = Rng.Address(False, False, Excel.XlReferenceStyle.xlA1)
                            Item = Strings.Left(Item, InStr(Item, CStr(LookupText(12522))) - 1)
                            ' Only the first result goes in without a leading separator. Empty
                            ' items and empty input add nothing.
                            If ExpandCol = "" Then
                                ExpandCol = Item
                            Else
                                ExpandCol = ExpandCol & CStr(LookupText(12516)) & Item
                            End If
                        Next Rng
                    ElseIf ExpandCol = "" Then
                        ExpandCol = Item
                    Else
                        ExpandCol = ExpandCol & CStr(LookupText(12516)) & Item
                    End If
                End If
            Next S1
        Else
            ExpandCol = ""
        End If
    End Function

    Private Sub OnCloseButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
