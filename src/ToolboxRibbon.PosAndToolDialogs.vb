' Ribbon click handlers that open the add-in's forms or launch an external program, plus a helper
' that finds a gallery button by its label. Each form-opening handler first checks
' WorkbookHelpers.AddInHelpers.GetKeyState(17): a non-negative result opens that handler's own
' form, and otherwise a MessageDialog is opened carrying the clicked control's Tag.
Partial Public Class ToolboxRibbon

    ''' <summary>
    ''' Scans the gallery buttons in order and returns the zero-based index of the first one whose
    ''' Label equals Name, or -1 when none match; labels A, B, B with Name B give 1.
    ''' </summary>
    Public Function POS(ByVal RG As Microsoft.Office.Tools.Ribbon.RibbonGallery, ByVal Name As String) As Integer
        '给模块用的函数，给的是按键，
        Dim i, iPOS, upper As Integer
        iPOS = -1
        ' An empty gallery gives upper = -1, so the loop never runs and -1 is returned.
        upper = RG.Buttons.Count - 1
        i = 0
        '定位按键的位置
        While i <= upper
            If Name = RG.Buttons.Item(i).Label Then
                iPOS = i
                Exit While
            End If
            i += 1
        End While
        Return iPOS
    End Function

    Private Sub ShowMainForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim myform As MainForm
        Dim x As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            myform = New MainForm
            ' The ribbon instance is passed to the form before it is shown.
            myform.Instance(Me)
            myform.Show()
        Else
            x = New MessageDialog
            x.Tag = sender.Tag
            x.Show()
        End If

    End Sub

    Private Sub RunExternalProgram(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' Shell does not wait for the program, so the handler returns at once.
        Shell(My.Settings.XGZX, AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub OpenWorkbookForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim x As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim myform As New ToolForm
            myform.Show()
        Else
            x = New MessageDialog
            x.Tag = sender.Tag
            x.Show()
        End If

    End Sub

    Private Sub ShowAboutBox(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim myform As About
        Dim x As ToolForm
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            myform = New About
            myform.Show()
        Else
            x = New MessageDialog
            x.Tag = sender.Tag
            x.Show()
        End If

    End Sub

    Private Sub ShowToolDialog(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Dim x As ToolForm
        Dim 序列号 As ZCTIP
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' An empty RegistrationCode shows ZCTIP modally; any other value opens ReportForm
            ' without blocking, since the ElseIf test is the exact complement.
            If ExcelTools.ExcelHelper.RegistrationCode = "" Then
                序列号 = New ZCTIP
                序列号.ShowDialog()
            ElseIf ExcelTools.ExcelHelper.RegistrationCode <> "" Then
                Dim myform As New ReportForm
                myform.Show()
            End If
        Else
            x = New MessageDialog
            x.Tag = sender.Tag
            x.Show()
        End If

    End Sub

End Class
