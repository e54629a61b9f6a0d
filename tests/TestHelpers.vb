Imports System.Reflection
Imports System.Windows.Forms

' Helpers the tool tests share.
Module TestHelpers

    ''' <summary>Calls a form's private handler or method by name.</summary>
    Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Runs a job that ends in a message box, closing each box as it opens; returns the boxes'
    ''' messages so the test never waits on a modal dialog.
    ''' </summary>
    Function DismissingMessages(job As Action) As List(Of String)
        Dim captions As New List(Of String)
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToList()
                        captions.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        box.Close()
                    Next
                End Sub
            closer.Start()
            job()
        End Using
        Return captions
    End Function

    ''' <summary>
    ''' Runs a job that asks for files in Windows Forms file dialogs: as each dialog opens, the next path
    ''' is typed in its file name box and the dialog is confirmed, as the person picking would. Mono's
    ''' dialog opens in the folder it remembers from an earlier run (~/.mono/mwf_config) and stops at an
    ''' error box when that folder is gone, so it is first made to forget it, as on a fresh machine.
    ''' </summary>
    Sub AnsweringFileDialogs(job As Action, ParamArray paths() As String)
        GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("RemoveClassValue").Invoke(Nothing, {"FileDialog", "LastFolder"})
        Dim answers As New Queue(Of String)(paths)
        Dim answered As New HashSet(Of Form)
        Using picker As New Timer With {.Interval = 50}
            AddHandler picker.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "DialogForm" AndAlso answered.Add(f)).ToList()
                        Dim dialog = box.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                        Dim part = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                        CType(part("fileNameComboBox"), ComboBox).Text = answers.Dequeue()
                        CType(part("openSaveButton"), Button).PerformClick()
                    Next
                End Sub
            picker.Start()
            job()
        End Using
    End Sub

    ''' <summary>
    ''' Runs a job whose licence gate shows the registration form modally: the form is closed as soon
    ''' as it shows, and whether it showed is returned.
    ''' </summary>
    Function ShowsRegistrationForm(job As Action) As Boolean
        Dim shown = False
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    For Each gate In Application.OpenForms.OfType(Of EXCEL必备工具箱.RegistrationForm)().ToList()
                        shown = True
                        gate.Close()
                    Next
                End Sub
            closer.Start()
            job()
        End Using
        Return shown
    End Function
End Module
