Partial Public Class ExcelToolboxForm9

    ''' <summary>
    ''' The formula helper (公式助手): builds its layout, BuildLayout, and wires the handlers that
    ''' stand. CommitButton is the form's CancelButton; shown modeless, its click closes the form.
    ''' The two links read by the current-workbook/current-sheet name handlers each go to one of
    ''' them. The option and menu-link handlers wait in ExcelToolboxForm9.Out.vb.
    ''' </summary>
    Public Sub New()
        BuildLayout()
        AddHandler CommitButton.Click, AddressOf OnCloseClicked
        AddHandler 获取当前工作簿名称.LinkClicked, AddressOf OnPersonalTaxLinkClicked
        AddHandler 获取当前工作表名称.LinkClicked, AddressOf OnCountLinkClicked
    End Sub
End Class
