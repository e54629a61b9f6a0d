' ToolboxForm30's constructor, kept out of the build: it wires the 查找 button to Command2_Click,
' the find job, which stands in no file. Without this New, the designer-generated one calls
' InitializeComponent.
Partial Public Class ToolboxForm30
    Public Sub New()
        InitializeComponent()
        ' Hooked up here rather than by Handles, so adding a Handles clause to Command2_Click
        ' would run it twice per click.
        AddHandler Command2.Click, AddressOf Command2_Click
    End Sub
End Class
