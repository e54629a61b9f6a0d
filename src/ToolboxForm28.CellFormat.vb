' Writes a date into an Excel cell, either as text assembled from its parts or as a formula
' string, and then sets the cell's local number format. ApplyCellFormat does the writing for
' whichever range it is given. The checkbox handlers link the options: checking SortCheck checks
' WorkbookOption, which in turn checks ClearFormatCheck.
Imports Microsoft.Office.Interop
Imports System.Globalization

Partial Public Class ToolboxForm28
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button3 passes the form itself to the shared helper and writes no cell.
    ''' </summary>
    Private Sub OnExportButtonClick(sender As Object, e As EventArgs) Handles Button3.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    ''' <summary>
    ''' XH picks one of eight layouts. IsStr picks text or formula. WBbzlw picks how month and day
    ''' are rendered. IsBLtime appends the time, but only on the text path. GS is applied as the
    ''' number format in every case.
    ''' </summary>
    Public Sub ApplyCellFormat(ByRef Rx As Excel.Range, ByVal GS As String, ByVal XH As Integer, ByVal IsStr As Boolean, ByVal D As Date, ByVal WBbzlw As Boolean, ByVal IsBLtime As Boolean)
        Dim XG As String
        XG = ""
        ' On the text path every piece is concatenated into XG, and that string becomes the cell
        ' value.
        If IsStr Then
            ' With WBbzlw set, month and day go through Format with a looked-up pattern. Without
            ' it, cases 1 to 6 concatenate them as plain integers, so a month of 3 is appended as
            ' 3.
            If WBbzlw Then
                Select Case XH
                    Case 1
                        XG = CStr(BoxValue(19512)) & Year(D) & ResourceLoader.StringResources.GetString(4082) & Format(Month(D), CStr(BoxValue(54536))) & CStr(BoxValue(4082)) & Format(DateAndTime.Day(D), ResourceLoader.StringResources.GetString(54536))
                    Case 2
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & ResourceLoader.StringResources.GetString(5236) & Format(Month(D), ResourceLoader.StringResources.GetString(54536)) & ResourceLoader.StringResources.GetString(5236) & Format(DateAndTime.Day(D), CStr(BoxValue(54536)))
                    Case 3
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & ResourceLoader.StringResources.GetString(10194) & Format(Month(D), ResourceLoader.StringResources.GetString(54536)) & ResourceLoader.StringResources.GetString(10200) & Format(DateAndTime.Day(D), CStr(BoxValue(54536))) & ResourceLoader.StringResources.GetString(15928)
                    Case 4
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & ResourceLoader.StringResources.GetString(29170) & Format(Month(D), CStr(BoxValue(54536))) & CStr(BoxValue(29170)) & Format(DateAndTime.Day(D), CStr(BoxValue(54536)))
                    Case 5
                        ' Cases 5, 6 and 8 stop after the month and never add the day.
                        XG = CStr(BoxValue(19512)) & Year(D) & CStr(BoxValue(10194)) & Format(Month(D), CStr(BoxValue(54536))) & ResourceLoader.StringResources.GetString(10200)
                    Case 6
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & ResourceLoader.StringResources.GetString(29170) & Format(Month(D), ResourceLoader.StringResources.GetString(54536))
                    Case 7
                        ' Cases 7 and 8 put no separator pieces between year, month and day, only
                        ' the leading lookup.
                        XG = CStr(BoxValue(19512)) & Year(D) & Format(Month(D), ResourceLoader.StringResources.GetString(54536)) & Format(DateAndTime.Day(D), CStr(BoxValue(54536)))
                    Case 8
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & Format(Month(D), ResourceLoader.StringResources.GetString(54536))
                End Select
            Else
                ' Any XH outside 1 to 8 matches no case and leaves XG empty. IsBLtime can then
                ' write only the time, or the cell ends up with an empty string.
                Select Case XH
                    Case 1
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & ResourceLoader.StringResources.GetString(4082) & Month(D) & CStr(BoxValue(4082)) & DateAndTime.Day(D)
                    Case 2
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & ResourceLoader.StringResources.GetString(5236) & Month(D) & CStr(BoxValue(5236)) & DateAndTime.Day(D)
                    Case 3
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & ResourceLoader.StringResources.GetString(10194) & Month(D) & ResourceLoader.StringResources.GetString(10200) & DateAndTime.Day(D) & ResourceLoader.StringResources.GetString(15928)
                    Case 4
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & ResourceLoader.StringResources.GetString(29170) & Month(D) & CStr(BoxValue(29170)) & DateAndTime.Day(D)
                    Case 5
                        XG = ResourceLoader.StringResources.GetString(19512) & Year(D) & CStr(BoxValue(10194)) & Month(D) & CStr(BoxValue(10200))
                    Case 6
                        XG = CStr(BoxValue(19512)) & Year(D) & ResourceLoader.StringResources.GetString(29170) & Month(D)
                    Case 7
                        XG = CStr(BoxValue(19512)) & Year(D) & Format(Month(D), ResourceLoader.StringResources.GetString(54536)) & Format(DateAndTime.Day(D), ResourceLoader.StringResources.GetString(54536))
                    Case 8
                        XG = CStr(BoxValue(19512)) & Year(D) & Format(Month(D), ResourceLoader.StringResources.GetString(54536))
                End Select
            End If
            ' The time suffix is appended after the date, so it follows whatever layout XH
            ' produced, including an empty one.
            If IsBLtime Then
                Select Case XH
                    ' Layouts 3 and 5 get their own separator pieces around hour, minute and
                    ' second. Every other layout shares a single repeated separator.
                    Case 3, 5
                        XG = XG & CStr(BoxValue(10226)) & Format(Hour(D), ResourceLoader.StringResources.GetString(54536)) & CStr(BoxValue(15934)) & Format(Minute(D), ResourceLoader.StringResources.GetString(54536)) & ResourceLoader.StringResources.GetString(29496) & Format(Second(D), ResourceLoader.StringResources.GetString(54536)) & CStr(BoxValue(15940))
                    Case Else
                        XG = XG & ResourceLoader.StringResources.GetString(10226) & Format(Hour(D), ResourceLoader.StringResources.GetString(54536)) & ResourceLoader.StringResources.GetString(12522) & Format(Minute(D), ResourceLoader.StringResources.GetString(54536)) & ResourceLoader.StringResources.GetString(12522) & Format(Second(D), ResourceLoader.StringResources.GetString(54536))
                End Select
            End If
            ' Assigned before NumberFormatLocal, so the format set afterwards applies to this
            ' text.
            Rx.Value = XG
        Else
            ' Invariant culture makes the formula text independent of the machine's regional
            ' settings.
            Rx.Formula = D.ToString(ResourceLoader.StringResources.GetString(150782), CultureInfo.InvariantCulture)
        End If
        ' Runs on both paths, after the value or formula is written, so GS always overrides any
        ' format Excel inferred from the input.
        Rx.NumberFormatLocal = GS
    End Sub

    Private Sub OnFormActivated(sender As Object, e As EventArgs) Handles SortCheck.CheckedChanged
        ' Keeping the time (written only on the text path) turns text on and never clears it.
        If SortCheck.Checked = True Then
            ' If WorkbookOption was unchecked, this raises its CheckedChanged. OnFormShown then
            ' checks ClearFormatCheck too, so the change cascades.
            WorkbookOption.Checked = True
        End If

    End Sub

    Private Sub OnFormShown(sender As Object, e As EventArgs) Handles WorkbookOption.CheckedChanged
        ' Turning on text also turns on zero-padding, its dependent option.
        If WorkbookOption.Checked Then
            ' Only sets the box and never clears it. Unchecking WorkbookOption later leaves
            ' ClearFormatCheck checked.
            ClearFormatCheck.Checked = True
        End If

    End Sub
End Class
