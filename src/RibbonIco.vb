''' <summary>
''' Form keeping a selected tab, group name and group index with defaults, offering two ways to
''' close itself, and ordering ListViewItems by ImageIndex.
''' </summary>
Public Class RibbonIco

    Private TABSelectStr As String = "默认功能区"
    Private GroupSelectstr As String = "默认组位置"
    Private GroupSelectIndex As Integer = 0
    Public GroupStr As String = ""      ''窗体中选中的组名的获取

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        ExcelTools.ExcelHelper.CloseForm(Me)
    End Sub

    '列表排序算法
    Public Function Compare(x As Object, y As Object) As Integer
        ' Sorts ascending by ImageIndex: indexes 3 and 5 give -2, so x comes first;
        ' non-ListViewItem arguments make DirectCast throw.
        Return DirectCast(x, ListViewItem).ImageIndex - DirectCast(y, ListViewItem).ImageIndex
    End Function

End Class
