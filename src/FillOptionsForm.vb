' Adds text before and after cell contents on a worksheet, either in the current selection or in
' the sheet's used range. 增加内容 chooses the range, walks its cells, builds each new text with
' BuildFormulaText and hands it to WriteCell, which writes it as a value or as a formula.
' _isClosing is set by the FormClosing handler and checked inside the loop, so closing the form
' stops the run. Instance must be called before Command2 is clicked, because OnRunClicked uses the
' stored parent form.
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class FillOptionsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents OnlyValue As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' 增加内容 checks this after each DoEvents, so closing the form mid-run restores Excel's cursor,
    ''' screen updating and alert settings and then stops.
    ''' </summary>
    Private _isClosing As Boolean 'windows窗体动作为：正在关闭窗体

    ''' <summary>
    ''' Set only by Instance; OnRunClicked reads its chk_PLnotClosing box and activates or closes
    ''' it.
    ''' </summary>
    Private _parentForm As ExcelToolboxForm11
    Private _pendingState As Object = True
    ''' <summary>
    ''' Incremented by WriteCell for each failed write in its inner Try; the shown code never resets
    ''' it.
    ''' </summary>
    Private _errorCount As Integer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _isClosing = True
    End Sub

    Public Function Instance(ByRef Frm As ExcelToolboxForm11)
        _parentForm = Frm
    End Function

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
        _pendingState = False
    End Sub

    ''' <summary>
    ''' Hides this form; the parent stays open and is brought forward when its checkbox is ticked,
    ''' otherwise it is closed.
    ''' </summary>
    Private Sub OnRunClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.Hide()
        If _parentForm.chk_PLnotClosing.Checked Then
            _parentForm.Activate()
            Exit Sub
        End If
        _parentForm.Close()
    End Sub

    Public Sub 增加内容(ByVal IsQM As Boolean, ByVal QMpos As Integer, ByVal QMtext As String, ByVal IsHM As Boolean, _
                     ByVal HMpos As Integer, ByVal HMtext As String, ByVal isSZ As Boolean, _
                     ByVal IsHLblank As Boolean, ByVal IsOnlyValue As Boolean, ByVal IsOnlyFormula As Boolean, _
                     ByRef SH As Worksheet)
        Dim myApp As Excel.Application
        Dim oldS As String
        Dim myV As String
        Dim newS As String
        Dim vList As Object
        Dim flagNotStringAndNumber As Boolean
        Try
            Dim myRg As Range = Nothing
            myApp = ExcelTools.ExcelHelper.ExcelApp
            ' SH is ByRef, so when the caller passes Nothing its variable receives the active
            ' sheet.
            If IsNothing(SH) Then
                SH = myApp.ActiveSheet
            End If
            ' A protected sheet shows a message and returns before any cell is changed.
            If SH.ProtectContents = True Then
                MsgBox(GetLocalizedString(90580) & SH.Name & GetLocalizedString(44534), MsgBoxStyle.Information, GetLocalizedString(3290))
                Exit Sub
            End If
            If Me.FillModeOne.Checked Then
                ' In FillModeOne, a selection whose type name differs from
                ' GetLocalizedString(3388) makes the method return without a message.
                If TypeName(myApp.Selection) <> GetLocalizedString(3388) Then
                    Exit Sub
                End If
            End If
            ' Without FillModeOne the whole UsedRange is used; with IsHLblank the selection is cut
            ' to the used area, so empty rows or columns outside it are never visited. Intersect
            ' returns Nothing when they do not overlap, and the next check stops the run.
            If Not Me.FillModeOne.Checked Then
                myRg = SH.UsedRange
            ElseIf IsHLblank Then
                myRg = myApp.Intersect(myApp.Selection, myApp.ActiveSheet.UsedRange)
            Else
                myRg = myApp.Selection
            End If
            If myRg Is Nothing Then Exit Sub
            ' Only visible cells are kept here, and the result can be Nothing, so the check is
            ' repeated after it.
            If Me.KjCheck.Checked Then
                myRg = ExcelTools.ExcelHelper.UndoRecord.GetVisibleCells(myRg)
            End If
            If myRg Is Nothing Then Exit Sub
            If Me.FillModeOne.Checked Then
                ' Only selections are counted: 12000 cells, for example, trigger the Yes/No
                ' prompt, and No cancels before anything is written.
                Dim cellCount As Long = ExcelTools.ExcelHelper.CountRangeCells(myRg)
                If cellCount > 10000 Then
                    If MsgBox(GetLocalizedString(336884) & Format(cellCount, GetLocalizedString(16266)) & GetLocalizedString(336910), MsgBoxStyle.Question + MsgBoxStyle.YesNo, GetLocalizedString(3290)) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False
            myV = ""
            flagNotStringAndNumber = False
            ExcelTools.ExcelHelper.ExcelApp.Cursor = XlMousePointer.xlWait
            vList = Nothing
            newS = ""
            For Each cc As Range In myRg
                ' DoEvents lets the FormClosing handler run during a long loop, so _isClosing can
                ' turn True between cells.
                System.Windows.Forms.Application.DoEvents()
                If _isClosing Then
                    ExcelTools.ExcelHelper.ExcelApp.Cursor = XlMousePointer.xlDefault
                    ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                    ExcelTools.ExcelHelper.ExcelApp.DisplayAlerts = True
                    ExcelTools.ExcelHelper.ExcelApp.AskToUpdateLinks = True
                    Exit Sub
                End If
                vList = cc.Value
                ' Cells with a value go through the text rules below; empty cells fall to the Else
                ' branch.
                If cc.Value IsNot Nothing Then
                    oldS = cc.Formula
                    ' Without isSZ, the formula text is edited. Cells starting with
                    ' GetLocalizedString(5196) are written back as formulas; other cells are written
                    ' as values and are skipped when IsOnlyFormula is set.
                    If Not isSZ Then
                        If Strings.Left(oldS, 1) <> GetLocalizedString(5196) Then
                            If Not IsOnlyFormula Then
                                If ExcelTools.ExcelHelper.IsTextNumber(vList) Then
                                    vList = ExcelTools.ExcelHelper.TextToNumberOrOtherObject(vList, True)
                                End If
                                oldS = BuildFormulaText(IsQM, QMpos, QMtext, IsHM, HMpos, HMtext, oldS)
                                WriteCell(cc, oldS, True)
                            End If
                        Else
                            oldS = BuildFormulaText(IsQM, QMpos, QMtext, IsHM, HMpos, HMtext, oldS)
                            WriteCell(cc, oldS, False)
                        End If
                    Else
                        ' With isSZ the cell's value is used instead of its formula text;
                        ' IsOnlyValue skips cells whose formula starts with
                        ' GetLocalizedString(5196), and without it every non-empty cell is
                        ' processed.
                        flagNotStringAndNumber = False
                        If IsOnlyValue Then
                            If Mid(oldS, 1, 1) <> GetLocalizedString(5196) Then
                                flagNotStringAndNumber = True
                            End If
                        Else
                            flagNotStringAndNumber = True
                        End If
                        If flagNotStringAndNumber Then
                            If ExcelTools.ExcelHelper.IsTextNumber(vList) Then
                                vList = ExcelTools.ExcelHelper.TextToNumberOrOtherObject(vList, True)
                            End If
                            ' The value is converted to a String here; a value that becomes an
                            ' empty string is left unchanged.
                            myV = vList
                            If myV <> "" Then
                                newS = BuildFormulaText(IsQM, QMpos, QMtext, IsHM, HMpos, HMtext, myV)
                                WriteCell(cc, newS, True)
                            End If
                        End If
                    End If
                Else
                    ' Empty cells are skipped when IsHLblank is set; otherwise they receive only
                    ' the two added texts, written as a value.
                    If IsHLblank = True Then Continue For
                    WriteCell(cc, QMtext & HMtext, True)
                End If
            Next
            ExcelTools.ExcelHelper.ExcelApp.Cursor = XlMousePointer.xlDefault
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            myApp = Nothing
        Catch ex As Exception
            ' An exception stops the remaining cells, and the cursor and screen updating set
            ' earlier are not restored on this path.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Only failures in the GetLocalizedString(5196) branch are counted in _errorCount and coloured
    ''' with ColorIndex 3. Other write errors only show the generic error message.
    ''' </summary>
    Private Sub WriteCell(ByRef myRg As Excel.Range, ByVal s As String, ByVal IsValue As Boolean)
        Try
            ' Text that does not start with GetLocalizedString(5196) is written directly. Text
            ' that does start with it goes through the inner Try, so a failing cell is marked and
            ' the caller's loop moves on to the next cell.
            If Mid(s, 1, 1) <> GetLocalizedString(5196) Then
                If IsValue Then
                    myRg.Value = s
                Else
                    myRg.Formula = s
                End If
            Else
                Try
                    If IsValue Then
                        ' For value writes the text is first passed through
                        ' TextToNumberOrOtherObject, so it can be stored as a number or another
                        ' object instead of plain text.
                        myRg.Value = ExcelTools.ExcelHelper.TextToNumberOrOtherObject(s, True)
                    Else
                        myRg.Formula = s
                    End If
                Catch ex1 As Exception
                    _errorCount += 1
                    myRg.Interior.ColorIndex = 3
                End Try
            End If
        Catch ex As Exception
            ' The error is handled here and not rethrown, so 增加内容 continues with its next cell
            ' after the message.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

End Class
