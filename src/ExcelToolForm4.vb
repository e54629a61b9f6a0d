' Copies the value of a cell the user picks in Excel into SheetValueBox; other buttons close the
' form or show help.
Imports Microsoft.Office.Interop
Public Class ExcelToolForm4

    Public Sub New()
        InitializeComponent()
        ' The wiring of Load, Button1 (转换) and Button4 (帮助) to handlers that stand in no file is
        ' kept out of the build in ExcelToolForm4.Out.vb.
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ' With no workbook open it returns before hiding the form.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                Exit Sub
            End If
            ' Hidden so the user can click cells in Excel during the prompt.
            Me.Hide()
            Dim CityUsersBox
            CityUsersBox = ExcelTools.ExcelHelper.ExcelApp.InputBox("请选择要获取到的单元格",
           "使用鼠标点击选择单元格或输入单元格地址（例如：C4），然后点击确定",
           , , , , , 8)
            ' Type 8 makes InputBox return a Range; Cancel returns False, which is skipped here.
            If TypeOf CityUsersBox Is Excel.Range Then
                Dim nrng As Excel.Range = CityUsersBox
                ' Only the first cell counts: selecting B2:D5 reads B2.
                nrng = nrng.Cells(1)
                If nrng.Value IsNot Nothing Then
                    Dim nvalue As String = nrng.Value
                    If nvalue <> "" Then
                        SheetValueBox.Text = nvalue
                    End If
                End If
            End If
            Me.Show()
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
            ' Without this, a failure would leave the form hidden.
            Me.Show()
        End Try
    End Sub
End Class
