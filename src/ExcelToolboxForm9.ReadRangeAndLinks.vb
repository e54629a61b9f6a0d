' Holds the dialog's code for turning an Excel range into reference text and for writing a formula
' into the active cell from a link. ReadRangeText builds that reference relative to the form's
' _anchorRange, so workbook and sheet parts appear only when the range lies elsewhere. The two
' link handlers share one path: choose a formula from the clicked link, check the active workbook,
' back up the active cell for undo, write the formula, record the operation, and close the form.
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If address is passed, it replaces the range's own relative A1 address. Returns an empty
    ''' string when rng is Nothing or when any step fails.
    ''' </summary>
    Private Function ReadRangeText(rng As Excel.Range, Optional address As String = "") As String
        Dim result As String = ""
        Dim sheet As Excel.Worksheet = Nothing
        Dim book As Excel.Workbook = Nothing
        Dim anchorSheet As Excel.Worksheet = Nothing
        Dim anchorBook As Excel.Workbook = Nothing
        Dim bookPart As String = Nothing
        Dim sheetPart As String = Nothing
        Try
            If rng Is Nothing Then
                MsgBox(ResourceLoader.StringResources.GetString(276758), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Return result
            End If
            sheet = rng.Parent
            book = sheet.Parent
            ' Any exception from here on, such as a missing anchor range, is sent to MsgErr and
            ' leaves result empty.
            anchorSheet = _anchorRange.Parent
            anchorBook = anchorSheet.Parent
            bookPart = ""
            If Not book Is anchorBook Then
                ' For an unsaved workbook the path is empty, so the first resource string is
                ' skipped and only the wrapped name remains.
                bookPart = CStr(book.Path & IIf(book.Path <> "", ResourceLoader.StringResources.GetString(17706), "") & ResourceLoader.StringResources.GetString(23774) & book.Name & ResourceLoader.StringResources.GetString(23780))
            End If
            sheetPart = ""
            If Not sheet Is anchorSheet Then
                sheetPart = sheet.Name
            End If
            If address = "" Then
                ' Uses relative, A1-style references, so a range B2:C3 gives "B2:C3" without
                ' dollar signs.
                address = rng.Address(False, False, Excel.XlReferenceStyle.xlA1)
            End If
            ' A range on the anchor's sheet yields just the address. Any other sheet wraps
            ' bookPart & sheetPart on both sides and adds the sheet resource string before the
            ' address. A range in another workbook is also on another sheet, so bookPart never
            ' appears without sheetPart.
            result = CStr(IIf(bookPart & sheetPart <> "", ResourceLoader.StringResources.GetString(19512), "") & bookPart & sheetPart & IIf(bookPart & sheetPart <> "", ResourceLoader.StringResources.GetString(19512), "") & IIf(sheetPart <> "", ResourceLoader.StringResources.GetString(83178), "") & address)
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return result
    End Function

    Private Sub OnCloseClicked(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub OnPersonalTaxLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Dim formula As String = ""
        ' Reads a property of the clicked control by name through late binding. An unmatched value
        ' leaves formula empty, so nothing is written but the form still closes.
        Select Case CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)
            Case ResourceLoader.StringResources.GetString(276462)
                formula = CStr(ResourceLoader.StringResources.GetString(284318))
            Case ResourceLoader.StringResources.GetString(276396)
                formula = CStr(ResourceLoader.StringResources.GetString(284576))
        End Select
        If formula <> "" Then
            ' The active workbook's full name must contain the resource string, compared
            ' case-sensitively. Otherwise the handler shows a message and exits without closing
            ' the form.
            If ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook Is Nothing OrElse InStr(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.FullName, CStr(ResourceLoader.StringResources.GetString(17706)), CompareMethod.Binary) = 0 Then
                MsgBox(ResourceLoader.StringResources.GetString(284690), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            Dim cell As Excel.Range = ExcelTools.ExcelHelper.ExcelApp.ActiveCell
            ' The cell is kept for undo before the formula is written. The undo record is named
            ' only after the write has succeeded.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(cell, 0)
            cell.Formula = formula
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(283384))
        End If
        Me.Close()
    End Sub

    Private Sub OnCountLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Dim formula As String = ""
        ' Works like OnPersonalTaxLinkClicked. The first case writes the same formula, and only
        ' the second case's formula differs.
        Select Case CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)
            Case ResourceLoader.StringResources.GetString(276462)
                formula = CStr(ResourceLoader.StringResources.GetString(284318))
            Case ResourceLoader.StringResources.GetString(276396)
                formula = CStr(ResourceLoader.StringResources.GetString(284708))
        End Select
        If formula <> "" Then
            If ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook Is Nothing OrElse InStr(ExcelTools.ExcelHelper.ExcelApp.ActiveWorkbook.FullName, CStr(ResourceLoader.StringResources.GetString(17706)), CompareMethod.Binary) = 0 Then
                MsgBox(ResourceLoader.StringResources.GetString(284690), MsgBoxStyle.Information, ResourceLoader.StringResources.GetString(3290))
                Exit Sub
            End If
            Dim cell As Excel.Range = ExcelTools.ExcelHelper.ExcelApp.ActiveCell
            ' Backs up the cell before the write and records the operation after it, in the same
            ' order as the other handler.
            ExcelTools.ExcelHelper.UndoRecord.BackupRange(cell, 0)
            cell.Formula = formula
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceLoader.StringResources.GetString(283384))
        End If
        Me.Close()
    End Sub
End Class
