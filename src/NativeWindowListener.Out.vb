' Out of the build: NativeWindowListener's start-up call, whose target (Startup.Initializer)
' stands in no file under any name (README). It goes back to NativeWindowListener.vb once that
' exists; New called Initialize() first.
Partial Public Class NativeWindowListener

    Friend Shared Sub Initialize()
        Global.Startup.Initializer.Execute()
    End Sub

End Class
