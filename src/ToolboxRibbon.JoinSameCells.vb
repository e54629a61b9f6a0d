' Fills every cell of each merged area in the selection, clipped to the used range, with that
' area's first-cell value stored as text. Distinct merge-area addresses are collected first. Each
' area is then revisited with its number format switched to text while the value is written. A
' protected sheet stops it before any change, and errors appear in a message box.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports SheetHelpers
Imports WorkbookHelpers

Partial Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Private Sub 连接相同单元格内容(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = CallByName(sender, GetHelperItem(60378), CallType.Get)
            frm.Show()
            Exit Sub
        End If
        Try
            Dim CellAdd As String = ""
            Dim MyA As Excel.Application = AddInHelpers._excelApp
            Dim Xsht As Excel.Worksheet = MyA.ActiveSheet
            If Xsht.ProtectContents Then MsgBox(GetHelperItem(305014), vbInformation, GetHelperItem(1270)) : Exit Sub
            If TypeName(MyA.Selection) = "Range" Then
                Dim CurrentDataRange As Excel.Range = MyA.Intersect(MyA.Selection, Xsht.UsedRange)
                If CurrentDataRange Is Nothing Then Exit Sub
                RangeHelper.cancelMS(CurrentDataRange, 0)
                ' arr(0) is never used, and the last slot is always an empty placeholder. A new
                ' address fills it, then ReDim Preserve adds a fresh empty slot, so UBound(arr) =
                ' 1 means no merged area was found.
                Dim arr(1) As String
                For Each c As Excel.Range In CurrentDataRange
                    If c.MergeCells Then
                        Dim TD As String = c.MergeArea.Address(False, False) '合并单元格的第一个单元格的地址
                        Dim Ok As Boolean = False
                        Dim i As Integer = 1
                        ' This linear duplicate check is needed because every cell of one merged
                        ' area reports the same MergeArea address.
                        Do While i <= UBound(arr)
                            If arr(i) = TD Then Ok = True : Exit Do
                            i += 1
                        Loop
                        If Not Ok Then
                            arr(UBound(arr)) = TD
                            ReDim Preserve arr(arr.Length)
                        End If
                    End If
                Next
                If UBound(arr) = 1 Then MsgBox("无需合并!", vbInformation, GetHelperItem(1270)) : Exit Sub '没有合并单元格,返回1
                ' The filled slots are 1 to Length-2. For example, after A1:A3 and B1:B2, arr =
                ' {"", "A1:A3", "B1:B2", ""}, Length is 4, and i runs from 1 to 2.
                For i As Integer = 1 To arr.Length - 2
                    Dim currentrange As Microsoft.Office.Interop.Excel.Range = MyA.Range(arr(i))
                    CellAdd = CStr(currentrange.Cells(1).Value)
                    ' TryCast yields Nothing when the format is not a single string. Nothing
                    ' equals "" in VB, so the old format is then not put back.
                    Dim ff As String = TryCast(currentrange.NumberFormatLocal, String)
                    currentrange.NumberFormatLocal = "@"
                    Call Excel_缩小字体填充(currentrange)
                    For Each cc As Excel.Range In currentrange
                        cc.Formula = CellAdd
                    Next
                    If ff <> "" Then currentrange.NumberFormatLocal = ff
                Next
                MyA = Nothing
                System.Windows.Forms.MessageBox.Show("相同单元格内容连接成功!")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, GetHelperItem(1270))
        End Try
    End Sub
End Class
