Imports Microsoft.Office.Interop
Imports ExcelTools

Public Class ExcelToolboxForm7
    ''' <summary>
    ''' Both ranges stay Nothing until the user picks them.
    ''' </summary>
    Public FirstRange As Excel.Range = Nothing
    Public SecondRange As Excel.Range = Nothing

    Public Sub New()
        InitializeComponent()
        ' The wiring of FirstButton, SecondButton and Button3 stands in ExcelToolboxForm7.Out.vb:
        ' their handlers stand in no file.
    End Sub

    Private Sub ExcelToolboxForm7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Giving the dialog the Excel window as owner keeps it above that window.
        Me.Owner = ExcelHelper.GetOwnerForm(Me)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Button5 is also the CancelButton, so pressing Esc disposes the dialog too.
        Me.Dispose()
    End Sub

    Private Sub UnusedHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
