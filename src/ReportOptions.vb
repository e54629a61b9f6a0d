''' <summary>
''' The sheet picker the merge tools open before they gather sheets (declared in no file; written
''' from its callers). It lists the sheets of the chosen workbooks (a folder's, with its subfolders
''' when Czml is ticked, when cWJJ is ticked; else files picked in a dialog); OK leaves the ticked
''' ones in ExcelHelper.Entries (paths) and ExcelHelper.Keywords (sheet names), both from index 1,
''' and their number in SelectedCount (0 = cancelled).
''' </summary>
Public Class ReportOptions
    Inherits System.Windows.Forms.Form

    Public WithEvents cWJJ As New CheckBox With {.Location = New Point(12, 8), .AutoSize = True, .Text = "cWJJ"}
    Public WithEvents Czml As New CheckBox With {.Location = New Point(100, 8), .AutoSize = True, .Text = "Czml"}
    Public WithEvents SheetList As New CheckedListBox With {.Location = New Point(12, 32), .Size = New Size(400, 260), .CheckOnClick = True}
    Public WithEvents OkButton As New Button With {.Location = New Point(252, 300), .Text = "确定"}
    Public WithEvents CancelButton2 As New Button With {.Location = New Point(336, 300), .Text = "取消"}
    Public Option1_Checked As Boolean
    Public Option2_Checked As Boolean
    Public SelectedCount As Integer

    Public Sub New()
        Controls.AddRange(New Control() {cWJJ, Czml, SheetList, OkButton, CancelButton2})
        ClientSize = New Size(424, 336)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>Lists "path|sheet" for each sheet of the chosen workbooks; none chosen closes the picker.</summary>
    Private Sub ListSheets(sender As Object, e As EventArgs) Handles Me.Shown
        ExcelTools.ExcelHelper.CollectFiles(cWJJ.Checked, Czml.Checked, True, "", "Excel", "*.xls*")
        Dim files As String() = TryCast(ExcelTools.ExcelHelper.State, String())
        If files Is Nothing Then Close() : Return
        For i As Integer = 1 To UBound(files)
            Dim names As String() = ExcelTools.ExcelHelper.GetWorkbookSheetNames(files(i))
            If names Is Nothing Then Continue For
            For Each name As String In names
                SheetList.Items.Add(files(i) & "|" & name)
            Next
        Next
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        SelectedCount = SheetList.CheckedItems.Count
        ReDim ExcelTools.ExcelHelper.Entries(SelectedCount)
        ReDim ExcelTools.ExcelHelper.Keywords(SelectedCount)
        For i As Integer = 1 To SelectedCount
            Dim parts As String() = CStr(SheetList.CheckedItems(i - 1)).Split("|"c)
            ExcelTools.ExcelHelper.Entries(i) = parts(0)
            ExcelTools.ExcelHelper.Keywords(i) = parts(1)
        Next
        Close()
    End Sub

    Private Sub CancelButton2_Click(sender As Object, e As EventArgs) Handles CancelButton2.Click
        SelectedCount = 0
        Close()
    End Sub
End Class
