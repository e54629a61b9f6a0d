Imports EXCEL必备工具箱

Namespace Global.ExcelTools
Partial Module ExcelHelper

    ''' <summary>The title of the module's message boxes: the program's name.</summary>
    Public msgTitle As String = "EXCEL必备工具箱"

    ''' <summary>Hidden text by number (see HiddenStrings.vb): an opaque token, nothing decoded.</summary>
    Public Function GetResourceString(ByVal id As Integer) As Object
        Return ResourceStrings.StringTable.MNqA3mNKj59(id)
    End Function

    ''' <summary>The literal its callers pass: the texts were taken out of this file, and nothing is decoded.</summary>
    Public Function ConvertText(ByVal text As String) As String
        Return text
    End Function

    ''' <summary>Shows the error that the calling Catch block caught (Err holds it).</summary>
    Public Sub MsgErr()
        MsgBox(Err.Description, MsgBoxStyle.Information, msgTitle)
    End Sub

    ''' <summary>The name the module's settings are kept under.</summary>
    Public Function GetAppName() As Object
        Return CStr(AppConfig.MyContext.Computer)
    End Function

    ''' <summary>The ribbon collection that holds the add-in's ribbon.</summary>
    Public Function GetDefaultValue() As Object
        Return Globals.Ribbons
    End Function

    Public Function ExtractWrappedValue(ByVal ribbons As Object) As Object
        Return CType(ribbons, RibbonHost.ExcelRibbonCollection).MainRibbon
    End Function

    ''' <summary>The ribbon's task-pane toggle.</summary>
    Public Function ExtractHandle(ByVal ribbon As Object) As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
        Return CType(ribbon, ExcelToolboxRibbon).DH
    End Function

    Public Function CurrentPane() As Microsoft.Office.Tools.CustomTaskPane
        Return CustomPane
    End Function

    Public Function CountRows(ByVal rows As Excel.Range) As Long
        Return rows.Count
    End Function

    Public Function GetAreaCount(ByVal areas As Excel.Areas) As Integer
        Return areas.Count
    End Function

    Public Function GetColumnNumber(ByVal cell As Excel.Range) As Integer
        Return cell.Row
    End Function

    ''' <summary>The file's name without its folder and extension.</summary>
    Public Function GetFileTitle(ByVal path As String) As Object
        Return IO.Path.GetFileNameWithoutExtension(path)
    End Function

    ''' <summary>The file's name without its folder.</summary>
    Public Function ExtractFileName(ByVal path As String) As Object
        Return IO.Path.GetFileName(path)
    End Function

    ''' <summary>The folder a folder dialog starts in when nothing is saved.</summary>
    Public Function GetDefaultPath() As Object
        Return My.Computer.FileSystem.SpecialDirectories.MyDocuments
    End Function

    ''' <summary>An empty cell's value: Nothing or "".</summary>
    Public Function IsEmptyValue(ByVal value As Object) As Boolean
        Return value Is Nothing OrElse TypeOf value Is String AndAlso CStr(value) = ""
    End Function

    ''' <summary>Gives a tool window the add-in's icon.</summary>
    Public Sub SetupForm(ByVal form As Form)
        form.Icon = My.Resources.AppIcon
    End Sub

    Public Function IsNullValue(ByVal value As Object) As Boolean
        Return value Is Nothing OrElse IsDBNull(value)
    End Function

    ''' <summary>A cell's value as text; with trim, without the surrounding blanks.</summary>
    Public Function NormalizeValue(ByVal value As Object, ByVal trim As Boolean) As Object
        Dim text As String = If(value Is Nothing, "", CStr(value))
        Return If(trim, text.Trim(), text)
    End Function

    ''' <summary>The first column of the first row that the query returns.</summary>
    Public Function QueryScalar(ByVal connection As Object, ByVal sqlText As String) As Object
        Using command As New System.Data.OleDb.OleDbCommand(sqlText, CType(connection, System.Data.OleDb.OleDbConnection))
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Turns screen updating off and tells whether it was on, so the caller can restore it.</summary>
    Public Function 取消屏幕更新(ByVal app As Excel.Application) As Boolean
        取消屏幕更新 = app.ScreenUpdating
        app.ScreenUpdating = False
    End Function

    ''' <summary>The number of rows of the merged area the cell belongs to.</summary>
    Public Function 合并列的行数量(ByVal cell As Excel.Range) As Integer
        Return cell.MergeArea.Rows.Count
    End Function

    ''' <summary>The screen's horizontal resolution in dots per inch.</summary>
    Public Function GetScreenDpi(ByVal vertical As Boolean) As Integer
        Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            Return CInt(If(vertical, g.DpiY, g.DpiX))
        End Using
    End Function

    ''' <summary>1 when the default printer prints in colour, 0 otherwise.</summary>
    Public Function GetPrinterMode() As Integer
        Return If(New System.Drawing.Printing.PrinterSettings().SupportsColor, 1, 0)
    End Function

End Module
End Namespace

Namespace Global.EXCEL必备工具箱
    ''' <summary>The program's context: its callers read the computer's name from it.</summary>
    Friend NotInheritable Class AppConfig
        Friend NotInheritable Class MyContext
            Friend Shared ReadOnly Property Computer As String
                Get
                    Return My.Computer.Name
                End Get
            End Property
        End Class
    End Class
End Namespace
