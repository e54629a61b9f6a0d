' Out of the build: FileListForm's wiring to its Load, its file-list handlers (grid drag and drop,
' move up/down, clear, mask, the four links) and its job (ProcessButton_Click); none of the 15
' targets stands in any file under this or another name (README).
Partial Public Class FileListForm

    Private Sub WireMissingHandlers()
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

End Class
