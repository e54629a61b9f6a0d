Namespace Global.ExcelTools
    Partial Friend Module ExcelHelper
        ''' <summary>
        ''' The part of a selection that lies in its sheet's used range, so that a whole-column
        ''' selection does not visit every empty row; Nothing when they do not overlap. The mode
        ''' is the caller's kind of cells.
        ''' </summary>
        Public Function TrimRange(ByVal rng As Excel.Range, ByVal mode As Integer) As Excel.Range
            If rng Is Nothing Then Return Nothing
            Return rng.Application.Intersect(rng, rng.Worksheet.UsedRange)
        End Function

        ''' <summary>Gives Excel's window the focus again once a tool form is closed.</summary>
        Public Sub ActivateExcel(ByVal form As Form)
            Dim owner As Form = GetOwnerForm(form)
            If owner IsNot Nothing Then owner.Activate()
        End Sub

        ''' <summary>Tells in Excel's status bar what a job did; an empty text gives the bar back to Excel.</summary>
        Public Sub ShowMessage(ByVal text As String)
            ExcelApp.StatusBar = If(text = "", CObj(False), text)
        End Sub
    End Module
End Namespace
