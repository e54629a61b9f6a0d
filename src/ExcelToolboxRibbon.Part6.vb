Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>导入图片 (the DRTP button): opens the 批量添加图片文件 window, ExcelToolboxForm13, whose options
    ''' are the DRTP_* ones. The first commit wired this handler to the button but declared it nowhere.</summary>
    Private Sub ReportButton_Click(sender As Object, e As RibbonControlEventArgs) Handles ReportButton.Click
        Dim form As New ExcelToolboxForm13 With {.Tag = sender.Tag}
        form.Show()
    End Sub
End Class
