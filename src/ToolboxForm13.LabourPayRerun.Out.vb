' Out of the build: Cellshow, the labour-pay calculation this handler reruns after copying the
' active cell, is declared in no file under any name (see README).
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal
Imports ExcelTools
Partial Public Class ToolboxForm13
    Inherits Form

    Private Sub OnProcessClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' Without an open workbook there is no active cell to read.
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                Exit Sub
            End If

            ' An empty cell gives Nothing, which VB treats as equal to "", so blank cells are
            ' skipped.
            If CStr(ExcelHelper.ExcelApp.ActiveCell.Value) <> "" Then
                tLWJE.Text = ExcelHelper.ExcelApp.ActiveCell.Value
                Call Cellshow(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
