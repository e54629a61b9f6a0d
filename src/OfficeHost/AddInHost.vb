Imports EXCEL必备工具箱
Namespace Global.OfficeHost
    <DebuggerNonUserCode(), _
     System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")> _
    Partial Friend NotInheritable Class AddInHost

        Private Shared _thisAddIn As Global.EXCEL必备工具箱.ThisAddIn
        Private Shared _factory As Microsoft.Office.Tools.Excel.ApplicationFactory
        Private Shared _ribbon As Global.EXCEL必备工具箱.ExcelToolboxRibbon

        Private Sub New()
            MyBase.New()
            AttachInstance(Me)
        End Sub

        Friend Shared Property ThisAddIn As Global.EXCEL必备工具箱.ThisAddIn
            Get
                Return _thisAddIn
            End Get
            Set(ByVal value As Global.EXCEL必备工具箱.ThisAddIn)
                ' Set once only; a second assignment throws NotSupportedException.
                If _thisAddIn Is Nothing Then
                    _thisAddIn = value
                Else
                    Throw New System.NotSupportedException()
                End If
            End Set
        End Property

        Friend Shared ReadOnly Property Factory As Microsoft.Office.Tools.Excel.ApplicationFactory
            Get
                Return _factory
            End Get
        End Property

        Private Shared Sub AttachInstance(ByVal host As AddInHost)
        End Sub

        Friend Shared Function GetApplicationFactory() As Microsoft.Office.Tools.Excel.ApplicationFactory
            Return _factory
        End Function

        ''' <summary>
        ''' Set once only; a second call throws NotSupportedException.
        ''' </summary>
        Friend Shared Sub SetApplicationFactory(ByVal factory As Microsoft.Office.Tools.Excel.ApplicationFactory)
            If _factory Is Nothing Then
                _factory = factory
            Else
                Throw New System.NotSupportedException()
            End If
        End Sub

        ''' <summary>
        ''' Created lazily on first call; the ribbon takes its factory from SetApplicationFactory, which must have run before.
        ''' </summary>
        Friend Shared Function GetRibbon() As Global.EXCEL必备工具箱.ExcelToolboxRibbon
            If _ribbon Is Nothing Then
                _ribbon = New Global.EXCEL必备工具箱.ExcelToolboxRibbon()
            End If
            Return _ribbon
        End Function
    End Class
End Namespace
