Imports EXCEL必备工具箱
Namespace Global.ExcelTools
Partial Module ExcelHelper

    ' The add-in's shared state that the ribbon handlers and tools read under many holder names
    ' (ExcelHost.*, AppHost.ActionHelper.*, AppContext.*, AddInHost.ExcelGlobals/AddInState/AddIn/
    ' Current/Registration, ExcelGlobals, AddInHelper), joined here.

    ''' <summary>The registration code; empty until a registration succeeds, and tools that need
    ''' one show the registration tip while it is empty. Nothing here sets it.</summary>
    Public RegistrationCode As String = ""

    ''' <summary>The registered user's name; empty while the add-in is not registered.</summary>
    Public RegisteredUser As String = ""

    ''' <summary>Whether the membership check applies to the tools that ask for it.</summary>
    Public RequiresVip As Boolean = True

    ''' <summary>Membership: no membership service is reachable, so the answer is "not a member".</summary>
    Public Function IsVip() As Boolean
        Return False
    End Function

    ''' <summary>The state of the ribbon's toggle (ZBTS) that handlers refresh before they run.</summary>
    Public ToggleState As Boolean

    ''' <summary>Whether a made table keeps two title rows (frozen below row 4) instead of one.</summary>
    Public UseTitleRows As Boolean

    ''' <summary>The data-entry form last opened from the ribbon.</summary>
    Public MainFormInstance As Object

    ''' <summary>The add-in's icon for a tool window.</summary>
    Public Function GetAppIcon(ByVal form As Form) As Icon
        Return My.Resources.AppIcon
    End Function

End Module
End Namespace
