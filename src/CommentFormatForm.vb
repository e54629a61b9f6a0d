' Applies one font name, size, bold, underline and auto-size setting to Excel cell comments in the
' selection, the active sheet or every sheet of the active workbook. On load it fills the font
' list from the installed fonts and restores the last font and size from saved settings, and the
' change handlers save them again once loading has finished. Command1 backs up the target for
' undo, passes each matching comment to SetCommentFont and records the operation. Command2 closes
' this form and then either closes or re-shows the ExcelToolboxForm11 given to Instance.
Imports Excel = Microsoft.Office.Interop.Excel
Public Class CommentFormatForm
    ''' <summary>
    ''' Set by Instance. Command2 reads its chk_PLnotClosing, so Instance must be called before
    ''' Command2 is clicked, or WithVars is Nothing there.
    ''' </summary>
    Private WithVars As ExcelToolboxForm11

    ''' <summary>
    ''' Stays True until UserForm_Initialize has filled the controls, so the change handlers do not
    ''' write the values being restored back to the settings. An exception during load leaves it
    ''' True, which turns saving off for this form.
    ''' </summary>
    Private isLoading As Boolean = True

    Shared Sub New()
        ResourceStrings.StringTable.Initialize()
        EmbeddedResources.ResourceLoader.EnsureInitialized()
    End Sub

    Public Function Instance(ByRef Frm As ExcelToolboxForm11)
        WithVars = Frm
    End Function

    Private Sub UserForm_Initialize(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)
            Dim ixf As New Drawing.Text.InstalledFontCollection, ff As Drawing.FontFamily
            For Each ff In ixf.Families
                FontComboBox.Items.Add(ff.Name)
            Next

            ' An empty stored font name falls back to a default string. The stored size is applied
            ' only when it is non-empty; otherwise SizeUpDown keeps its designer value.
            If ExcelTools.ExcelHelper.ReadSetting(ResourceStrings.StringTable.GetString(44448)) = "" Then
                FontComboBox.Text = ResourceStrings.StringTable.GetString(2690)
            Else
                FontComboBox.Text = ExcelTools.ExcelHelper.ReadSetting(ResourceStrings.StringTable.GetString(44448))
            End If
            If ExcelTools.ExcelHelper.ReadSetting(ResourceStrings.StringTable.GetString(44474)) <> "" Then
                SizeUpDown.Value = CDbl(ExcelTools.ExcelHelper.ReadSetting(ResourceStrings.StringTable.GetString(44474)))
            End If
            isLoading = False
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles Command2.Click
        Me.Close()
        If WithVars.chk_PLnotClosing.Checked = False Then
            WithVars.Close()
        Else
            WithVars.Show()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        Try
            Dim dft As Boolean = False
            ' CInt rounds the size to an even integer on ties, so 10.5 becomes 10 and 11.5 becomes
            ' 12.
            Dim fontName As String = FontComboBox.Text, sz As Integer = CInt(SizeUpDown.Value), cujcf As Boolean = BoldCheckBox.Checked, cxhx As Boolean = UnderlineCheckBox.Checked, autoFit As Boolean = cAutoSize.Checked
            Dim xapp As Excel.Application = ExcelTools.ExcelHelper.ExcelApp
            ' With no workbook open, nothing is changed and the form stays open.
            If xapp.Workbooks.Count = 0 Then Exit Sub
            Dim xws As Excel.Worksheet = ExcelTools.ExcelHelper.ExcelApp.ActiveSheet

            ' 所选区域
            If FirstRadio.Checked Then
                ' A protected sheet stops the run before any backup or change is made.
                If xws.ProtectContents = True Then
                    MsgBox(ResourceStrings.StringTable.GetString(44500), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If
                ' The whole used range is backed up, although only comments on selected cells are
                ' changed.
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(xws.UsedRange, 0)
                For Each xTe As Excel.Comment In xws.Comments
                    ' A comment's Parent is its cell. Intersect returns Nothing when that cell
                    ' lies outside the selection.
                    If xapp.Intersect(xTe.Parent, xapp.Selection) IsNot Nothing Then
                        dft = SetCommentFont(xTe, fontName, sz, cujcf, cxhx, autoFit)
                    End If
                Next
            End If

            ' 当前工作表
            If SecondRadio.Checked Then
                If xws.ProtectContents = True Then
                    MsgBox(ResourceStrings.StringTable.GetString(44500), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Exit Sub
                End If
                ExcelTools.ExcelHelper.UndoRecord.BackupRange(xws.UsedRange, 0)
                For Each xTe As Excel.Comment In xws.Comments
                    dft = SetCommentFont(xTe, fontName, sz, cujcf, cxhx, autoFit)
                Next
            End If

            ' 整个工作簿
            If ThirdRadio.Checked Then
                ExcelTools.ExcelHelper.UndoRecord.BackupWorkbook(xapp.ActiveWorkbook, 1)
                For i As Integer = 1 To xapp.ActiveWorkbook.Worksheets.Count
                    xws = xapp.ActiveWorkbook.Worksheets(i)
                    ' Protected sheets are named in a message and skipped while the loop goes on,
                    ' unlike the single-sheet branches, which stop.
                    If xws.ProtectContents = True Then
                        MsgBox(xws.Name & ResourceStrings.StringTable.GetString(44534), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
                    Else
                        For Each xTe As Excel.Comment In xws.Comments
                            dft = SetCommentFont(xTe, fontName, sz, cujcf, cxhx, autoFit)
                        Next
                    End If
                Next
            End If

            xws = Nothing
            xapp = Nothing
            ExcelTools.ExcelHelper.UndoRecord.RecordOperation(ResourceStrings.StringTable.GetString(44562))
            ' SetCommentFont always returns True, so this message appears whenever at least one
            ' comment was handled.
            If dft = True Then
                MsgBox(ResourceStrings.StringTable.GetString(44586), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
            End If
            If chk_PLnotClosing.Checked = False Then
                Me.Close()
            Else
                Me.Activate()
            End If
        Catch ex As Exception
            ' Comments changed before the error stay changed, and no undo operation is recorded.
            MsgBox(ex.Message, MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
            Exit Sub
        End Try
    End Sub

    Private Function SetCommentFont(ByRef Te As Excel.Comment, _
ByVal fontName As String, _
ByVal sz As Integer, _
ByVal cujcf As Boolean, _
ByVal cxhx As Boolean, _
ByVal autoFit As Boolean) As Boolean
        Try
            Dim txf As Excel.TextFrame = Te.Shape.TextFrame
            ' Characters() with no arguments covers the whole comment text.
            With txf.Characters().Font
                .Name = fontName
                .Size = sz
                .Bold = cujcf
                .Underline = cxhx
            End With
            txf.AutoSize = autoFit
        Catch ex As System.Exception
            ' After a failure the method still returns True, and the caller moves on to the next
            ' comment.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return True
    End Function

    Private Sub FontComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FontComboBox.SelectedIndexChanged
        If isLoading = False Then
            ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(44448), FontComboBox.Text)
        End If
    End Sub

    Private Sub SizeUpDown_ValueChanged(sender As Object, e As EventArgs) Handles SizeUpDown.ValueChanged
        If isLoading Then Exit Sub
        ExcelTools.ExcelHelper.WriteSetting(ResourceStrings.StringTable.GetString(44474), CStr(SizeUpDown.Value))
    End Sub
End Class
