Imports EXCEL必备工具箱

Namespace Global.ExcelToolbox
Partial Module ToolboxModule

    ' Helpers the forms of part 3 call unqualified and no file declared.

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
        WindowOwnerHelper.Invoke(form, owner, WindowOwnerHelper.Instance)
    End Sub

    ''' <summary>Lets the user work in the form again (True) or not (False).</summary>
    Friend Sub enableControls(ByVal form As Object, ByVal enabled As Boolean)
        CType(form, Control).Enabled = enabled
    End Sub

    ''' <summary>Opens an address in the default browser.</summary>
    Friend Sub openbrowser(ByVal address As String)
        Process.Start(address)
    End Sub
End Module
End Namespace
