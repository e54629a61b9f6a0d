' Declares one form check box field and a private value type that groups index, size, text and
' enabled values for layouts.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Win32
Imports System.Math
Imports System.Security.Cryptography
Imports System.Drawing.Text
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic
Imports System
Imports VB = Microsoft.VisualBasic
Imports 算法
Partial Public Class MergeToolForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets form methods bind to this check box's events through Handles Check2 clauses.
    ''' </summary>
    Public WithEvents Check2 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' As a Structure, assignment copies every field, so changing a copy leaves the original
    ''' unchanged.
    ''' </summary>
    Private Structure LayoutInfo
        Public FirstIndex As Integer
        Public SecondIndex As Integer
        Public Label As String
        Public Total As Integer
        Public Width As Integer
        Public IsEnabled As Boolean
        Public Caption As String
        Public Height As Integer
    End Structure
End Class
