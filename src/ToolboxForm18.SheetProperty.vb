' Saves ListBox1's items into a workbook custom document property named after the active
' worksheet, creating that property when it is missing. It also handles Button1 clicks, which
' either flag a pending close or close the form.
Imports ExcelTools.ExcelHelper
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Partial Public Class ToolboxForm18
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button6 As Button
    Friend WithEvents bPDF As Button
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents LinkLabel7 As LinkLabel
    Friend WithEvents LinkLabel6 As LinkLabel
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents LinkLabel4 As LinkLabel
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents Label7 As Label

    Private Sub OnHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ShowHelp(Me)
    End Sub
    ''' <summary>
    ''' Despite its name, this runs on Button1.Click. Depending on the button's current caption, it
    ''' either sets _closeRequested and changes the caption, or closes the form at once.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

        If Button1.Text = "" Then
            _closeRequested = True
            Button1.Text = ""
        Else
            Me.Close()
        End If
    End Sub
    Private Sub UpdateWorkbookSheetProperty()
        Try
            Dim ox As DocumentProperty = Nothing
            Dim ws = CType(ExcelApp.ActiveSheet, Excel.Worksheet)
            ' Linear search for the property tied to this sheet's name; the first match wins.
            For Each doc As DocumentProperty In ExcelApp.ActiveWorkbook.CustomDocumentProperties
                If doc.Name = $"OX_PLDYPJ_{ws.Name}" Then
                    ox = doc
                    Exit For
                End If
            Next
            If ox Is Nothing Then
                ' The property is created as a string type, so each worksheet gets its own entry.
                ox = ExcelApp.ActiveWorkbook.CustomDocumentProperties.Add($"OX_PLDYPJ_{ws.Name}", False, MsoDocProperties.msoPropertyTypeString, "")
            End If
            ' Cast(Of String) throws if any item is not a String, and that lands in the Catch.
            Dim ss = Join(ListBox1.Items.Cast(Of String).ToArray(), "")
            ox.Value = If(ss Is Nothing, "", ss)
        Catch ex As Exception
            ' Failures, including an active sheet that is not a Worksheet, end up here.
            MsgErr()
        End Try
    End Sub
End Class
