Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>导入图片 (the DRTP button): opens the 批量添加图片文件 window, ExcelToolboxForm13, whose options
    ''' are the DRTP_* ones. The first commit wired this handler to the button but declared it nowhere.</summary>
    Private Sub ReportButton_Click(sender As Object, e As RibbonControlEventArgs) Handles ReportButton.Click
        Dim form As New ExcelToolboxForm13 With {.Tag = sender.Tag}
        form.Show()
    End Sub

    ''' <summary>The WsjtButton: its dispatchers (ExcelToolboxRibbon.FeatureTableByMessages.vb, and ExcelToolboxRibbon.FeatureTableByName.vb through GetWsjt) send it to
    ''' WsjtButton_Click, which stood in no file. It opens MainForm6, the window whose name is WSJT (截屏).</summary>
    Private Sub WsjtButton_Click(sender As Object, e As RibbonControlEventArgs) Handles WsjtButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New MainForm6 With {.Tag = sender.Tag}
            frm.Show()
        Else
            Dim frm As New MessageDialog With {.Tag = sender.Tag}
            frm.Show()
        End If
    End Sub

    ''' <summary>The QrCodeButton: its dispatcher (ExcelToolboxRibbon.FeatureTableByLookup.vb) sends it to QrCodeButton_Click,
    ''' which stood in no file. It opens QrBarcodeForm, the QR code and barcode window (QRTXM).</summary>
    Private Sub QrCodeButton_Click(sender As Object, e As RibbonControlEventArgs) Handles QrCodeButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim frm As New QrBarcodeForm With {.Tag = sender.Tag}
            frm.Show()
        Else
            Dim frm As New MessageDialog With {.Tag = sender.Tag}
            frm.Show()
        End If
    End Sub
End Class
