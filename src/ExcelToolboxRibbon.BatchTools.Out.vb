' Out of the build: the handlers of ExcelToolboxRibbon.DisplayToggles.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.DisplayToggles.vb once they compile.
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' These handlers have no key test and set no Tag; each only calls Show on the named 需求_通用 or
    ''' 批量处理汇总 member. ShowListItem in ExcelToolboxRibbon.FileAndPrintButtons.vb also handles
    ''' bPLDYword.Click, so with both compiled, one click runs both handlers.
    ''' </summary>
    Private Sub bPLDYword_Click(sender As Object, e As RibbonControlEventArgs) Handles bPLDYword.Click
        需求_通用.批量导出_basex.Show()
    End Sub

    Private Sub Button45_Click(sender As Object, e As RibbonControlEventArgs) Handles Button45.Click
        需求_通用.合并工作簿_Basex.Show()
    End Sub

    Private Sub Button42_Click(sender As Object, e As RibbonControlEventArgs) Handles Button42.Click
        需求_通用.转置工作表_Basex.Show()
    End Sub

    ''' <summary>
    ''' This and the next eight handlers all show the same 批量处理汇总.批量处理_basex, so all nine buttons
    ''' reach one window.
    ''' </summary>
    Private Sub FifthToolButton_Click(sender As Object, e As RibbonControlEventArgs) Handles FifthToolButton.Click
        批量处理汇总.批量处理_basex.Show()
    End Sub

    Private Sub ThirdToolButton_Click(sender As Object, e As RibbonControlEventArgs) Handles ThirdToolButton.Click
        批量处理汇总.批量处理_basex.Show()
    End Sub

    Private Sub 批量去除受保护的视图_Click(sender As Object, e As RibbonControlEventArgs) Handles 批量去除受保护的视图.Click
        批量处理汇总.批量处理_basex.Show()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so no click reaches it unless it is attached elsewhere.
    ''' The same holds for both 牵线侠工具将对齐 handlers below.
    ''' </summary>
    Private Sub 批量去除工作表保护_Click(sender As Object, e As RibbonControlEventArgs)
        批量处理汇总.批量处理_basex.Show()
    End Sub

    ''' <summary>
    ''' ShowInfoOrReport in ExcelToolboxRibbon.FileAndPrintButtons.vb also handles bPLDY.Click, so
    ''' with both compiled, one click runs both handlers.
    ''' </summary>
    Private Sub bPLDY_Click(sender As Object, e As RibbonControlEventArgs) Handles bPLDY.Click
        批量处理汇总.批量处理_basex.Show()
    End Sub

    Private Sub 统一加减乘除_Click(sender As Object, e As RibbonControlEventArgs) Handles 统一加减乘除.Click
        批量处理汇总.批量处理_basex.Show()
    End Sub

    Private Sub Button9_Click(sender As Object, e As RibbonControlEventArgs) Handles Button9.Click
        批量处理汇总.批量处理_basex.Show()
    End Sub

    Private Sub 牵线侠工具将对齐_Click(sender As Object, e As RibbonControlEventArgs)
        批量处理汇总.批量处理_basex.Show()
    End Sub

    Private Sub 牵线侠工具将对齐_Click_1(sender As Object, e As RibbonControlEventArgs)
        批量处理汇总.批量处理_basex.Show()
    End Sub

    ''' <summary>
    ''' From here on, each button again shows its own 需求_通用 member.
    ''' </summary>
    Private Sub Button39_Click(sender As Object, e As RibbonControlEventArgs) Handles Button39.Click
        需求_通用.人员_basex.Show()
    End Sub

    Private Sub Button40_Click(sender As Object, e As RibbonControlEventArgs) Handles Button40.Click
        需求_通用.置文总_basex.Show()
    End Sub

    Private Sub Button41_Click(sender As Object, e As RibbonControlEventArgs) Handles Button41.Click
        需求_通用.格式_Basex.Show()
    End Sub

    Private Sub Button16_Click(sender As Object, e As RibbonControlEventArgs) Handles Button16.Click
        需求_通用.钱金_Basex.Show()
    End Sub
End Class
