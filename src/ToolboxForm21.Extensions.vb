' Partial form class that filters file lists by name and extension and keeps its option controls
' consistent. DYJKZM trims a caller's list in place through up to four filters, each switched on
' by a checkbox. The TextChanged handlers tick or clear those checkboxes from whether the matching
' text box has content. Two checkbox pairs behave as either-or choices that an input box
' pre-selects. KZM pulls the text after the last dot of a path.
Partial Public Class ToolboxForm21
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unchecked hides Picture1 and Checked shows it. An Indeterminate state is neither, so the
    ''' method exits and visibility stays as it was.
    ''' </summary>
    Private Sub Achk_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Achk.CheckStateChanged
        If Achk.CheckState = CheckState.Unchecked Then
            Picture1.Visible = False
        End If
        If Achk.CheckState <> CheckState.Checked Then Exit Sub
        Picture1.Visible = True
    End Sub

    ''' <summary>
    ''' Scans from the last character backwards and stops at the first dot, so only text after the
    ''' final dot is returned. For "a.b.txt" (length 7) the dot is at position 5, giving Right(7 -
    ''' 5) = "txt". With no dot, or a trailing dot, the result is "".
    ''' </summary>
    Public Function KZM(ByRef FileName As String) As String
        Dim gwz As Integer
        Dim kzmText As String
        kzmText = "" '用文件路径末尾截取出扩展名
        For gwz = Len(FileName) To 1 Step -1
            If Mid(FileName, gwz, 1) = "." Then
                kzmText = Strings.Right(FileName, Len(FileName) - gwz)
                Exit For
            End If
        Next
        Return kzmText
    End Function

    Private Sub Achk3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Achk2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub AKAChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Filters run in a fixed order: name must contain, name must not contain, extension
    ''' allow-list, then extension deny-list. If an enabled filter has an empty text box, a message
    ''' is shown, that box gets focus and the method exits. Filters already applied stay applied,
    ''' and the later ones are skipped.
    ''' </summary>
    Private Sub DYJKZM(ByRef myl As List(Of String))
        Dim kzmItem, kzmList As String
        Dim i, ii, iii, iiii As Integer
        Dim King(), King2() As String
        kzmItem = ""
        kzmList = ""
        If PrimaryCheckBox.Checked = True Then
            kzmList = PrimaryTextBox.Text
            If kzmList = "" Then
                MsgBox(ResourceLoader.StringResources.GetString(474322), MsgBoxStyle.Information, "提示")
                PrimaryTextBox.Focus()
                Exit Sub
            End If
            ' Walking from the last index down means RemoveAt only shifts items that have already
            ' been visited, so no item is skipped.
            For i = myl.Count - 1 To 0 Step -1
                If InStr(CStr(GetShortMLname(myl(i))), kzmList) = 0 Then
                    myl.RemoveAt(i)
                End If
            Next
        End If
        If SecondaryCheckBox.Checked = True Then
            kzmList = SecondaryTextBox.Text
            If kzmList = "" Then
                MsgBox(ResourceLoader.StringResources.GetString(474348), MsgBoxStyle.Information, "提示")
                SecondaryTextBox.Focus()
                Exit Sub
            End If
            ' This is the inverse of the previous filter: items whose short name contains the text
            ' are dropped.
            For ii = myl.Count - 1 To 0 Step -1
                If InStr(GetShortMLname(myl(ii)), kzmList) > 0 Then
                    myl.RemoveAt(ii)
                End If
            Next
        End If
        If ExtraCheckBox.Checked = True Then
            kzmList = ExtraTextBox.Text
            ' One resource string is replaced by another before lowercasing. Entries are then
            ' matched against a lowercased segment of each item.
            kzmList = kzmList.Replace(ResourceLoader.StringResources.GetString(10872), CStr(GetResourceText(12516)))
            kzmList = LCase(kzmList)
            ' Splitting happens before the empty check, but an empty box exits before the array is
            ' used. For example, "txt,doc" gives {"txt","doc"}.
            King = kzmList.Split(","c) '将需要转换的文件存入数组，删除不在数组内的文档
            If kzmList = "" Then
                MsgBox(ResourceLoader.StringResources.GetString(474376), MsgBoxStyle.Information, "提示")
                ExtraTextBox.Focus()
                Exit Sub
            End If
            For iii = myl.Count - 1 To 0 Step -1 '删除不需要处理的文件
                ' Contains on the array needs an exact element match. A lowercased segment "txt"
                ' is kept for "txt,doc", but " txt" with a leading space would not match.
                kzmItem = LCase(ExcelTools.ExcelHelper.RemoveTrailingSegment(myl(iii), False))
                If Not King.Contains(kzmItem) Then
                    myl.RemoveAt(iii)
                End If
            Next
        End If
        If CNoKZMs.Checked = True Then
            kzmList = tNoKZMs.Text
            kzmList = kzmList.Replace(ResourceLoader.StringResources.GetString(10872), CStr(GetResourceText(12516)))
            kzmList = LCase(kzmList)
            King2 = kzmList.Split(","c) '将不想转换的文件存入数组，删除在数组内的文档
            If kzmList = "" Then
                MsgBox(ResourceLoader.StringResources.GetString(474404), MsgBoxStyle.Information, "提示")
                tNoKZMs.Focus()
                Exit Sub
            End If
            For iiii = myl.Count - 1 To 0 Step -1
                kzmItem = LCase(ExcelTools.ExcelHelper.RemoveTrailingSegment(myl(iiii), False))
                ' Items whose lowercased segment appears in the deny-list are removed. This is the
                ' reverse of the allow-list test above.
                If King2.Contains(kzmItem) Then
                    myl.RemoveAt(iiii)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns False as soon as any character of Str appears in the two-character literal.
    ''' Otherwise it returns True, including for an empty Str, where the loop never runs.
    ''' </summary>
    Private Function zlw(ByVal Str As String) As Boolean
        Dim i, sl As Integer
        zlw = True
        sl = Len(Str)
        For i = 1 To sl
            If InStr("知乎", Mid(Str, i, 1)) > 0 Then
                zlw = False
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Clearing the box unticks both options. Typing ticks ChangeKZM only when neither option is
    ''' already ticked, so an earlier choice of CheckBox1 is kept.
    ''' </summary>
    Private Sub ExtensionInputBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtensionInputBox.TextChanged
        If ExtensionInputBox.Text = "" Then
            ChangeKZM.Checked = False
            CheckBox1.Checked = False
            Exit Sub
        End If
        If ChangeKZM.Checked = True Then Exit Sub
        If CheckBox1.Checked = True Then Exit Sub
        ChangeKZM.Checked = True
    End Sub

    Private Sub PrimaryTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrimaryTextBox.TextChanged
        ' Reads the sender's property whose name comes from resource 36224 through late binding.
        ' The checkbox is ticked exactly when that value is non-empty, and the three handlers
        ' below do the same for their own boxes.
        If CallByName(sender, CStr(GetResourceText(36224)), CallType.Get) <> "" Then
            PrimaryCheckBox.Checked = True
        Else
            PrimaryCheckBox.Checked = False
        End If
    End Sub

    Private Sub SecondaryTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondaryTextBox.TextChanged
        If CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get) <> "" Then
            SecondaryCheckBox.Checked = True
        Else
            SecondaryCheckBox.Checked = False
        End If
    End Sub

    Private Sub ExtraTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraTextBox.TextChanged
        If CallByName(sender, CStr(GetResourceText(36224)), CallType.Get) <> "" Then
            ExtraCheckBox.Checked = True
        Else
            ExtraCheckBox.Checked = False
        End If
    End Sub

    Private Sub tNoKZMs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tNoKZMs.TextChanged
        If CallByName(sender, CStr(GetResourceText(36224)), CallType.Get) <> "" Then
            CNoKZMs.Checked = True
        Else
            CNoKZMs.Checked = False
        End If
    End Sub

    Private Sub 获取扩展名_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CKZM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Same pattern as ExtensionInputBox, applied to the Check2 and CheckBox2 pair.
    ''' </summary>
    Private Sub ExtensionBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtensionBox.TextChanged
        If ExtensionBox.Text = "" Then
            Check2.Checked = False
            CheckBox2.Checked = False
            Exit Sub
        End If
        If Check2.Checked = True Then Exit Sub
        If CheckBox2.Checked = True Then Exit Sub
        Check2.Checked = True
    End Sub

    ''' <summary>
    ''' Ticking one box of a pair unticks the other. The other box's handler then sees itself
    ''' unticked and exits, so the two handlers do not loop. Unticking does nothing, so both boxes
    ''' may end up clear.
    ''' </summary>
    Private Sub ChangeKZM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeKZM.CheckedChanged
        If ChangeKZM.Checked <> True Then Exit Sub
        CheckBox1.Checked = False
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked <> True Then Exit Sub
        ChangeKZM.Checked = False
    End Sub

    Private Sub Check2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check2.CheckedChanged
        If Check2.Checked <> True Then Exit Sub
        CheckBox2.Checked = False
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked <> True Then Exit Sub
        Check2.Checked = False
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
