' A partial Windows Forms form class that declares the form's controls as event-bound fields,
' delegates all construction to InitializeComponents, and keeps a shared Instance reference.
' Dispose releases the component container first and then always hands off to the base Form
' disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ImageDownloadForm
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any handler declared with a Handles clause is
    ''' attached or detached automatically whenever the field is assigned. Friend lets other code in
    ''' the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents UrlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ActionButton As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Grp2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ChkOnlyPic As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tCookie As System.Windows.Forms.TextBox
    Friend WithEvents Grp3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tReferer As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents DRTP_YS As System.Windows.Forms.CheckBox
    Friend WithEvents DRTP_JZXS As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TSlable As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TCustomHeaderText As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TCustomHeaderName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel

    Private _isClosing As Boolean = False
    ''' <summary>
    ''' 定义ImageDownloadForm实例
    ''' </summary>
    Friend Shared Instance As ImageDownloadForm

    ''' <summary>
    ''' The constructor does nothing except call InitializeComponents, so every control field stays
    ''' Nothing until that call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponents()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base disposal still runs, releasing the window handle,
        ' even if disposing the container throws.
        Try
            ' disposing is True only on an explicit Dispose call and not from the finalizer, so
            ' the managed container is touched only in that case.
            If disposing Then
                ' The container can be Nothing, so it is checked before being disposed.
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            ' The base Form disposal runs last, after the container has been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
