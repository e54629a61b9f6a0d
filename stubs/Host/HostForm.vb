' Host stand-in, written for this project: the one window of the Excel stand-in. It shows the
' ribbons the add-in returned, the active sheet as an editable grid (its selection is the
' Application's Selection; it is redrawn shortly after cells are written) and a tab per worksheet.
' This is the host's part and no more.
Imports Microsoft.Office.Tools.Ribbon

Public Class HostForm
    Inherits Form

    Private ReadOnly _app As Excel.Application
    Private ReadOnly _loaded As LoadedAddIn
    Private ReadOnly _ribbonTabs As New TabControl With {.Dock = DockStyle.Top, .Height = 180}
    Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
    Private ReadOnly _sheetTabs As New TabControl With {.Dock = DockStyle.Bottom, .Height = 24, .Alignment = TabAlignment.Bottom}
    Private _showing As Boolean
    ''' <summary>Cells were written since the grid was drawn; the timer redraws it then, once for many writes.</summary>
    Private _changed As Boolean
    Private ReadOnly _redraw As New Timer With {.Interval = 300}

    Public Sub New(app As Excel.Application, loaded As LoadedAddIn)
        _app = app
        _loaded = loaded
        Text = "Excel (stand-in)"
        Width = 1100
        Height = 700
        Controls.Add(_grid)
        Controls.Add(_sheetTabs)
        Controls.Add(_ribbonTabs)
        For Each ribbon In loaded.Ribbons
            For Each ribbonTab In ribbon.Tabs
                _ribbonTabs.TabPages.Add(BuildTab(ribbonTab))
            Next
        Next
        AddHandler _grid.CellEndEdit, AddressOf GridCellEndEdit
        AddHandler _grid.SelectionChanged, AddressOf GridSelectionChanged
        AddHandler _sheetTabs.SelectedIndexChanged, AddressOf SheetTabChanged
        AddHandler _app.CellsChanged, Sub() _changed = True
        AddHandler _redraw.Tick, Sub() If _changed Then ShowActiveSheet()
        _redraw.Start()
        ShowActiveSheet()
    End Sub

    Private Function BuildTab(tab As RibbonTab) As TabPage
        Dim page As New TabPage(If(tab.Label, tab.Name))
        Dim row As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .WrapContents = False}
        For Each group In tab.Groups
            If Not group.Visible Then Continue For
            ' Three controls a column, as a ribbon group lays out its buttons.
            Dim box As New GroupBox With {.Text = If(group.Label, group.Name), .Height = 140}
            Dim x = 6, y = 18, columnWidth = 0, shown = 0
            For Each control In group.Items
                Dim c = BuildControl(control)
                If c Is Nothing Then Continue For
                If shown > 0 AndAlso shown Mod 3 = 0 Then
                    x += columnWidth + 4
                    y = 18
                    columnWidth = 0
                End If
                c.Location = New Point(x, y)
                c.Size = c.GetPreferredSize(Size.Empty)
                columnWidth = Math.Max(columnWidth, c.Width)
                y += c.Height + 4
                box.Controls.Add(c)
                shown += 1
            Next
            box.Width = Math.Max(x + columnWidth + 6, 60)
            row.Controls.Add(box)
        Next
        page.Controls.Add(row)
        Return page
    End Function

    Private Function BuildControl(control As RibbonControl) As Control
        If Not control.Visible OrElse TypeOf control Is RibbonSeparator Then Return Nothing
        Dim button As New Button With {.Text = If(control.Label, control.Name), .AutoSize = True, .Enabled = control.Enabled, .Tag = control}
        Dim children As IEnumerable(Of RibbonControl) = Nothing
        If TypeOf control Is RibbonSplitButton Then children = DirectCast(control, RibbonSplitButton).Items
        If TypeOf control Is RibbonMenu Then children = DirectCast(control, RibbonMenu).Items
        If TypeOf control Is RibbonGallery Then children = DirectCast(control, RibbonGallery).Buttons.Cast(Of RibbonControl)()
        If children IsNot Nothing AndAlso children.Any() Then
            Dim menu As New ContextMenuStrip()
            If TypeOf control Is RibbonClickable Then menu.Items.Add(button.Text, Nothing, Sub() Click(control))
            For Each child In children
                Dim item = child
                menu.Items.Add(If(item.Label, item.Name), Nothing, Sub() Click(item))
            Next
            AddHandler button.Click, Sub() menu.Show(button, 0, button.Height)
        Else
            AddHandler button.Click, Sub() Click(control)
        End If
        Return button
    End Function

    ''' <summary>Raises the control's Click, as the host does when the user clicks it.</summary>
    Private Sub Click(control As RibbonControl)
        Dim clickable = TryCast(control, RibbonClickable)
        If clickable Is Nothing Then Return
        Try
            clickable.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "Excel (stand-in)")
        End Try
        ShowActiveSheet()
    End Sub

    ''' <summary>Shows the active sheet in the grid and a tab per worksheet.</summary>
    Public Sub ShowActiveSheet()
        _showing = True
        _changed = False
        Try
            _sheetTabs.TabPages.Clear()
            Dim book = _app.ActiveWorkbook
            If book Is Nothing Then
                _grid.Columns.Clear()
                Return
            End If
            Text = book.Name & " - Excel (stand-in)"
            Dim sheet = CType(_app.ActiveSheet, Excel.Worksheet)
            For Each ws As Excel.Worksheet In book.Worksheets
                _sheetTabs.TabPages.Add(New TabPage(ws.Name) With {.Tag = ws})
                If ws Is sheet Then _sheetTabs.SelectedIndex = _sheetTabs.TabPages.Count - 1
            Next
            ' As far as the cells that hold values, so that formats over whole rows or columns don't
            ' make the grid that large; kept as it is (scroll, selection) when its size stays.
            Dim used = sheet.ContentRange
            ' Unlike Excel, whose sheet spans every row and column, the grid stops 5 rows and 2
            ' columns past the content and is at least 30 by 12; content in A1:A40 gives 1 + 40 +
            ' 5 = 46 rows.
            Dim rows = Math.Max(30, used.Row + used.Rows.Count + 5)
            Dim cols = Math.Max(12, used.Column + used.Columns.Count + 2)
            If _grid.ColumnCount <> cols OrElse _grid.RowCount <> rows Then
                _grid.Columns.Clear()
                For c = 1 To cols
                    _grid.Columns.Add("C" & c, ColumnLetter(c))
                Next
                _grid.Rows.Add(rows)
            End If
            For r = 1 To rows
                _grid.Rows(r - 1).HeaderCell.Value = CStr(r)
                For c = 1 To cols
                    _grid.Rows(r - 1).Cells(c - 1).Value = CType(sheet.Cells(r, c), Excel.Range).Text
                Next
            Next
        Finally
            _showing = False
        End Try
    End Sub

    Private Shared Function ColumnLetter(column As Integer) As String
        Dim s = ""
        While column > 0
            Dim m = (column - 1) Mod 26
            s = ChrW(65 + m) & s
            column = (column - m) \ 26
        End While
        Return s
    End Function

    Private Sub GridCellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        Dim sheet = CType(_app.ActiveSheet, Excel.Worksheet)
        Dim text = CStr(_grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        Dim number As Double
        Dim cell = CType(sheet.Cells(e.RowIndex + 1, e.ColumnIndex + 1), Excel.Range)
        ' Text is stored as a number only when Double.TryParse accepts it, so entries such as 10%
        ' or a date stay text here, whereas Excel converts them to numbers.
        If String.IsNullOrEmpty(text) Then
            cell.Value = Nothing
        ElseIf text.StartsWith("=") Then
            cell.Formula = text
        ElseIf Double.TryParse(text, number) Then
            cell.Value = number
        Else
            cell.Value = text
        End If
    End Sub

    Private Sub GridSelectionChanged(sender As Object, e As EventArgs)
        If _showing OrElse _grid.SelectedCells.Count = 0 Then Return
        Dim sheet = CType(_app.ActiveSheet, Excel.Worksheet)
        Dim cells = _grid.SelectedCells.Cast(Of DataGridViewCell)()
        Dim top = cells.Min(Function(x) x.RowIndex) + 1, left = cells.Min(Function(x) x.ColumnIndex) + 1
        Dim bottom = cells.Max(Function(x) x.RowIndex) + 1, right = cells.Max(Function(x) x.ColumnIndex) + 1
        sheet.Range(sheet.Cells(top, left), sheet.Cells(bottom, right)).Select()
    End Sub

    Private Sub SheetTabChanged(sender As Object, e As EventArgs)
        If _showing OrElse _sheetTabs.SelectedTab Is Nothing Then Return
        CType(_sheetTabs.SelectedTab.Tag, Excel.Worksheet).Activate()
        ShowActiveSheet()
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        _redraw.Dispose()
        _loaded.Unload()
        ' Every workbook is closed with SaveChanges False, so unsaved changes are dropped without
        ' the save prompt Excel shows on closing.
        For i = _app.Workbooks.Count To 1 Step -1
            _app.Workbooks(i).Close(False)
        Next
        MyBase.OnFormClosed(e)
    End Sub
End Class
