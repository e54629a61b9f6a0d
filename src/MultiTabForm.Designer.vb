<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MultiTabForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MultiTabForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.设置 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.改名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关闭其他工作簿ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关闭所有工作簿ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.打开文档所在文件夹ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TabMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 500
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(19, 19)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "向左移动1个位置")
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(27, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "向右移动1个位置")
        '
        'PicPrint
        '
        Me.PicPrint.BackColor = System.Drawing.Color.White
        Me.PicPrint.BackgroundImage = CType(resources.GetObject("PicPrint.BackgroundImage"), System.Drawing.Image)
        Me.PicPrint.Location = New System.Drawing.Point(51, 3)
        Me.PicPrint.Name = "PicPrint"
        Me.PicPrint.Size = New System.Drawing.Size(22, 22)
        Me.PicPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPrint.TabIndex = 2
        Me.PicPrint.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PicPrint, "打印当前工作表")
        '
        'HScrollBar1
        '
        Me.HScrollBar1.BackColor = System.Drawing.Color.White
        Me.HScrollBar1.Location = New System.Drawing.Point(946, 3)
        Me.HScrollBar1.Maximum = 100000
        Me.HScrollBar1.Minimum = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(32, 22)
        Me.HScrollBar1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.HScrollBar1, "")
        Me.HScrollBar1.Value = 10000
        Me.HScrollBar1.Visible = False
        '
        '设置
        '
        Me.设置.Name = "设置"
        Me.设置.Size = New System.Drawing.Size(184, 22)
        Me.设置.Text = "设置"
        Me.设置.ToolTipText = "设置多功能窗体"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(181, 6)
        '
        '改名ToolStripMenuItem
        '
        Me.改名ToolStripMenuItem.Name = "改名ToolStripMenuItem"
        Me.改名ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.改名ToolStripMenuItem.Text = "重命名工作簿"
        Me.改名ToolStripMenuItem.ToolTipText = ""
        '
        '关闭其他工作簿ToolStripMenuItem
        '
        Me.关闭其他工作簿ToolStripMenuItem.Name = "关闭其他工作簿ToolStripMenuItem"
        Me.关闭其他工作簿ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.关闭其他工作簿ToolStripMenuItem.Text = "关闭其他工作簿"
        Me.关闭其他工作簿ToolStripMenuItem.ToolTipText = ""
        '
        '关闭所有工作簿ToolStripMenuItem
        '
        Me.关闭所有工作簿ToolStripMenuItem.Name = "关闭所有工作簿ToolStripMenuItem"
        Me.关闭所有工作簿ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.关闭所有工作簿ToolStripMenuItem.Text = "关闭所有工作簿"
        Me.关闭所有工作簿ToolStripMenuItem.ToolTipText = "关闭所有工作簿"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(181, 6)
        '
        '打开文档所在文件夹ToolStripMenuItem
        '
        Me.打开文档所在文件夹ToolStripMenuItem.Name = "打开文档所在文件夹ToolStripMenuItem"
        Me.打开文档所在文件夹ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.打开文档所在文件夹ToolStripMenuItem.Text = "打开工作簿所在文件夹"
        Me.打开文档所在文件夹ToolStripMenuItem.ToolTipText = ""
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(181, 6)
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabMenuItem, Me.设置, Me.ToolStripSeparator4, Me.改名ToolStripMenuItem, Me.关闭其他工作簿ToolStripMenuItem, Me.关闭所有工作簿ToolStripMenuItem, Me.ToolStripSeparator3, Me.打开文档所在文件夹ToolStripMenuItem, Me.ToolStripSeparator1})
        Me.ContextMenu.Name = "YJmenu"
        Me.ContextMenu.Size = New System.Drawing.Size(185, 154)
        '
        'TabMenuItem
        '
        Me.TabMenuItem.Image = Global.EXCEL必备工具箱.My.Resources.刷新
        Me.TabMenuItem.Name = "SX"
        Me.TabMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.TabMenuItem.Text = "刷新"
        Me.TabMenuItem.ToolTipText = ""
        '
        'MultiTabForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1366, 26)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.PicPrint)
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "MultiTabForm"
        Me.ShowInTaskbar = False
        Me.Text = "MultiTabForm"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents 设置 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 改名ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关闭其他工作簿ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关闭所有工作簿ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打开文档所在文件夹ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TabMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
