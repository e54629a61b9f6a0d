' Out of the build: DDBT_1's constructor as the files give it. It wires the form's Load, 更正表頭欄寬
' (Command1), 以同列資料更正 (Command3) and the T1/T2/B1 fields to handlers that stand in no file
' under these or other names; the constructor in DDBT_1.vb calls the layout without them.
Partial Public Class DDBT_1
    Public Sub New()
        InitializeComponent()
        ' These handlers are wired here rather than by Handles; adding a Handles clause to any of
        ' them too would run it twice per event.
        AddHandler Me.Load, AddressOf DDBT_1_Load
        AddHandler Command1.Click, AddressOf Command1_Click
        AddHandler B1.TextChanged, AddressOf B1_TextChanged
        AddHandler T2.TextChanged, AddressOf T2_TextChanged
        AddHandler T1.TextChanged, AddressOf T1_TextChanged
        AddHandler Command3.Click, AddressOf Command3_Click
    End Sub
End Class
