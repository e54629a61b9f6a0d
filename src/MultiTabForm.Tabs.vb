Imports ExcelTools
Imports ExcelWindowHooks

Partial Public Class MultiTabForm

    ''' <summary>
    ''' Rebuilds the tab strip: one ButtonEX an open workbook, marked "~~@1@~~" as the scroll bar
    ''' looks for them, in the order WindowHooks.ExcludedNames keeps (a drop on a tab reorders that
    ''' list; a workbook not in it yet goes to its end), then lays them out from the left. No file
    ''' held it; written from its callers (ButtonEX.OnDragDrop, NativeWindowListener.FillTabForm).
    ''' </summary>
    Public Sub FillTab()
        For n As Integer = Me.Controls.Count - 1 To 0 Step -1
            If Me.Controls(n).Text = "~~@1@~~" Then Me.Controls(n).Dispose()
        Next
        Dim openNames As New List(Of String)
        For Each w As Excel.Workbook In ExcelHelper.ExcelApp.Workbooks
            openNames.Add(w.FullName)
            If Not WindowHooks.ExcludedNames.Contains(w.FullName) Then WindowHooks.ExcludedNames.Add(w.FullName)
        Next
        Dim tabs As New List(Of ButtonEX)
        For Each name As String In WindowHooks.ExcludedNames
            If openNames.Contains(name) Then
                Dim BT As New ButtonEX With {.Text = "~~@1@~~", .Height = Me.ClientSize.Height - 3, .ContextMenuStrip = Me.ContextMenu}
                BT.FullName = name
                Me.Controls.Add(BT)
                tabs.Add(BT)
            End If
        Next
        LayoutTabs(tabs, True)
    End Sub

End Class
