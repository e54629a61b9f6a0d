' Holds add-in-wide shared state: the add-in instance and the Excel application factory, each
' settable once, plus a ribbon factory wrapper built lazily from that application factory.
' SetApplicationFactory must be called before GetOrCreateRibbonFactory, because the wrapper is
' built from the stored factory.
Imports EXCEL必备工具箱
Namespace Global.AddInHost
<System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0"), _
 System.Diagnostics.DebuggerNonUserCode()> _
Friend NotInheritable Partial Class OfficeAddInHost
    Private Shared applicationFactory As Microsoft.Office.Tools.Excel.ApplicationFactory
    Private Shared ribbonFactory As RibbonFactoryWrapper

    Private Sub New()
    End Sub

    Friend Shared Property ThisAddIn() As EXCEL必备工具箱.ThisAddIn
        Get
            Return thisAddInValue
        End Get
        Set(ByVal value As EXCEL必备工具箱.ThisAddIn)
            ' This property can be set only once: the first assignment is kept, and any later set,
            ' even with the same value, throws NotSupportedException.
            If thisAddInValue Is Nothing Then
                thisAddInValue = value
            Else
                Throw New System.NotSupportedException
            End If
        End Set
    End Property

    Friend Shared Function GetApplicationFactory() As Microsoft.Office.Tools.Excel.ApplicationFactory
        Return applicationFactory
    End Function

    Friend Shared Sub SetApplicationFactory(ByVal value As Microsoft.Office.Tools.Excel.ApplicationFactory)
        ' Follows the same set-once rule, but passing Nothing leaves the field empty, so a later
        ' set still succeeds.
        If applicationFactory Is Nothing Then
            applicationFactory = value
        Else
            Throw New System.NotSupportedException()
        End If
    End Sub

    Friend Shared Function GetOrCreateRibbonFactory() As RibbonFactoryWrapper
        ' The wrapper is created on the first call and cached, so every later call returns the
        ' same instance.
        If ribbonFactory Is Nothing Then
            ribbonFactory = New RibbonFactoryWrapper(applicationFactory.GetRibbonFactory())
        End If
        Return ribbonFactory
    End Function
End Class
End Namespace
