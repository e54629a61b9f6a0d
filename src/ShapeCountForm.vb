' Counts the Excel shapes chosen by a radio-button scope and reports the totals by type in a
' message box. CD_Click picks the scope, walks the shapes and passes each one to CountShape, which
' adds to the category counters it receives ByRef. Screen updating is turned off during the walk
' and turned back on afterwards, on both the success path and the error path.
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core
Public Class ShapeCountForm
    Private Sub Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub T2P_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub CD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        Dim total, autoShapeCount, pictureCount, chartCount, textBoxCount, controlCount As Integer
        Dim sheet As Excel.Worksheet
        Dim app As Excel.Application
        Dim shp As Excel.Shape
        ' A negative result from GetKeyState opens a MessageDialog tagged with the clicked
        ' button's text, and no counting takes place.
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim frm As New MessageDialog
            frm.Tag = eventSender.Text
            frm.Show()
            Exit Sub
        End If
        total = 0
        autoShapeCount = 0
        pictureCount = 0
        chartCount = 0
        textBoxCount = 0
        controlCount = 0
        Try
            ' The label chosen here is placed in front of the report text.
            Dim info As String = ""
            sheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            If ActiveSheetRadio.Checked Then
                info = "格式复制"
            End If
            If WorkbookRadio.Checked Then
                info = "图片复制"
            End If
            If SelectionRadio.Checked Then
                info = "链接复制"
            End If
            Me.Hide()
            app = ExcelTools.ExcelHelper.ExcelApp
            app.ScreenUpdating = False
            If ActiveSheetRadio.Checked Then
                ' Counting is limited to shapes whose top-left cell falls inside the selected
                ' range. If the selection is not a Range, the report shows 0.
                If TypeName(app.Selection) = "Range" Then
                    For Each shp In sheet.Shapes
                        If app.Intersect(shp.TopLeftCell, app.Selection) IsNot Nothing Then
                            ' total counts every shape, but only five types have their own
                            ' counter. So three shapes made up of one picture, one autoshape and
                            ' one group report a total of 3, while the categories add up to only
                            ' 2.
                            total += 1
                            CountShape(shp, autoShapeCount, pictureCount, chartCount, textBoxCount, controlCount)
                        End If
                    Next
                End If
            End If
            If WorkbookRadio.Checked Then
                For Each shp In sheet.Shapes
                    total += 1
                    CountShape(shp, autoShapeCount, pictureCount, chartCount, textBoxCount, controlCount)
                Next
            End If
            ' SelectionRadio counts every shape on every sheet of the active workbook, chart sheets
            ' included.
            If SelectionRadio.Checked Then
                For Each sheetObj As Object In app.ActiveWorkbook.Sheets
                    For Each shp In sheetObj.Shapes
                        total += 1
                        CountShape(shp, autoShapeCount, pictureCount, chartCount, textBoxCount, controlCount)
                    Next
                Next
            End If
            app.ScreenUpdating = True
            app = Nothing
            ' The form closes before the message box opens, so the report is shown without the
            ' dialog.
            Me.Close()
            MsgBox(info & "共有对象" & total & "个" & vbCrLf & "其中图片" & pictureCount & "个" & vbCrLf & "自选图形" & autoShapeCount & "个" & vbCrLf & _
            "图表" & chartCount & "个" & vbCrLf & "文本框" & textBoxCount & "个" & vbCrLf & "控件" & controlCount & "个", _
            MsgBoxStyle.Information, "友情提示")
        Catch ex As Exception
            ' app is set only after the sheet is read. If an error happens before that, screen
            ' updating was never changed, and the form stays open behind the error message.
            If app IsNot Nothing Then
                app.ScreenUpdating = True
                Me.Close()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Information, "友情提示")
        End Try
    End Sub

    ''' <summary>
    ''' Each shape has exactly one Type, so it adds to at most one counter. Form controls and OLE
    ''' controls share the same counter.
    ''' </summary>
    Private Sub CountShape(ByRef shp As Excel.Shape, ByRef autoShapeCount As Integer, ByRef pictureCount As Integer, ByRef chartCount As Integer, ByRef textBoxCount As Integer, ByRef controlCount As Integer)
        If shp.Type = MsoShapeType.msoAutoShape Then
            autoShapeCount += 1
        End If
        If shp.Type = MsoShapeType.msoPicture Then
            pictureCount += 1
        End If
        If shp.Type = MsoShapeType.msoChart Then
            chartCount += 1
        End If
        If shp.Type = MsoShapeType.msoTextBox Then
            textBoxCount += 1
        End If
        If shp.Type = MsoShapeType.msoFormControl Or shp.Type = MsoShapeType.msoOLEControlObject Then
            controlCount += 1
        End If
    End Sub

    Private Sub ShapeCountForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim fReference As System.Windows.Forms.Form = Me
        ' The owner comes from the helper, so the dialog is attached to the window that
        ' GetOwnerForm returns.
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(fReference)
    End Sub
End Class
