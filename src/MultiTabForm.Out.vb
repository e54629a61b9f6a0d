' Out of the build: MultiTabForm's wiring and the wheel handler whose targets (its Load, Resize,
' ParentChanged, the two arrow boxes, the print box and the tab menu's five items' Click handlers)
' stand in no file under any name (README). They go back to MultiTabForm.vb once those exist.
Partial Public Class MultiTabForm

    ' from MultiTabForm.New, at its end
    Private Sub WireHandlers()
        ' These handlers are attached even if setup above failed.
        AddHandler Me.Resize, AddressOf MultiTabForm_Resize
        AddHandler Me.ParentChanged, AddressOf MultiTabForm_ParentChanged
        AddHandler Me.Load, AddressOf MultiTabForm_Load
        AddHandler PictureBox1.Click, AddressOf PictureBox1_Click
        AddHandler PictureBox2.Click, AddressOf PictureBox2_Click
        AddHandler PicPrint.Click, AddressOf PicPrint_Click
        AddHandler 改名ToolStripMenuItem.Click, AddressOf 改名ToolStripMenuItem_Click
        AddHandler 关闭其他工作簿ToolStripMenuItem.Click, AddressOf 关闭其他工作簿ToolStripMenuItem_Click
        AddHandler 关闭所有工作簿ToolStripMenuItem.Click, AddressOf 关闭所有工作簿ToolStripMenuItem_Click
        AddHandler 打开文档所在文件夹ToolStripMenuItem.Click, AddressOf 打开文档所在文件夹ToolStripMenuItem_Click
        AddHandler TabMenuItem.Click, AddressOf TabMenuItem_Click
    End Sub

    ''' <summary>
    ''' Wheel movement in either direction acts like the left-arrow box.
    ''' </summary>
    Private Sub MultiTabForm_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        PictureBox1_Click(Me, e)

    End Sub
End Class
