''' <summary>
''' A dialog whose text boxes each mirror one scroll bar, whose Command1 caption follows Check1, and
''' which closes on Command2 and shows help through ExcelTools.ExcelHelper on Button1.
''' </summary>
Public Class DDBT_1
    Dim 最後列 As Integer

    Public Sub New()
        InitializeComponent()
        ' The wiring of Load, Command1/3 and T1/T2/B1 to handlers that stand in no file is kept out
        ' of the build in DDBT_1.Out.vb.
    End Sub

    Private Sub Check1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check1.CheckStateChanged
        ' Only the Checked and Unchecked states set the caption, so Indeterminate leaves
        ' Command1's text as it was.
        If Check1.CheckState = CheckState.Unchecked Then
            Command1.Text = "更正表頭欄寬"
        End If
        If Check1.CheckState = CheckState.Checked Then
            Command1.Text = "請指出同步點擊範圍"
        End If
    End Sub

    Private Sub Command2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
    End Sub

    Private Sub Ts1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Ts1.Scroll
        ' sender is typed Object, so value is fetched late-bound by name and converted to text on
        ' every scroll event.
        T1.Text = sender.value
    End Sub
    Private Sub Ts2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Ts2.Scroll
        T2.Text = sender.value
    End Sub
    Private Sub Bs1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Bs1.Scroll
        B1.Text = sender.value
    End Sub
    Private Sub Bs2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Bs2.Scroll
        B2.Text = sender.value
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    ''' <summary>
    ''' Pairs a column index with an untyped value.
    ''' </summary>
    Public Structure ColumnValue
        Public Column As Integer
        Public Value As Object
    End Structure
End Class
