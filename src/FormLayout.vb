''' <summary>
''' The plain placement the layouts use where a form's files hold no layout code of their own.
''' </summary>
Friend Module FormLayout

    ''' <summary>Puts the control at the given place and size in its parent.</summary>
    Friend Sub Place(ByVal c As Control, ByVal parent As Control, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        c.Location = New Point(x, y)
        c.Size = New Size(w, h)
        parent.Controls.Add(c)
    End Sub

    ''' <summary>
    ''' Puts the controls in the container row by row, starting a new row past the given width:
    ''' a button is 100 by 26, a progress bar spans the row, a group box, grid or picture keeps its
    ''' size and any other control is 170 by 24. A group box, or the form, is sized around what it
    ''' holds.
    ''' </summary>
    Friend Sub PlaceInRows(ByVal container As Control, ByVal width As Integer, ByVal ParamArray items As Control())
        Dim x As Integer = 10, y As Integer = 20, rowHeight As Integer = 0
        For Each item As Control In items
            If TypeOf item Is ProgressBar Then
                item.Size = New Size(width - 10, 16)
            ElseIf TypeOf item Is Button Then
                item.Size = New Size(100, 26)
            ElseIf Not (TypeOf item Is GroupBox OrElse TypeOf item Is DataGridView OrElse TypeOf item Is PictureBox) Then
                item.Size = New Size(170, 24)
            End If
            If x + item.Width > width Then x = 10 : y += rowHeight + 6 : rowHeight = 0
            item.Location = New Point(x, y)
            x += item.Width + 6
            rowHeight = Math.Max(rowHeight, item.Height)
            container.Controls.Add(item)
        Next
        If TypeOf container Is GroupBox Then container.Size = New Size(width, y + rowHeight + 10)
        If TypeOf container Is Form Then CType(container, Form).ClientSize = New Size(width + 20, y + rowHeight + 10)
    End Sub
End Module
