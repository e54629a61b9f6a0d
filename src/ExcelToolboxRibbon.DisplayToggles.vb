' Ribbon click handlers that flip Excel display settings on the shared application object, or open
' a toolbox form.
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase


#Region "页面加载"


    ''' <summary>
    ''' Each setting is inverted on its own, so if they start out of step (for example, gridlines on
    ''' and headings off), they stay out of step after every click.
    ''' </summary>
    Private Sub OptionToggle_Click(sender As Object, e As RibbonControlEventArgs) Handles OptionToggle.Click
        With ExcelTools.ExcelHelper.ExcelApp
            .DisplayFormulaBar = Not .DisplayFormulaBar
            .ActiveWindow.DisplayGridlines = Not .ActiveWindow.DisplayGridlines
            .ActiveWindow.DisplayHeadings = Not .ActiveWindow.DisplayHeadings
        End With

    End Sub

    Private Sub Mtab_Click(sender As Object, e As RibbonControlEventArgs) Handles Mtab.Click
        ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayWorkbookTabs = Not ExcelTools.ExcelHelper.ExcelApp.ActiveWindow.DisplayWorkbookTabs
    End Sub
#End Region

    ''' <summary>
    ''' Every click builds a new modeless form, so repeated clicks open several windows.
    ''' </summary>
    Private Sub Button47_Click(sender As Object, e As RibbonControlEventArgs) Handles Button47.Click
        Call New ToolboxForm5().Show()
    End Sub

End Class
