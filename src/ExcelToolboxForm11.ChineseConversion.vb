' Part of a Windows Forms window that declares some of its controls and converts text between
' simplified and traditional Chinese characters with the Visual Basic StrConv routine.
Partial Public Class ExcelToolboxForm11
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button9 As System.Windows.Forms.Button
    Public WithEvents Button11 As System.Windows.Forms.Button
    Public WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents 公式 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' S is declared ByRef but only read, so the converted text arrives as the return value and the
    ''' caller's variable keeps its original characters.
    ''' </summary>
    Public Function ToTraditionalChinese(ByRef S As String) As String
        ToTraditionalChinese = StrConv(S, VbStrConv.TraditionalChinese, 0)
    End Function

    Public Function ToSimplifiedChinese(ByRef S As String) As String
        ToSimplifiedChinese = StrConv(S, VbStrConv.SimplifiedChinese, 0)
    End Function
End Class
