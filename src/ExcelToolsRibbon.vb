' Ribbon click handlers decide which window to open by checking the value returned by
' WorkbookHelpers.AddInHelpers.GetKeyState(17). When that value is zero or more, a tool form
' opens. Otherwise a MessageDialog opens carrying the clicked control's Tag. POS finds a gallery
' button's index from its label.
Partial Public Class ExcelToolsRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents 公式助手__从文本中逐个挑出数 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 公式助手__单列转多列 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 公式助手__多列转单列 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 公式助手__只对可见值求和 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 区域文本重排 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 公式助手__身份证号15位升18位 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents VBAdm As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 批量添加去除工作簿密码 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 超级替换 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 批量修改页面设置 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 逐格填写金额数字 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 二维表转一维表 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 优化对合并单元格的筛选 As Microsoft.Office.Tools.Ribbon.RibbonButton

    ''' <summary>
    ''' Scans the buttons in order and returns the index of the first one whose Label equals Name.
    ''' It returns -1 when nothing matches or the gallery is empty; with labels A, B, B and Name "B"
    ''' it returns 1.
    ''' </summary>
    Function POS(RG As Microsoft.Office.Tools.Ribbon.RibbonGallery, Name As String) As Integer
        Dim I As Integer
        POS = -1
        For I = 0 To RG.Buttons.Count - 1
            If Name = RG.Buttons(I).Label Then
                POS = I
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Each click creates a new ZHSZ, which receives this ribbon through Instance before it is
    ''' shown.
    ''' </summary>
    Private Sub OpenFormInstance(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim F As ZHSZ
            F = New ZHSZ()
            F.Instance(Me)
            F.Show()
        Else
            Dim F As New MessageDialog
            F.Tag = sender.Tag
            F.Show()
        End If
    End Sub

    Private Sub LaunchExternalTool(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Shell starts the named program minimized with focus and returns without waiting for it
        ' to finish.
        Shell("帮助文档", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub ShowTaggedForm(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim F As New TagForm
            F.Show()
        Else
            Dim F As New MessageDialog
            F.Tag = sender.Tag
            F.Show()
        End If
    End Sub

End Class
