Imports EXCEL必备工具箱

Namespace Global.ExcelToolbox
Partial Module ToolboxModule

    ' Helpers the forms of part 10 (issue 14) call unqualified and no file declared.

    ''' <summary>Hidden text by number (see HiddenStrings.vb): an opaque token, nothing decoded.</summary>
    Friend Function GetStringResource(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as GetStringResource.</summary>
    Friend Function GetResourceByIndex(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Whether the cells can be changed: False on a protected sheet unless they are unlocked.</summary>
    Friend Function IsRangeEditable(ByVal range As Excel.Range) As Boolean
        Return range.AllowEdit
    End Function

    ''' <summary>Hidden text by number, as GetStringResource.</summary>
    Friend Function GetText(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as GetStringResource.</summary>
    Friend Function ToVariant(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Splits a merged area back into single cells.</summary>
    Friend Sub UnmergeRange(ByVal range As Excel.Range)
        range.UnMerge()
    End Sub

    ''' <summary>One character of a number written in Chinese: a digit gives its digit (isUnit False),
    ''' a unit (十 百 千 万 亿) gives its multiplier (isUnit True); any other character gives "".</summary>
    Friend Function ResolveCommandText(ByVal ch As String, ByRef isUnit As Boolean) As String
        isUnit = False
        If ch Like "[0-9]" Then Return ch
        Dim digit As Integer = "零一二三四五六七八九".IndexOf(ch)
        If digit < 0 Then digit = "〇壹贰叁肆伍陆柒捌玖".IndexOf(ch)
        If digit < 0 AndAlso ch = "两" Then digit = 2
        If digit >= 0 Then Return CStr(digit)
        Select Case ch
            Case "十", "拾" : isUnit = True : Return "10"
            Case "百", "佰" : isUnit = True : Return "100"
            Case "千", "仟" : isUnit = True : Return "1000"
            Case "万" : isUnit = True : Return "10000"
            Case "亿" : isUnit = True : Return "100000000"
        End Select
        Return ""
    End Function
End Module
End Namespace
