' Dialog that stores a reference to an ExcelToolboxForm11 through Instance. It then hides itself,
' shows help, or hides and either reshows or closes that form, depending on the form's
' chk_PLnotClosing checkbox.
Imports Microsoft.Office.Interop
Imports System.Windows.Forms

Public Class OptionsForm5
#Region "Instance"
    Dim XPL As ExcelToolboxForm11

    ''' <summary>
    ''' Must be called before Button3 is clicked, because XPL is Nothing until it is set here.
    ''' </summary>
    Public Function Instance(ByRef Frm As ExcelToolboxForm11)
        XPL = Frm
        Return Nothing
    End Function
#End Region

    Private Sub OptionsForm5_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub



    Private Sub KSGL_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Hide()
        ' A checked box keeps the toolbox form open by showing it again.
        If XPL.chk_PLnotClosing.Checked Then
            XPL.Show()
        Else
            XPL.Close()
        End If
    End Sub


    Private Sub UserFormHelp_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub
End Class
