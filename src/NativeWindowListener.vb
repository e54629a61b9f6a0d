''' <summary>
''' A NativeWindow subclass that keeps one shared Instance and offers shared helpers that forward to
''' other components: string lookup by index, setting lookup by name, workbook count, an Excel
''' Application's window handle and filling a MultiTabForm's tab.
''' </summary>
Public Class NativeWindowListener
    Inherits System.Windows.Forms.NativeWindow

    Friend Shared Instance As NativeWindowListener
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Runs once before any shared member is first used, so ResolveByIndex always finds the string
    ''' table initialized.
    ''' </summary>
    Shared Sub New()
        Global.ResourceStrings.StringTable.Initialize()
        EmbeddedResources.ResourceLoader.EnsureInitialized()
    End Sub
    Friend Shared Function HasNoInstance() As Boolean
        Return Instance Is Nothing
    End Function
    Friend Shared Function GetInstance() As NativeWindowListener
        Return Instance
    End Function
    ''' <summary>
    ''' Throws InvalidCastException unless the argument is a MultiTabForm.
    ''' </summary>
    Friend Shared Sub FillTabForm(ByVal a As Object)
        CType(a, MultiTabForm).FillTab()
    End Sub
    Friend Shared Function GetWorkbookCount() As Integer
        Return EnumWinAndGetProcessID.GetWorkbooksCount
    End Function
    Friend Shared Function ResolveByIndex(ByVal cpt As Integer) As Object
        Return Global.ResourceStrings.StringTable.GetString(cpt)
    End Function
    Friend Shared Function ResolveByName(ByVal a As Object) As Object
        Return Global.ExcelTools.ExcelHelper.ReadSetting(CStr(a))
    End Function
    Friend Shared Function GetApplicationHandle(ByVal a As Object) As Integer
        Return CType(a, Microsoft.Office.Interop.Excel.Application).Hwnd
    End Function

End Class
