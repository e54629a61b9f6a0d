''' <summary>
''' Checks that the text typed into PasswordBox equals FistMM, which the caller sets beforehand; on
''' a match Password takes that text and the form disposes itself, while Button2 disposes it with
''' Password emptied, so callers read Password afterwards.
''' </summary>
Public Class PasswordForm
    Public Password As String = ""
    ''' <summary>
    ''' Left empty, only an empty PasswordBox passes the check in Button1_Click.
    ''' </summary>
    Public FistMM As String = ""
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub PasswordForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        PasswordBox.Select()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FistMM = PasswordBox.Text Then
            Password = PasswordBox.Text
            Me.Dispose()
        Else
            MsgBox(ResourceLoader.StringResources.GetString(27402), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, ResourceLoader.StringResources.GetString(3290))
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Password = ""
        Me.Dispose()
    End Sub
End Class
