' Keeps batch-import state (file paths, a cancel flag, a shared Excel protected-view flag, a step
' total) and provides helpers on grid DG: finding the row under a screen point, spotting duplicate
' file names, and handling the help and close buttons.
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices

''' <summary>
''' 批量导入表格数据
''' </summary>
Partial Public Class FileListForm

    Private files() As String '路径列表数组
    Private bCancel As Boolean = False '批量导入工作簿数据时是否被取消
    Public Shared ProtectedViewWindowOpen As Boolean = False '定义检查EXCEL安全视图的变量
    Private iStepSum As Integer = 0 '步长

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Function GetRowIndexAtPoint(ByVal DG_X As Integer, ByVal DG_Y As Integer) As Integer  ''检查鼠标处于DG中哪行; 返回该行的索引, 不在任何行上时返回-1
        Dim iRowIndex As Integer
        For iRowIndex = 0 To DG.RowCount - 1
            ' Row rectangles are relative to the grid, so they are converted to screen space; the
            ' caller's point must therefore be in screen coordinates, and the first row that
            ' contains it wins.
            If DG.RectangleToScreen(DG.GetRowDisplayRectangle(iRowIndex, False)).Contains(DG_X, DG_Y) Then
                Return iRowIndex
            End If
        Next iRowIndex
        Return -1
    End Function
    ''' <summary>
    ''' 判断DG的行中存在相同的文件名
    ''' </summary>
    ''' <param name="Row">DG的行</param>
    ''' <param name="S1">要判断的文件名</param>
    Public Function ExistFileName(ByVal Row() As DataGridViewRow, ByVal S1 As String, ByVal S2 As String) As Boolean
        Dim UO As Boolean = False
        Try
            ' A row counts as a match if cell 0 equals S1 or cell 1 equals S2; any exception
            ' leaves UO False, so an error reads as no duplicate.
            If Row.Where(Function(WJM) WJM.Cells(0).Value = S1 Or WJM.Cells(1).Value = S2).Select(Function(WJM) WJM).Any Then
                UO = True
            End If
        Catch ex As Exception
        End Try
        Return UO
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    '**************************************************
    '生成取消按钮事件
    Private Sub btnCancel_OnClick(ByVal sender As System.Object, _
    ByVal eventArgs As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
    '生成取消按钮事件结束
    '**************************************************

End Class
