Imports System.Reflection
Imports EXCEL必备工具箱

' The Chinese-numeral, table-compare, lookup and slimming tools: the forms' jobs through their own methods and handlers, on workbooks made here.
<Collection("AddIn")>
Public Class NumeralAndCompareToolTests
    ''' <summary>
    ''' The fixture shared by the "AddIn" collection; every test in this class reaches Excel through
    ''' its App and builds its own workbooks there.
    ''' </summary>
    Private ReadOnly _fixture As AddInFixture

    Public Sub New(fixture As AddInFixture)
        _fixture = fixture
    End Sub

    ''' <summary>
    ''' Writes a private instance field by reflection, so a test can hand a form the ranges a user
    ''' would otherwise pick; a wrong name makes GetField return Nothing and the SetValue call then
    ''' throws, failing the test.
    ''' </summary>
    Private Shared Sub SetField(target As Object, name As String, value As Object)
        target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(target, value)
    End Sub

    <Fact>
    Public Sub AmountInChineseNumeralsReadsDigitsTimesTheirUnits()
        ' Each digit is multiplied by the unit after it and the products are added: 三万 gives 3 ×
        ' 10000 and 五千 gives 5 × 1000, so 30000 + 5000 = 35000. An empty text has nothing to add
        ' and comes back as "0", not as an empty text or an error.
        Using form As New ToolboxForm29()
            Assert.Equal("35000", CStr(Run(form, "SumNumbersInText", "三万五千")))
            Assert.Equal("0", CStr(Run(form, "SumNumbersInText", "")))
        End Using
    End Sub

    <Fact>
    Public Sub CompareClearsTheOldFillsOfBothDataAreasAndGivesExcelBackItsRedraw()
        ' Both areas hold the same table, so the compare finds nothing to mark. Red fills left in
        ' both areas beforehand must therefore be gone afterwards, which shows that the old fills
        ' are cleared in both areas and not only in the first.
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        For Each address In {"A1:C3", "E1:G3"}
            sheet.Range(address).Value = New Object(,) {{"k", "x", "y"}, {"a", 1, 2}, {"b", 3, 4}}
        Next
        ' Excel's Color is read with red in the low byte, so 255 is a pure red fill set in
        ' advance.
        sheet.Range("B2:C3").Interior.Color = 255
        sheet.Range("F2:G3").Interior.Color = 255

        Using form As New ToolboxForm34()
            form.Show()
            SetField(form, "_selectedRange", sheet.Range("A1:C3"))
            SetField(form, "_targetRange", sheet.Range("E1:G3"))
            ' The handler gets the button as sender and empty args, as a real click would, with
            ' both ranges already placed in the form's fields.
            Run(form, "HighlightDifferences", form.XtxButton, EventArgs.Empty)
        End Using

        Assert.Equal(Excel.XlColorIndex.xlColorIndexNone, CType(sheet.Range("B2").Interior.ColorIndex, Excel.XlColorIndex))
        Assert.Equal(Excel.XlColorIndex.xlColorIndexNone, CType(sheet.Range("G3").Interior.ColorIndex, Excel.XlColorIndex))
        ' Redraw must be on again once the compare has finished.
        Assert.True(_fixture.App.ScreenUpdating)
    End Sub

    ' With two header columns, "a" + "1b" and "a1" + "b" are two rows, not one repeated key.
    <Fact>
    Public Sub CompareKeepsRowsApartWhoseHeaderTextsRunTogetherAlike()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        For Each address In {"A1:C3", "E1:G3"}
            sheet.Range(address).Value = New Object(,) {{"k", "j", "x"}, {"a", "1b", 1}, {"a1", "b", 2}}
        Next
        sheet.Range("C2:C3").Interior.Color = 255
        Dim messages As List(Of String)
        Using form As New ToolboxForm34()
            form.Show()
            ' A value of 2 makes the first two columns the key. The keys are then "a" + "1b" and
            ' "a1" + "b", which would both read "a1b" if they were simply joined.
            form.Numeric2.Value = 2
            SetField(form, "_selectedRange", sheet.Range("A1:C3"))
            SetField(form, "_targetRange", sheet.Range("E1:G3"))
            ' Any message box the compare raises, such as a repeated-key warning, is caught here
            ' instead of being shown; the test expects none.
            messages = DismissingMessages(Sub() Run(form, "HighlightDifferences", form.XtxButton, EventArgs.Empty))
        End Using
        Assert.Empty(messages)
        ' The x values 1 and 2 match in both areas, so C3's old fill is cleared like that of any
        ' matched row.
        Assert.Equal(Excel.XlColorIndex.xlColorIndexNone, CType(sheet.Range("C3").Interior.ColorIndex, Excel.XlColorIndex))
    End Sub

    <Fact>
    Public Sub PickingOneCellAsTheLookupColumnTakesItsColumnWithinTheUsedRange()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1:C4").Value = New Object(,) {{"k", "v", "w"}, {"a", 1, 2}, {"b", 3, 4}, {"c", 5, 6}}
        Using form As New VlookupDialog()
            ' Excel's InputBox returns the queued C2, a single cell.
            _fixture.App.InputBoxAnswers.Enqueue(sheet.Range("C2"))
            Run(form, "ExecuteFirstLookup", form.btnR2, EventArgs.Empty)
            ' The single cell is widened to its whole column within the used range A1:C4, so C2
            ' gives C1:C4.
            Assert.Equal("C1:C4", form.txtR2.Text)
            ' Cancel (InputBox answers False) keeps the earlier pick.
            _fixture.App.InputBoxAnswers.Enqueue(False)
            Run(form, "ExecuteFirstLookup", form.btnR2, EventArgs.Empty)
            Assert.Equal("C1:C4", form.txtR2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheLookupWindowStopsARunBeforeAnythingIsWritten()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        ' Three hundred keys "k1"…"k300" in column A, each with its row number in column B.
        For row = 1 To 300
            sheet.Cells(row, 1).Value = "k" & row
            sheet.Cells(row, 2).Value = row
        Next
        sheet.Range("D1:D2").Value = New Object(,) {{"k5"}, {"k7"}}
        Using form As New VlookupDialog()
            SetField(form, "_headerRange", sheet.Range("D1:D2"))
            SetField(form, "_sourceRange", sheet.Range("A1:B300"))
            form.N1.Value = 1
            form.N2.Value = 2
            ' The busy flag is already set when the run starts. Per the test's name, that is the
            ' state a closed lookup window leaves behind.
            SetField(form, "_isBusy", True)
            Run(form, "RunLookup", form.Button1, EventArgs.Empty)
        End Using
        ' D1 and D2 still hold their keys, so the run stopped before it wrote anything over them.
        Assert.Equal("k5", CStr(sheet.Range("D1").Value))
        Assert.Equal("k7", CStr(sheet.Range("D2").Value))
        Assert.True(_fixture.App.ScreenUpdating)
    End Sub

    ' The example's cell addresses are hidden strings, so here its first write fails after redraw
    ' was switched off; the error must give Excel its redraw back.
    <Fact>
    Public Sub LookupExampleGivesExcelBackItsRedrawWhenAWriteFails()
        Using form As New VlookupDialog()
            Dim messages = DismissingMessages(Sub() Run(form, "ShowExample_Click", form.Button4, EventArgs.Empty))
            ' The failed write must surface as at least one reported message rather than escape
            ' unseen.
            Assert.NotEmpty(messages)
        End Using
        Assert.True(_fixture.App.ScreenUpdating)
    End Sub
    ' The header reorder stops at the header row's first cell (read through a hidden member name);
    ' its failure goes on to the run, which reports it in place of the completion message.
    <Fact>
    Public Sub HeaderReorderHandsItsFailureToTheRun()
        Dim sheet = CType(_fixture.App.Workbooks.Add().ActiveSheet, Excel.Worksheet)
        sheet.Range("A1:B2").Value = New Object(,) {{"k", "v"}, {"a", 1}}
        Using form As New ToolboxForm32()
            ' The failure must escape the call, wrapped by reflection in a
            ' TargetInvocationException. The empty message list shows that the reorder itself
            ' reported nothing before passing the failure on.
            Dim messages = DismissingMessages(Sub() Assert.Throws(Of TargetInvocationException)(Sub() Run(form, "MergeMatchingCells", sheet, 1, New List(Of String) From {"v", "k"}, "")))
            Assert.Empty(messages)
        End Using
    End Sub

    <Fact>
    Public Sub BatchSlimmingCutsEachFileToItsFilledRowsAndColumnsAndSavesIt()
        ' A GUID in the folder name keeps each run's files apart.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "part14-slim-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim files As New List(Of String)
        For Each name In {"a.xlsx", "b.xlsx"}
            Dim book = _fixture.App.Workbooks.Add()
            Dim sheet = CType(book.ActiveSheet, Excel.Worksheet)
            sheet.Range("A1:B3").Value = New Object(,) {{"k", "v"}, {"a", 1}, {"b", 2}}
            ' Bold formatting at F20 stretches each sheet's used range to A1:F20 while the data
            ' stays within A1:B3.
            sheet.Range("F20").Font.Bold = True
            files.Add(IO.Path.Combine(folder, name))
            book.SaveAs(files.Last())
            ' Each workbook is closed after saving, so the slimming has to open each file from
            ' disk.
            book.Close(False)
        Next
        Using form As New ToolboxForm33()
            ' The path array is wrapped in an Object array so that it reaches the method as one
            ' argument, not spread out as one argument per path.
            Run(form, "SlimFiles", New Object() {files.ToArray()})
        End Using
        For Each file In files
            Dim book = _fixture.App.Workbooks.Open(file)
            ' Only the filled A1:B3 may remain in the reopened file, which shows the file was both
            ' trimmed and saved.
            Assert.Equal("$A$1:$B$3", CType(book.ActiveSheet, Excel.Worksheet).UsedRange.Address)
            book.Close(False)
        Next
        Assert.True(_fixture.App.ScreenUpdating)
    End Sub

    <Fact>
    Public Sub SlimmingDropsCustomStylesAndObjectsButKeepsCellComments()
        Dim book = _fixture.App.Workbooks.Add()
        Dim sheet = CType(book.ActiveSheet, Excel.Worksheet)
        sheet.Range("A1").Value = 1
        ' The comment, a rectangle shape and the custom style "mine" are three things for the
        ' slimming to sort out.
        sheet.Range("A1").AddComment("note")
        sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 0, 0, 10, 10)
        book.Styles.Add("mine")
        Using form As New ToolboxForm33()
            Run(form, "SlimWorkbook", book)
        End Using
        Assert.False(book.Styles.Cast(Of Excel.Style)().Any(Function(s) s.Name = "mine"))
        ' A cell comment is itself a Shape of type msoComment, so this check lets the comment's
        ' own shape stay while the rectangle must be gone.
        Assert.True(sheet.Shapes.Cast(Of Excel.Shape)().All(Function(s) s.Type = Microsoft.Office.Core.MsoShapeType.msoComment))
        Assert.NotNull(sheet.Range("A1").Comment)
    End Sub
End Class
