Imports EXCEL必备工具箱

Namespace Global.ExcelToolbox
Partial Module ToolboxModule

    ' Helpers the forms call unqualified and no file declared.

    ''' <summary>How many workbooks the collection holds.</summary>
    Friend Function GetWorkbooksCount(ByVal books As Excel.Workbooks) As Integer
        Return books.Count
    End Function

    ''' <summary>The value a setting reads as when it was never saved.</summary>
    Friend Function GetMissingArgument() As Object
        Return ""
    End Function

    ''' <summary>A saved setting read as a number (0 when unset).</summary>
    Friend Function ReadStoredNumber(ByVal key As String) As Double
        Return Val(ExcelTools.ExcelHelper.ReadSetting(key))
    End Function

    ''' <summary>Hidden text by number (see HiddenStrings.vb): an opaque token, nothing decoded.</summary>
    Friend Function GetIndexedItem(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as GetIndexedItem.</summary>
    Friend Function BoxInt(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as GetIndexedItem.</summary>
    Friend Function GetResourceText(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as GetIndexedItem.</summary>
    Friend Function GetIndexedObject(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Shows a form over the window it belongs to.</summary>
    Friend Sub subForm(ByVal form As Object, ByVal owner As Object)
        WindowOwnerHelper.Invoke(form, owner, WindowOwnerHelper.Owner)
    End Sub

    ''' <summary>Lets the user work in the form again (True) or not (False).</summary>
    Friend Sub enableControls(ByVal form As Object, ByVal enabled As Boolean)
        CType(form, Control).Enabled = enabled
    End Sub

    ''' <summary>Opens an address in the default browser.</summary>
    Friend Sub openbrowser(ByVal address As String)
        Process.Start(address)
    End Sub

    ''' <summary>Empties a list of names kept between runs of a job.</summary>
    Friend Sub ClearStringList(ByVal list As List(Of String))
        list.Clear()
    End Sub

    ''' <summary>Hidden text by number (see HiddenStrings.vb): an opaque token, nothing decoded.</summary>
    Friend Function BoxValue(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as BoxValue.</summary>
    Friend Function GetResourceObject(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as BoxValue.</summary>
    Friend Function LookupResource(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

    ''' <summary>Hidden text by number, as BoxValue.</summary>
    Friend Function ConvertIndexToObject(ByVal id As Integer) As Object
        Return HiddenText.Token.Of_(id)
    End Function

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
