''' <summary>What ToolboxForm32 lacked: a constructor wiring its handlers to their controls, and the
''' accessor its run reads the header row through.</summary>
Partial Public Class ToolboxForm32

    Public Sub New()
        InitializeComponent()
        AddHandler FormClosing, AddressOf HandleFormClosing
        AddHandler TabControl1.SelectedIndexChanged, AddressOf HandleStartupCheck
        AddHandler ZDY_Button5.Click, AddressOf SelectRangeButton_Click
        AddHandler ZDY_Button2.Click, AddressOf RunButtonClick
    End Sub

    Private Shared Function GetZdyN1(ByVal form As ToolboxForm32) As NumericUpDown
        Return form.ZDY_N1
    End Function
End Class
