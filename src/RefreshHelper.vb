''' <summary>
''' The navigation refresh runs on the Application's sheet events; nothing refreshes in the
''' background, so at shutdown there is nothing left to stop.
''' </summary>
Module RefreshHelper
    Sub StopRefresh()
    End Sub
End Module
