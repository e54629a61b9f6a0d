' Writes the name of each shape on the active Excel worksheet into a cell next to or under that
' shape. Button1_Click reads the placement mode from the radio buttons and, when a multi-cell
' range is selected, keeps only shapes that touch it. It then loops over the sheet's Shapes and
' writes each kept shape's Name. ExcelHelper supplies the shared Excel application, the form
' position, the undo backup and record, and error reporting; the backup is taken before the loop
' and the operation is recorded after it.
Imports Microsoft.Office.Interop.Excel

Public Class ToolboxForm8
    Private Sub ToolboxForm8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = ExcelTools.ExcelHelper.GetFormLocation(Me)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If ExcelTools.ExcelHelper.ExcelApp.Workbooks.Count = 0 Then
                Return
            End If
            Dim ws As Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet
            Dim sf As Range = Nothing
            Dim celb As Range = Nothing
            Dim celc As Range = Nothing
            Dim addefault As String = Nothing
            Dim A1 As Boolean = False
            Dim MPNT As Boolean = False
            Dim MPHT As Boolean = False
            ' Str is the placement mode: 1 puts the name right of the shape on its top row, 2 on
            ' its top-left cell, and 3 one column left of that cell.
            Dim Str As Integer = 1

            If Me.RadioButton2.Checked Then
                Str = 2
            End If
            If Me.RadioButton3.Checked Then
                Str = 3
            End If

            With ws
                If .Shapes.Count = 0 Then
                    MsgBox("当前工作表没有图片！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                If .ProtectContents Then
                    MsgBox("工作表已保护，请先撤销保护！", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If

                '定义选定位置
                If TypeName(ExcelTools.ExcelHelper.ExcelApp.Selection) = "Range" Then
                    sf = ExcelTools.ExcelHelper.ExcelApp.Selection
                    ' A1 turns on only for a selection with more than one cell, so a single
                    ' selected cell or a non-range selection leaves every shape eligible.
                    If sf.Rows.Count > 1 OrElse sf.Columns.Count > 1 Then
                        A1 = True
                    End If
                    addefault = sf.Address(, , XlReferenceStyle.xlA1)
                End If

                ' The backup is taken before screen updating is switched off and before any cell
                ' is written.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(ExcelTools.ExcelHelper.ExcelApp.ActiveCell, 0)
                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = False

                For Each Aimg As Shape In .Shapes
                    ' MPNT is reset for each shape and decides whether that shape gets a name
                    ' written.
                    MPNT = True
                    If Aimg.Type = Microsoft.Office.Core.MsoShapeType.msoShapeTypeMixed _
                           Or Aimg.Type = Microsoft.Office.Core.MsoShapeType.msoComment _
                           Or Aimg.Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder _
                           Or Aimg.Type = Microsoft.Office.Core.MsoShapeType.msoTextEffect _
                           Or Aimg.Type = Microsoft.Office.Core.MsoShapeType.msoScriptAnchor _
                           Or Aimg.Type = Microsoft.Office.Core.MsoShapeType.msoTable Then
                        MPNT = False
                    End If
                    ' Form controls and OLE control objects are skipped as well, but only while
                    ' RetryCount is below 14 and IsDirty is false.
                    If ExcelTools.ExcelHelper.RetryCount < 14 AndAlso Not ExcelTools.ExcelHelper.IsDirty Then
                        If Aimg.Type = Microsoft.Office.Core.MsoShapeType.msoFormControl _
                               Or Aimg.Type = Microsoft.Office.Core.MsoShapeType.msoOLEControlObject Then
                            MPNT = False
                        End If
                    End If

                    If MPNT Then
                        celb = Aimg.TopLeftCell
                    End If

                    '名称关联检测
                    If A1 AndAlso MPNT Then
                        ' A union whose address equals the selection's own address means the cell
                        ' lies inside the selection. With sf = B2:D10, C3 gives "$B$2:$D$10" and
                        ' passes, while F3 gives "$B$2:$D$10,$F$3" and fails. A shape is kept if
                        ' either its top-left or its bottom-right cell passes.
                        If ExcelTools.ExcelHelper.ExcelApp.Union(celb, sf).Address(, , XlReferenceStyle.xlA1) <> addefault Then
                            If ExcelTools.ExcelHelper.ExcelApp.Union(Aimg.BottomRightCell, sf).Address(, , XlReferenceStyle.xlA1) <> addefault Then
                                MPNT = False
                            End If
                        End If
                    End If

                    If MPNT Then
                        MPHT = True
                        Select Case Str
                            Case 1
                                celc = Aimg.BottomRightCell
                                If celc.MergeCells Then
                                    celc = celc.MergeArea
                                End If
                                ' This takes the column just past the bottom-right cell, or past
                                ' its merged block, on the top-left row. A shape over B2:C5 gives
                                ' D2. If C5 is merged as C5:D6, the two-column offset lands on E,
                                ' so the result is E2.
                                celc = ws.Cells(celb.Row, celc.Offset(0, celc.Columns.Count).Column)
                                If celc.MergeCells Then
                                    ' A merged target is written through its first cell, where
                                    ' Excel keeps a merged area's value.
                                    celc = celc.MergeArea.Cells(1)
                                End If
                                celc.Value = Aimg.Name

                            Case 2
                                If celb.MergeCells Then
                                    celb = celb.MergeArea.Cells(1)
                                End If
                                celb.Value = Aimg.Name

                            Case 3
                                If celb.MergeCells Then
                                    celb = celb.MergeArea.Cells(1)
                                End If
                                ' A shape already in column A has no cell to its left, so its name
                                ' goes into the top-left cell itself.
                                If celb.Column > 1 Then
                                    celb = celb.Offset(0, -1)
                                End If
                                celb.Value = Aimg.Name

                        End Select
                    End If
                Next

                ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
                ExcelTools.ExcelHelper.UndoRecord.RecordOperation("复制完成")
            End With
            ' The form closes before the message. MPHT is true only if at least one shape name was
            ' written, so otherwise nothing is shown.
            Me.Close()
            If MPHT Then
                MsgBox("图片命名完成！", MsgBoxStyle.Information, "提示")
            End If
        Catch ex As Exception
            ' Any COM or Excel error in the loop ends the whole run and is reported through the
            ' shared helper.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

End Class
