' Shared helpers cast a late-bound object to an Excel Window to set its split row or freeze panes,
' and forward to ExcelHelper.MsgErr.
Partial Public Class ToolboxForm23
    Inherits System.Windows.Forms.Form

    Friend Shared Sub SetSplitRow(ByVal a As Object, ByVal b As Integer)
        ' CType throws InvalidCastException when a is not an Excel Window.
        CType(a, Microsoft.Office.Interop.Excel.Window).SplitRow = b
    End Sub

    Friend Shared Sub SetFreezePanes(ByVal a As Object, ByVal b As Boolean)
        CType(a, Microsoft.Office.Interop.Excel.Window).FreezePanes = b
    End Sub

    Friend Shared Sub RunSharedInitializer()
        ExcelTools.ExcelHelper.MsgErr()
    End Sub

End Class
