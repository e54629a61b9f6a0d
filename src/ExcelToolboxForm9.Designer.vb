Partial Class ExcelToolboxForm9
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents HelpLabel As System.Windows.Forms.Label
    Friend WithEvents Label4x As System.Windows.Forms.Label
    Friend WithEvents SubmitButton As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents 中国式排名 As System.Windows.Forms.LinkLabel
    Friend WithEvents 查找最后一个非空单元格的值 As System.Windows.Forms.LinkLabel
    Friend WithEvents 跨多个工作表查找和条件求和 As System.Windows.Forms.LinkLabel
    Friend WithEvents 多列数据条件求和 As System.Windows.Forms.LinkLabel
    Friend WithEvents 生成下拉菜单 As System.Windows.Forms.LinkLabel
    Friend WithEvents 有错误值的数据求和 As System.Windows.Forms.LinkLabel
    Friend WithEvents 不足15分钟按15分钟计费 As System.Windows.Forms.LinkLabel
    Friend WithEvents Vloop逆向查找 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 合并单元格查询 As System.Windows.Forms.LinkLabel
    Friend WithEvents 合并单元格求和 As System.Windows.Forms.LinkLabel
    Friend WithEvents 根据名称匹配图片 As System.Windows.Forms.LinkLabel
    Friend WithEvents 单行转多行 As System.Windows.Forms.LinkLabel
    Friend WithEvents 个人所得税_2018年10至12月版 As System.Windows.Forms.LinkLabel
End Class
