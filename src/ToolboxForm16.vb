' A partial Windows Forms class that holds the fields for this form's tab pages, labels and link
' labels, and manages its disposal. Dispose releases the `_components` container before the base
' form is disposed. The constructor calls InitializeComponent before the form is used.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ToolboxForm16
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call (disposing is True) and
            ' only if it was created; on the finalizer path, managed objects are left alone.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally, so the form itself is still disposed if disposing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-bound
    ''' event handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label382 As System.Windows.Forms.Label
    ''' <summary>
    ''' The TabPage fields hold the form's pages; the labels and link labels are separate fields of
    ''' their own.
    ''' </summary>
    Friend WithEvents LowerAmountTab As System.Windows.Forms.TabPage
    Friend WithEvents Label392 As System.Windows.Forms.Label
    Friend WithEvents ColorSumCountTab As System.Windows.Forms.TabPage
    Friend WithEvents Label402 As System.Windows.Forms.Label
    Friend WithEvents Label412 As System.Windows.Forms.Label
    Friend WithEvents RegexTab As System.Windows.Forms.TabPage
    Friend WithEvents Label442 As System.Windows.Forms.Label
    Friend WithEvents Label422 As System.Windows.Forms.Label
    Friend WithEvents Label432 As System.Windows.Forms.Label
    Friend WithEvents Label462 As System.Windows.Forms.Label
    Friend WithEvents Label452 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel32 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel22 As System.Windows.Forms.LinkLabel
    Friend WithEvents CompanyNameByCreditCodeTab As System.Windows.Forms.TabPage
    Friend WithEvents LinkLabel42 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label472 As System.Windows.Forms.Label
    Friend WithEvents Label482 As System.Windows.Forms.Label
    Friend WithEvents Label492 As System.Windows.Forms.Label
    Friend WithEvents Label502 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label532 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel52 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label542 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel62 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label552 As System.Windows.Forms.Label
    Friend WithEvents Label592 As System.Windows.Forms.Label
    Friend WithEvents Label582 As System.Windows.Forms.Label
    Friend WithEvents Label572 As System.Windows.Forms.Label
    Friend WithEvents Label562 As System.Windows.Forms.Label
    Friend WithEvents Label602 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel82 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel92 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel102 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label512 As System.Windows.Forms.Label

    ''' <summary>
    ''' This initializer runs when the instance is built, before the constructor body and so before
    ''' InitializeComponent.
    ''' </summary>
    Private _cachedValue As String = Trim("") & ""

    ''' <summary>
    ''' InitializeComponent must run here before any control field is read, because until then those
    ''' fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
