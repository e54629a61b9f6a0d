' Converts cell references in Excel formulas between absolute, relative and mixed forms, over the
' selection, the active sheet's used range, or every unprotected sheet in the active workbook.
' Command1_Click reads the option buttons, backs up the target for undo and calls XlCtrnF once per
' range. XlCtrnF rewrites each formula with ConvertFormula and may rebuild the text character by
' character, using CountChar to decide. Instance must store the parent form before Command2 is
' clicked, because Command2 closes or reshows that form.
Option Explicit On
Imports Microsoft.Office.Interop
Public Class OptionsDialog
    ''' <summary>
    ''' Parent toolbox form, set only through Instance; Command2_Click dereferences it, so it is
    ''' Nothing until Instance runs.
    ''' </summary>
    Dim P As ExcelToolboxForm11
    Dim InstantiatingCtrl As Object = True
    Dim Canceled As Boolean = False
    Private Sub OptionsDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close, including the Me.Close calls in both command handlers, sets this flag.
        Canceled = True
    End Sub
    Public Function Instance(ByRef Frm As ExcelToolboxForm11) As Object
        P = Frm
    End Function
    Private Sub OptionsDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The owner comes from the helper rather than the caller.
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        InstantiatingCtrl = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Close()
        ' The parent's own keep-open checkbox decides whether the parent closes with this dialog
        ' or is shown again.
        If P.chk_PLnotClosing.Checked <> True Then
            P.Close()
        Else
            P.Show()
        End If
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim XlShPL As Excel.Worksheet
        Dim PeopleCount As Integer
        Dim CountOG As Integer
        Dim Countjs As Integer
        Dim Q As Excel.Range
        Try
            ' With no open workbook there is no active sheet, so the handler stops before touching
            ' ActiveSheet.
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("没有工作表", MsgBoxStyle.Information, "易用宝")
                Exit Sub
            End If
            XlShPL = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            Countjs = 0
            ' Countjs is passed as ConvertFormula's ToAbsolute value: 1 absolute, 2 absolute row
            ' and relative column, 3 relative row and absolute column, 4 relative. It stays 0 if
            ' no FS button is checked.
            If Me.FS1.Checked = True Then Countjs = 1
            If Me.FS2.Checked = True Then Countjs = 3
            If Me.FS3.Checked = True Then Countjs = 4
            If Me.FS4.Checked = True Then Countjs = 2
            PeopleCount = 0
            ' Only the selection and active-sheet scopes refuse a protected sheet; the workbook
            ' scope skips protected sheets one at a time instead.
            If Me.FW1.Checked = True OrElse Me.FW2.Checked = True Then
                If XlShPL.ProtectContents = True Then
                    MsgBox("", MsgBoxStyle.Information, "易用宝")
                    Exit Sub
                End If
            End If
            If Me.FW1.Checked = True Then
                If CStr(ExcelTools.ExcelHelper.ExcelApp.Selection.Address) <> "" Then Exit Sub
                Q = ExcelTools.ExcelHelper.ExcelApp.Selection
                ' Limiting the selection to the used range keeps a whole-column selection from
                ' covering empty cells; no overlap means nothing to convert.
                Q = ExcelTools.ExcelHelper.ExcelApp.Intersect(Q, XlShPL.UsedRange)
                If Q Is Nothing Then
                    MsgBox("", MsgBoxStyle.Information, "易用宝")
                    Exit Sub
                End If
                ' The backup is taken before any formula changes, so the undo record holds the
                ' original text.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(Q, 0)
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                PeopleCount = XlCtrnF(Q, Countjs)
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            End If
            If Me.FW2.Checked = True Then
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(XlShPL.UsedRange, 0)
                PeopleCount = XlCtrnF(XlShPL.UsedRange, Countjs)
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            End If
            If Me.FW3.Checked = True Then
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook, 1)
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
                ' Here the counts add up across sheets, while the single-range scopes assign the
                ' result directly.
                For CountOG = 1 To ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets.Count
                    XlShPL = ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets(CountOG)
                    If XlShPL.ProtectContents = False Then
                        PeopleCount = PeopleCount + XlCtrnF(XlShPL.UsedRange, Countjs)
                    End If
                Next
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            End If
            ' The operation is recorded after every backup in the chosen scope has been taken.
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation("所选区域下一个单元格是空白，将结果放入空一位的单元格")
            ' With the keep-open box checked the dialog stays up for another run; otherwise it
            ' closes before the count is shown.
            If chk_PLnotClosing.Checked = True Then
                Me.Activate()
            Else
                Me.Close()
            End If
            MsgBox("" & PeopleCount, MsgBoxStyle.Information, "易用宝")
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub


    Private Function XlCtrnF(ByRef AR As Excel.Range, ByVal nr As Integer) As Integer
        Dim Prt As String
        Dim Stad As Integer
        Dim Counts As Integer
        Dim sumC, RowEnd As Integer
        Dim CellsF As String
        Dim CellF As String
        Dim WsCell As Excel.Range
        Dim Prt1, Prt2 As String
        sumC = 0
        CellF = ""
        Prt = ""
        CellsF = ""
        Prt1 = ""
        Prt2 = ""
        Stad = 0
        Try
            ' SpecialCells raises an error when the range has no formula cells, which lands in the
            ' Catch and returns the count so far, here 0.
            For Each WsCell In AR.SpecialCells(Excel.XlCellType.xlCellTypeFormulas)
                CellF = CStr(WsCell.Formula)
                ' The reference style stays A1 because ToReferenceStyle is omitted; references are
                ' made relative to the cell itself.
                WsCell.Formula = ExcelTools.ExcelHelper.ExcelApp.ConvertFormula(WsCell.Formula, Excel.XlReferenceStyle.xlA1, , nr, WsCell)
                Prt = CStr(WsCell.Formula)
                ' The rebuild below runs only when the character counts of the original and
                ' converted formulas differ.
                If CountChar(CellF, "D4") <> CountChar(Prt, "D4") OrElse CountChar(CellF, "") <> CountChar(Prt, "") Then
                    CellsF = ""
                    Stad = 0
                    ' Two cursors walk in step: Counts through the converted text Prt, and Stad
                    ' through the original CellF. Stad is moved back or ahead where one text has
                    ' characters the other lacks.
                    For Counts = 1 To Len(Prt)
                        Stad = Stad + 1
                        Prt1 = Mid(CellF, Stad, 1)
                        Prt2 = Mid(Prt, Counts, 1)
                        If Prt1 = Prt2 Then
                            CellsF = CellsF & Prt2
                        ElseIf Prt2 = "" Then
                            Stad = Stad - 1
                            CellsF = CellsF & Prt2
                        ElseIf Prt2 = "D4" Then
                            If nr = 1 OrElse nr = 2 Then
                                If "" = Mid(Prt, Counts + 1, 1) Then CellsF = CellsF & ""
                            End If
                            If Prt1 <> "" Then Stad = Stad - 1
                        ElseIf Prt2 = "" Then
                            ' This scans forward to the first non-digit to find a number. If the
                            ' digits at Counts+1 and Counts+2 are "12" and Counts+3 is not a
                            ' digit, RowEnd is Counts+3 and Prt2 is "12".
                            For RowEnd = Counts + 1 To Len(Prt)
                                If Not IsNumeric(Mid(Prt, RowEnd, 1)) Then
                                    Prt2 = Mid(Prt, Counts + 1, RowEnd - Counts - 1)
                                    ' The number is treated as a sheet index and replaced by what
                                    ' GetSheetByIndex returns for it.
                                    Prt2 = CStr(ExcelTools.ExcelHelper.GetSheetByIndex(CInt(Val(Prt2))))
                                    If Mid(Trim(CellF), Stad, Len(Prt2)) = Prt2 Then
                                        Stad = Stad + Len(Prt2) - 1
                                        ' Setting Counts to RowEnd-1 lets the loop's Next step
                                        ' past the digit run, landing on RowEnd.
                                        Counts = RowEnd - 1
                                        CellsF = CStr(CellsF & IIf(nr = 1 OrElse nr = 3, "", "") & Prt2)
                                    End If
                                    If Mid(Trim(CellF), Stad, Len(Prt2) + 1) = "" & Prt2 Then
                                        Stad = Stad + Len(Prt2)
                                        Counts = RowEnd - 1
                                        CellsF = CStr(CellsF & IIf(nr = 1 OrElse nr = 3, "", "") & Prt2)
                                    End If
                                    Exit For
                                End If
                            Next RowEnd
                        Else
                            If Prt1 = "" Then Stad = Stad + 1
                        End If
                    Next Counts
                    WsCell.Formula = CellsF
                End If
                ' Every formula cell visited is counted, whether or not its text was rebuilt.
                sumC = sumC + 1
            Next WsCell
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return sumC
    End Function


    ''' <summary>
    ''' This counts how often Ch appears in the trimmed text by comparing one character at a time.
    ''' Empty or all-space text gives 0.
    ''' </summary>
    Private Function CountChar(ByVal Text As String, ByVal Ch As String) As Integer
        Dim ccc As Integer
        Dim z As String
        CountChar = 0
        z = Trim(Text)
        Try
            For ccc = 1 To Len(z)
                If Mid(z, ccc, 1) = Ch Then CountChar = CountChar + 1
            Next ccc
        Catch Ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Function
End Class
