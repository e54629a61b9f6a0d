' Designer-declared partial class for a Windows Forms form that uses Excel interop: it holds a
' group box with labels, radio buttons, text boxes and buttons, and a tab control whose five tab
' pages carry link labels. The form also keeps cached Excel state in fields: selected text, a
' workbook and four ranges. A shared field can hold one form instance. Dispose releases the
' designer's component container before the base form cleans up. The VB alias lets code name
' Microsoft.VisualBasic members as VB.xxx where the imported Excel namespace declares the same
' names.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.IO.Compression

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ExcelToolboxForm9
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ProcessButton As System.Windows.Forms.Button
    Friend WithEvents CommitButton As System.Windows.Forms.Button
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NoteButton As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The five tab pages below, declared as TabPage fields, sit under this control, and the
    ''' LinkLabel fields follow them.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents 字符 As System.Windows.Forms.TabPage
    Friend WithEvents 从文本中逐个挑出数 As System.Windows.Forms.LinkLabel
    Friend WithEvents 根据固定间隔符取字符串 As System.Windows.Forms.LinkLabel
    Friend WithEvents 日期 As System.Windows.Forms.TabPage
    Friend WithEvents 转换不规范的日期字符串 As System.Windows.Forms.LinkLabel
    Friend WithEvents 计算某日期到月底的天数 As System.Windows.Forms.LinkLabel
    Friend WithEvents 计算两个日期相差天数 As System.Windows.Forms.LinkLabel
    Friend WithEvents 日期所属季度 As System.Windows.Forms.LinkLabel
    Friend WithEvents 查找 As System.Windows.Forms.TabPage
    Friend WithEvents 多列转单列 As System.Windows.Forms.LinkLabel
    Friend WithEvents 单列转多列 As System.Windows.Forms.LinkLabel
    Friend WithEvents 双条件查找 As System.Windows.Forms.LinkLabel
    Friend WithEvents 根据简称查全称 As System.Windows.Forms.LinkLabel
    Friend WithEvents 提取唯一值 As System.Windows.Forms.LinkLabel
    Friend WithEvents 一对多查询 As System.Windows.Forms.LinkLabel
    Friend WithEvents 获取唯一值的个数 As System.Windows.Forms.LinkLabel
    Friend WithEvents 财税 As System.Windows.Forms.TabPage
    Friend WithEvents 只对可见值求和 As System.Windows.Forms.LinkLabel
    Friend WithEvents 小写金额转大写 As System.Windows.Forms.LinkLabel
    Friend WithEvents 个人所得税_2018年10月以前版 As System.Windows.Forms.LinkLabel
    Friend WithEvents 其他 As System.Windows.Forms.TabPage
    Friend WithEvents 获取当前工作表名称 As System.Windows.Forms.LinkLabel
    Friend WithEvents 获取当前工作簿名称 As System.Windows.Forms.LinkLabel
    Friend WithEvents 身份证号15位升18位 As System.Windows.Forms.LinkLabel
    Friend WithEvents 从身份证提取信息 As System.Windows.Forms.LinkLabel
    Friend WithEvents 个人所得税_2019年新版 As System.Windows.Forms.LinkLabel
    Friend WithEvents 根据固定间隔符统计数量 As System.Windows.Forms.LinkLabel
    Friend WithEvents 银行卡号校验 As System.Windows.Forms.LinkLabel

    Dim _selectedText As String
    ''' <summary>
    ''' These fields hold Excel COM objects, so each reference keeps its workbook or range reachable
    ''' for as long as the form holds it.
    ''' </summary>
    Dim _activeWorkbook As Workbook
    Dim _selectedRange As Range
    Dim _sourceRange As Range
    Dim _targetRange As Range
    Dim _anchorRange As Range
    ''' <summary>
    ''' Because the field is Shared and Friend, the whole type has one slot that any code in the
    ''' assembly can reach; it holds Nothing until it is assigned.
    ''' </summary>
    Friend Shared _instance As ExcelToolboxForm9

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposing is False when Dispose runs from a finalizer, so the managed container is
            ' released only on an explicit dispose. The null check covers a form that never
            ' created a container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is disposed even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
