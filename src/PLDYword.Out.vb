' Out of the build: PLDYword's wiring to its file-list handlers (grid drag and drop, move up/down,
' clear, mask, links, printer pick) and its job (Button3_Click, shared by Button2), and Button1's
' handler, whose target ExcelHelper.NotifyUser stands in no file under this or another name (README).
Imports ExcelTools

Partial Public Class PLDYword

    Private Sub WireMissingHandlers()
        AddHandler LinkLabel1.LinkClicked, AddressOf LinkLabel1_LinkClicked
        AddHandler DG.CellMouseDoubleClick, AddressOf DG_CellMouseDoubleClick
        AddHandler DG.DragEnter, AddressOf DG_DragEnter
        AddHandler DG.DragDrop, AddressOf DG_DragDrop
        AddHandler 上移.Click, AddressOf 上移_Click
        AddHandler 下移.Click, AddressOf 下移_Click
        AddHandler Command3.Click, AddressOf Command3_Click
        AddHandler FileMask_Box.TextChanged, AddressOf FileMask_Box_TextChanged
        AddHandler 全部清除.Click, AddressOf 全部清除_Click
        AddHandler 清除.Click, AddressOf 清除_Click
        AddHandler Button3.Click, AddressOf Button3_Click
        ' Button2 shares Button3's click handler, so both buttons run the same action.
        AddHandler Button2.Click, AddressOf Button3_Click
        AddHandler cPrint.SelectedIndexChanged, AddressOf cPrint_SelectedIndexChanged
        AddHandler LinkLabel2.LinkClicked, AddressOf LinkLabel2_LinkClicked
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ExcelHelper.NotifyUser(Me)
    End Sub

End Class
