' The wiring of ExcelToolboxForm3's handlers, which no file did: its Load, closing, tab and folder
' option, and the name-list buttons that have a handler (add a name; write the names into cells).
Partial Public Class ExcelToolboxForm3

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf RunInitialization
        AddHandler FormClosing, AddressOf HandleFormClosing
        AddHandler TabControl1.SelectedIndexChanged, AddressOf OnSheetCheckClick
        AddHandler Radiofiles.CheckedChanged, AddressOf UpdateRadioState
        AddHandler RadioFold.CheckedChanged, AddressOf UpdateRadioState
        AddHandler Button5.Click, AddressOf LoadSheetNames
        AddHandler Button7.Click, AddressOf CreateSheetFromInput
    End Sub
End Class
