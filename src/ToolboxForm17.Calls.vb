''' <summary>ToolboxForm17's constructor without the wiring of the handlers no file holds (see
''' ToolboxForm17.Out.vb): its layout, its 取消 button and its two notes work; its export does not.</summary>
Partial Public Class ToolboxForm17
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
