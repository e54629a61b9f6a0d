' Shared helpers that cast untyped Object arguments and pass them on to ExcelTools.ExcelHelper, to
' one Excel PageSetup property, or to the string table; they hold no state, so each setter needs a
' real Excel.PageSetup.
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm14
    Inherits System.Windows.Forms.Form

    Friend Shared Function ReadSettingValue(a As Object) As Object
        ' CStr turns the key into a string before the lookup, and the result is returned
        ' unconverted.
        Return ExcelTools.ExcelHelper.GetDirectoryPath(CStr(a))
    End Function

    Friend Shared Sub WriteSettingValue(a As Object, b As Object)
        ExcelTools.ExcelHelper.WriteSetting(CStr(a), CStr(b))
    End Sub

    Friend Shared Sub SetLeftMargin(a As Object, b As Double)
        ' CType throws InvalidCastException when a is not an Excel.PageSetup, as in each setter
        ' below; Excel margins are in points.
        CType(a, Excel.PageSetup).LeftMargin = b
    End Sub

    Friend Shared Sub SetRightMargin(a As Object, b As Double)
        CType(a, Excel.PageSetup).RightMargin = b
    End Sub

    Friend Shared Sub SetHeaderMargin(a As Object, b As Double)
        CType(a, Excel.PageSetup).HeaderMargin = b
    End Sub

    Friend Shared Sub SetFooterMargin(a As Object, b As Double)
        CType(a, Excel.PageSetup).FooterMargin = b
    End Sub

    Friend Shared Sub SetCenterHorizontally(a As Object, b As Boolean)
        CType(a, Excel.PageSetup).CenterHorizontally = b
    End Sub

    Friend Shared Sub SetBlackAndWhite(a As Object, b As Boolean)
        CType(a, Excel.PageSetup).BlackAndWhite = b
    End Sub

    Friend Shared Sub ApplyPageLayout(a As Object)
        ExcelTools.ExcelHelper.ApplyPageSettings(a)
    End Sub

    Friend Shared Sub InitializeToolbox()
        ResourceStrings.StringTable.Initialize()
    End Sub

    Friend Shared Sub LaunchMainDialog()
        ' Does the same string-table initialization as InitializeToolbox, and nothing more.
        ResourceStrings.StringTable.Initialize()
    End Sub

End Class
