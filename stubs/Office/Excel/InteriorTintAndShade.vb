' Part of the stand-in for Excel's interop library (the host program can't be had): the member
' that the payslip mailer (ToolboxForm10) sets.
Namespace Microsoft.Office.Interop.Excel
    Partial Public Class Interior
        ''' <summary>How much a theme colour is lightened (positive) or darkened (negative), -1 to 1.</summary>
        Public Property TintAndShade As Object
            Get
                Return target.GetStyle("Interior.TintAndShade")
            End Get
            Set(v As Object)
                target.SetStyle("Interior.TintAndShade", CDbl(v))
            End Set
        End Property
    End Class
End Namespace
