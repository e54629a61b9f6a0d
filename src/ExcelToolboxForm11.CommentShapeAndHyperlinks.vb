' Reshapes and temporarily reveals cell comments, opens the comment option forms, trims hyperlink
' addresses and rewraps formulas whose cell value is one of a fixed set of error codes. Each
' routine acts on the single Excel.Range it is given, so callers loop over cells themselves. The
' handler passes the form's current scope and option choices to a second form and hands control to
' it.
Imports Microsoft.Office.Interop

Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XZ picks one of 23 autoshapes, 0 to 22. Any other value matches no Case, so the shape keeps
    ''' its type, but the cell and comment are still selected.
    ''' </summary>
    Public Sub 改变批注形状(ByRef R As Excel.Range, ByRef XZ As Integer)
        Dim RPL As Excel.Comment
        Dim 原形状 As Integer

        RPL = R.Comment
        ' A cell without a comment returns before anything is selected or changed.
        If RPL Is Nothing Then Exit Sub
        R.Select()
        原形状 = RPL.Shape.Visible
        If 原形状 = 0 Then RPL.Shape.Visible = Microsoft.Office.Core.MsoTriState.msoCTrue
        RPL.Shape.Select()

        Select Case XZ
            Case 0
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle
            Case 1
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeFlowchartSequentialAccessStorage
            Case 2
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeFoldedCorner
            Case 3
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeRightArrow
            Case 4
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeRoundedRectangularCallout
            Case 5
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapePlaque
            Case 6
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeDiamond
            Case 7
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShape5pointStar
            Case 8
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeCloudCallout
            Case 9
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeOval
            Case 10
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeHexagon
            Case 11
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeOctagon
            Case 12
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeCan
            Case 13
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeSmileyFace
            Case 14
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeHeart
            Case 15
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShape8pointStar
            Case 16
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeHorizontalScroll
            Case 17
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeVerticalScroll
            Case 18
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeWave
            Case 19
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeDoubleWave
            Case 20
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShape16pointStar
            Case 21
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShape24pointStar
            Case 22
                RPL.Shape.AutoShapeType = Microsoft.Office.Core.MsoAutoShapeType.msoShapeFlowchartDocument
        End Select

        ' Restores the saved state. A hidden comment (0) is shown only while it is reshaped and is
        ' then hidden again. A visible one stays visible.
        RPL.Shape.Visible = 原形状
    End Sub

    ''' <summary>
    ''' GetKeyState returns a negative value while key 17 is held. Either branch fills Tag
    ''' late-bound, reading the sender property whose name comes from a localized string.
    ''' </summary>
    Private Sub OpenOptionsDialogHandler(sender As Object, e As EventArgs) Handles Command111.Click
        If ExcelTools.ExcelHelper.GetKeyState(17) < 0 Then
            Dim o As New MessageDialog
            o.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
            o.Show()
        Else
            Try
                Dim r As New CommentSizeForm
                r.Tag = CallByName(sender, CStr(GetLocalizedString(36224)), CallType.Get)
                r.FirstRadio.Checked = SelectionRadio.Checked
                r.SecondRadio.Checked = ActiveSheetRadio.Checked
                r.ThirdRadio.Checked = WorkbookRadio.Checked
                r.chk_PLnotClosing.Checked = chk_PLnotClosing.Checked
                ' Hides this form and passes itself through Instance so the new form can refer
                ' back to it. Any exception in this block is reported only through MsgErr.
                Me.Hide()
                r.Instance(Me)
                r.Show()
            Catch ex As Exception
                ExcelTools.ExcelHelper.MsgErr()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only the first hyperlink is handled, and a Count of zero reads as False. The address keeps
    ''' only the text after the last occurrence of the localized separator. For example, a
    ''' 20-character address with the separator at position 8 keeps characters 9 to 20. If there is
    ''' no separator, the address is unchanged.
    ''' </summary>
    Sub HyperLinksXD(R As Excel.Range)
        Dim Hyperlinksad As Integer
        Dim Hyperlinks As String
        If R.Hyperlinks.Count Then
            Hyperlinks = R.Hyperlinks(1).Address
            Hyperlinksad = InStrRev(Hyperlinks, CStr(GetLocalizedString(17706)))
            If Hyperlinksad > 0 Then
                R.Hyperlinks(1).Address = Strings.Right(Hyperlinks, Len(Hyperlinks) - Hyperlinksad)
            End If
        End If
    End Sub

    Sub RemoveERR(ByRef R As Excel.Range)
        Dim Textba As String
        Dim i As Integer
        ' Cells whose value type name differs from the localized string are left alone.
        If TypeName(R.Value) <> CStr(GetLocalizedString(40530)) Then Exit Sub
        i = CInt(R.Value)
        ' The seven codes are negative but fit in Integer, so CInt does not overflow.
        If i = -2146826281 Or i = -2146826246 Or i = -2146826259 Or i = -2146826288 Or i = -2146826252 Or i = -2146826265 Or i = -2146826273 Then
            Textba = CStr(R.Formula)
            ' Drops one leading character when it equals the localized string. For example, a
            ' 10-character formula becomes its last 9 characters before the two localized strings
            ' wrap it.
            If Strings.Left(Textba, 1) = CStr(GetLocalizedString(5196)) Then
                Textba = Strings.Right(Textba, Len(Textba) - 1)
            End If
            R.Formula = CStr(GetLocalizedString(544820)) & Textba & CStr(GetLocalizedString(402438))
        End If
    End Sub
End Class
