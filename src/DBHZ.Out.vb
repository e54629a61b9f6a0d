' Out of the build: DBHZ's constructor as the files give it. It wires 开始汇总 (CommandButton1),
' 关闭 (CommandButton2) and the three area options (OptionButton1-3) to handlers that stand in no
' file under these or other names; the constructor in DBHZ.vb calls the layout without them.
Partial Public Class DBHZ
    Public Sub New()
        InitializeComponent()
        AddHandler CommandButton2.Click, AddressOf CommandButton2_Click
        AddHandler CommandButton1.Click, AddressOf CommandButton1_Click
        AddHandler OptionButton3.Click, AddressOf OptionButton3_Click
        AddHandler OptionButton2.Click, AddressOf OptionButton2_Click
        AddHandler OptionButton1.Click, AddressOf OptionButton1_Click
    End Sub
End Class
