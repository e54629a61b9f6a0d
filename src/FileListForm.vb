Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices

''' <summary>
''' 批量导入表格数据
''' </summary>
Partial Public Class FileListForm

    Private files() As String '路径列表数组
    Private bCancel As Boolean = False '批量导入工作簿数据时是否被取消
    ''' <summary>
    ''' Shared, so every FileListForm instance sees the same flag.
    ''' </summary>
    Public Shared ProtectedViewWindowOpen As Boolean = False '定义检查EXCEL安全视图的变量
    Private iStepSum As Integer = 0 '步长

    Public Sub New()
        InitializeComponent()
        ' Button1 and Button4 are wired by Handles clauses, so adding them here would run their
        ' handlers twice.
        AddHandler Me.Load, AddressOf FileListForm_Load
        AddHandler Me.LinkLabel1.LinkClicked, AddressOf LinkLabel1_LinkClicked
        AddHandler Me.DG.CellMouseDown, AddressOf DG_CellMouseDown
        AddHandler Me.DG.DragEnter, AddressOf DG_DragEnter
        AddHandler Me.DG.DragDrop, AddressOf DG_DragDrop
        AddHandler Me.上移.Click, AddressOf 上移_Click
        AddHandler Me.下移.Click, AddressOf 下移_Click
        AddHandler Me.Command3.Click, AddressOf Command3_Click
        AddHandler Me.FileMask_Box.TextChanged, AddressOf FileMask_Box_TextChanged
        AddHandler Me.全部清除.Click, AddressOf 全部清除_Click
        AddHandler Me.清除.Click, AddressOf 清除_Click
        AddHandler Me.ProcessButton.Click, AddressOf ProcessButton_Click
        AddHandler Me.LinkLabel2.LinkClicked, AddressOf LinkLabel2_LinkClicked
        AddHandler Me.LinkLabel3.LinkClicked, AddressOf LinkLabel3_LinkClicked
        AddHandler Me.LinkLabel4.LinkClicked, AddressOf LinkLabel4_LinkClicked
        ' DownloadButton shares ProcessButton's handler.
        AddHandler Me.DownloadButton.Click, AddressOf ProcessButton_Click
    End Sub

    Private Function GetRowIndexAtPoint(ByVal DG_X As Integer, ByVal DG_Y As Integer) As Integer  ''检查鼠标处于DG中哪行; 返回该行的索引, 不在任何行上时返回-1
        Dim iRowIndex As Integer
        For iRowIndex = 0 To DG.RowCount - 1
            ' The row rectangle is mapped to screen space, so DG_X and DG_Y must be screen
            ' coordinates, not grid-client ones. Rows that are not displayed get an empty
            ' rectangle and never match.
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
            ' A row matches if either its first cell equals S1 or its second equals S2, and VB's
            ' Or evaluates both sides. Any exception is swallowed and reported as no match.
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
