' The form's constructor: its layout (InitializeComponents) and its handlers wired to the
' controls they were written for.
Partial Public Class ConditionFilterForm

    Public Sub New()
        InitializeComponents()
        AddHandler Me.Load, AddressOf ExportDocumentProperties
        AddHandler Me.Load, AddressOf OnFormLoad
        AddHandler ButtonExit.Click, AddressOf HandleCloseClick
        AddHandler ButtonHelp.Click, AddressOf HandleOpenSettingsClick
        AddHandler buttonPZ.Click, AddressOf SelectAndProcessColumns
        AddHandler 筛选.Click, AddressOf RunGuardedAction
        AddHandler 排序.Click, AddressOf RunGuardedAction
        AddHandler 删除.Click, AddressOf RunGuardedAction
        AddHandler cUseTJ2.CheckedChanged, AddressOf HandleCheckBox2Changed
        AddHandler cUseTJ3.CheckedChanged, AddressOf HandleCheckBox3Changed
    End Sub
End Class
