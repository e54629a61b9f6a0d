' Inserts pictures into the comments of Excel cells, sizes each comment box from the form's width
' and height limits, and can shrink the image file first. Command1_Click reads the options and
' picks the cells: the selection, the active sheet's used range, or every unprotected sheet of the
' active workbook. It then passes each cell to pic_fit_comment, either directly while cycling
' through picked files or through System_pic_path, which matches cell text to file names. Both
' paths add to the shared counter num, which Command1_Click zeroes at the start and reports at the
' end.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports ExcelTools
Public Class PLpicComment
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Parent toolbox form, set through Instance; Command2 shows or closes it depending on its
    ''' keep-open checkbox.
    ''' </summary>
    Dim Frm As ExcelToolboxForm11
    Private OpenPath As Object = True
    Dim it_closing As Boolean = False
    Private Sub Form_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        it_closing = True
    End Sub
    ''' <summary>
    ''' Stores the caller's form so the close button can return to it; until this is called, Frm is
    ''' Nothing.
    ''' </summary>
    Function Instance(ByRef Frm As ExcelToolboxForm11)
        Me.Frm = Frm
    End Function
    Private Sub PLpicComment_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Owner = ExcelHelper.GetOwnerForm(Me)
        OpenPath = False
    End Sub
    ''' <summary>
    ''' Closes this form, then either brings the parent back or closes it too, following the
    ''' parent's chk_PLnotClosing option.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Close()
        If Frm.chk_PLnotClosing.Checked = True Then
            Frm.Show()
        Else
            Frm.Close()
        End If
    End Sub
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        ExcelHelper.ShowHelp(Me)
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            ' A source folder must be known before anything runs; one reload is tried, and if the
            ' folder is still empty the ZCTIP dialog is shown and the run stops.
            If ExcelHelper.SourceFolder = "" Then
                ExcelHelper.LoadSourceFolder()
                If ExcelHelper.SourceFolder = "" Then
                    Call New ZCTIP().ShowDialog()
                    Exit Sub
                End If
            End If
            If ExcelHelper.SourceFolder = "" Then Exit Sub
            If ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                MsgBox("请先打开一个工作簿！", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            Dim TmpSheet As Excel.Worksheet
            Dim bAllCells As Boolean
            Dim nFWLSx As Boolean
            Dim lfdlen As Double
            Dim LSGD As Double
            Dim nFWLC As Boolean
            Dim bGs As Boolean
            Dim FileName As String()
            Dim myRng As Excel.Range
            TmpSheet = ExcelHelper.ExcelApp.ActiveSheet
            ' bAllCells applies only to selection mode; then every selected cell gets a picture in
            ' turn from the picked files, whatever the cell holds, instead of being matched by its
            ' text.
            bAllCells = False
            If FW1.Checked = True Then
                If chkYCTJ.Checked = True Then
                    bAllCells = True
                End If
            End If
            nFWLSx = chkOnlySX.Checked
            lfdlen = NumericUpDown1.Value
            LSGD = NumericUpDown2.Value
            nFWLC = LockZHB.Checked
            bGs = Compress.Checked
            ' Resets the shared counter so the final message reports only this run.
            num = 0
            FileName = Nothing
            ' Selection and used-range modes work on the active sheet only, so a protected active
            ' sheet stops the run; the all-sheets mode skips protected sheets one by one instead.
            If FW1.Checked = True OrElse FW2.Checked = True Then
                If TmpSheet.ProtectContents Then
                    MsgBox("当前工作表已被保护，不能插入批注！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
            End If
            If FW1.Checked = True Then
                If TypeName(ExcelHelper.ExcelApp.Selection) <> "Range" Then Exit Sub
                myRng = ExcelHelper.ExcelApp.Selection
                If Not bAllCells Then
                    ' Name matching needs only cells that can hold values, so the selection is cut
                    ' to the used range; an empty intersection leaves nothing to match.
                    myRng = ExcelHelper.ExcelApp.Intersect(myRng, TmpSheet.UsedRange)
                    If myRng Is Nothing Then
                        MsgBox("您选择的区域中没有单元格！，不能插入图片，请重新选择", MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                    FileName = ExcelHelper.BrowseFolderFiles(False, "请选择图片所在的文件夹", "*.GIF;*.JPG;*.JPEG;*.BMP;*.PNG")
                    If FileName Is Nothing Then
                        MsgBox("未找到任何图片文件！", MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                    Call System_pic_path(FileName, myRng, nFWLSx, lfdlen, LSGD, nFWLC, bGs)
                Else
                    For Each Mr_Area As Excel.Range In myRng.Areas
                        ' A full-row or full-column area would make the cycling loop visit every
                        ' cell of the sheet, so such selections are refused.
                        If Mr_Area.Rows.Count = TmpSheet.Rows.Count OrElse Mr_Area.Columns.Count = TmpSheet.Columns.Count Then
                            MsgBox("您选择的区域包含了整个工作表，区域选择过大，请不要全选工作表内的所有单元格，请重新选择区域，或使用其他方式插入批注图片", vbOKOnly + MsgBoxStyle.Information, "提示")
                            Exit Sub
                        End If
                    Next
                    Dim CellCount As Long
                    CellCount = ExcelHelper.CountRangeCells(myRng)
                    ' Above 10000 cells the user must answer Yes to go on; any other answer stops
                    ' the run.
                    If CellCount > 10000 Then
                        If MsgBox("选定的单元格数量较多，是否继续？单元格数：" & CellCount, MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
                            Exit Sub
                        End If
                    End If
                    Dim XT3Files As List(Of String)
                    Dim Dialog1_Open As Microsoft.Office.Core.FileDialog
                    Dim i As Integer
                    XT3Files = New List(Of String)
                    ' Office file picker with multi-select; if it is cancelled, SelectedItems is
                    ' empty and the run ends at the count check below.
                    Dialog1_Open = ExcelHelper.ExcelApp.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFilePicker)
                    With Dialog1_Open
                        .Filters.Add("图片格式支持为", "*.GIF;*.JPG;*.JPEG;*.BMP;*.EMF;*.WMF;*.TIF;*.PNG", 1)
                        .Title = ("选择要插入批注的图片")
                        .AllowMultiSelect = True
                        .ButtonName = ("插入图片")
                        .Show()
                    End With
                    For i = 1 To Dialog1_Open.SelectedItems.Count
                        XT3Files.Add(Dialog1_Open.SelectedItems.Item(i))
                    Next
                    Dialog1_Open = Nothing
                    If XT3Files.Count = 0 Then Exit Sub
                    ' Index into XT3Files that wraps around, so with 3 files and 5 cells the cells
                    ' get files 0, 1, 2, 0, 1.
                    Dim xRowIndex As Integer
                    xRowIndex = 0
                    For Each xRow1 As Excel.Range In myRng
                        If pic_fit_comment(xRow1, XT3Files(xRowIndex), nFWLSx, lfdlen, LSGD, nFWLC, bGs) = True Then
                            num = num + 1
                        End If
                        If xRowIndex >= XT3Files.Count - 1 Then
                            xRowIndex = 0
                        Else
                            xRowIndex = xRowIndex + 1
                        End If
                    Next
                End If
            End If
            If FW2.Checked = True Then
                FileName = ExcelHelper.BrowseFolderFiles(False, "请选择图片所在的文件夹", "*.GIF;*.JPG;*.JPEG;*.BMP;*.PNG")
                If FileName Is Nothing Then
                    MsgBox("未找到任何图片文件！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                Call System_pic_path(FileName, TmpSheet.UsedRange, nFWLSx, lfdlen, LSGD, nFWLC, bGs)
            End If
            If FW3.Checked = True Then
                FileName = ExcelHelper.BrowseFolderFiles(False, "请选择图片所在的文件夹", "*.GIF;*.JPG;*.JPEG;*.BMP;*.PNG")
                If FileName Is Nothing Then
                    MsgBox("未找到任何图片文件！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                Dim M As Integer
                For M = 1 To ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets.Count
                    ' Each sheet is scanned by name matching over its used range; protected sheets
                    ' are passed over without a message.
                    TmpSheet = ExcelHelper.ExcelApp.ActiveWorkbook.Worksheets(M)
                    If TmpSheet.ProtectContents = False Then
                        Call System_pic_path(FileName, TmpSheet.UsedRange, nFWLSx, lfdlen, LSGD, nFWLC, bGs)
                    End If
                Next
            End If
            ' Keeps the form open or closes it before the summary, as the keep-open checkbox says.
            If chk_PLnotClosing.Checked = True Then
                Me.Activate()
            Else
                Me.Close()
            End If
            MsgBox("已完成，共插入批注图片数量：" & num, MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
    ''' <summary>
    ''' chkYCTJ is usable only in selection mode.
    ''' </summary>
    Private Sub FW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FW3.CheckedChanged, FW2.CheckedChanged, FW1.CheckedChanged
        chkYCTJ.Enabled = FW1.Checked
    End Sub
    ''' <summary>
    ''' Replaces any comment on MR with one whose fill is the picture, sized from the image and the
    ''' two limits; it returns True once the Try block ends, even when an error was reported, so
    ''' callers count each call.
    ''' </summary>
    Private Function pic_fit_comment(ByRef MR As Excel.Range, ByVal myPicFileName As String, ByVal nFWLSx As Boolean, ByVal lfdlen As Double, ByVal LSGD As Double, ByVal nFWLC As Boolean, ByVal bGs As Boolean) As Boolean
        Try
            Dim newPicComment As System.Drawing.Image
            Dim myGd As Double, myKd As Double
            Dim myR As Excel.Range
            Dim newWidth As Double
            Dim newScale As Double
            Dim newHeight As Double
            Dim CSBJ As Boolean
            myR = MR
            If myR.Comment IsNot Nothing Then
                myR.Comment.Delete()
            End If
            myR.AddComment("")
            newPicComment = System.Drawing.Image.FromFile(myPicFileName)
            myKd = newPicComment.Width
            myGd = newPicComment.Height
            ' Width-to-height ratio, used to keep the picture's proportions when the size is
            ' locked.
            newScale = myKd / myGd
            CSBJ = False
            ' CSBJ decides whether the limits are applied: always when the shrink-only option is
            ' off, and otherwise only when the image exceeds either limit; the image's pixel sizes
            ' are compared with the limits as they stand.
            If nFWLSx = False Then
                CSBJ = True
            Else
                If myKd > lfdlen OrElse myGd > LSGD Then
                    CSBJ = True
                End If
            End If
            If CSBJ Then
                ' With the lock option, the height starts at the height limit and drops in 0.1
                ' steps until the width fits. Example: limits 80 wide and 100 high, image 400x200
                ' (ratio 2); height 100 gives width 200, so the height falls to about 40 and the
                ' width to about 80.
                If nFWLC Then
                    newHeight = LSGD
                    newWidth = newHeight * newScale
                    Do While newWidth > lfdlen
                        newHeight = newHeight - 0.1
                        newWidth = newHeight * newScale
                    Loop
                    If newHeight < 0 Then newHeight = 0
                    If newWidth < 0 Then newWidth = 0
                    LSGD = newHeight
                    lfdlen = newWidth
                End If
            Else
                ' Under the shrink-only option, an image within both limits keeps its own size.
                lfdlen = myKd
                LSGD = myGd
            End If
            ' When CSBJ is set without the lock option, the limits are used unchanged, so the
            ' picture may be stretched to fit that box.
            myR.Comment.Shape.Width = lfdlen
            myR.Comment.Shape.Height = LSGD
            ' Compression redraws the picture at the comment size with bicubic interpolation, and
            ' the fill then uses this smaller copy instead of the original file.
            If bGs Then
                Dim tmpPicRef As System.Drawing.Bitmap
                Dim ClGraphics As System.Drawing.Graphics
                Dim myFileName As String
                tmpPicRef = New System.Drawing.Bitmap(CInt(lfdlen), CInt(LSGD))
                ClGraphics = System.Drawing.Graphics.FromImage(tmpPicRef)
                ClGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                ClGraphics.DrawImage(newPicComment, 0, 0, CInt(lfdlen), CInt(LSGD))
                ClGraphics.Dispose()
                ' The same temporary path is overwritten on each call; UserPicture reads it right
                ' afterwards, so one file serves every cell in turn.
                myFileName = Environment.GetEnvironmentVariable("TEMP") & "\EXCEL_XLS_PicTemp.jpg"
                tmpPicRef.Save(myFileName)
                tmpPicRef.Dispose()
                myPicFileName = myFileName
            End If
            newPicComment.Dispose()
            ' A hidden comment shows its picture only when the pointer rests on the cell.
            myR.Comment.Visible = False
            myR.Comment.Shape.Fill.Transparency = 0
            myR.Comment.Shape.Fill.UserPicture(myPicFileName)
            myR = Nothing
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Adds picture comments to each cell in rng whose text equals a file's name, with or without
    ''' the extension; for example, both the cell text A01 and the cell text A01.png match the file
    ''' A01.png.
    ''' </summary>
    Private Sub System_pic_path(ByRef FileName() As String, _
                                ByRef rng As Excel.Range, _
                                ByVal nFWLSx As Boolean, _
                                ByVal lfdlen As Double, _
                                ByVal LSGD As Double, _
                                ByVal nFWLC As Boolean, _
                                ByVal bGs As Boolean)
        Dim CellText As String = ""
        Try
            For Each MR As Excel.Range In rng
                Dim CellValue As Object = MR.Value
                ' Empty cells and error values are skipped before CStr converts the value.
                If TypeName(CellValue) <> "Nothing" Then
                    If Not ExcelToolbox.ToolboxModule.IsErrorValue(CellValue) Then
                        CellText = CStr(CellValue)
                        If CellText <> "" Then
                            ' Every file is checked, so if both A01.jpg and A01.png exist, the
                            ' comment is rebuilt twice, the last match wins, and num rises by two.
                            For Each PicFile As String In FileName
                                If IO.Path.GetFileNameWithoutExtension(PicFile) = CellText OrElse IO.Path.GetFileName(PicFile) = CellText Then
                                    If pic_fit_comment(MR, PicFile, nFWLSx, lfdlen, LSGD, nFWLC, bGs) = True Then
                                        num = num + 1
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            Next MR
        Catch ex As Exception
            ExcelHelper.MsgErr()
        End Try
    End Sub
    ''' <summary>
    ''' Count of comments added in the current run, shared by Command1_Click, System_pic_path and
    ''' the cycling loop.
    ''' </summary>
    Dim num As Integer = 0
End Class
