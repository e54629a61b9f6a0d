' Out of the build: the handlers of ExcelToolboxRibbon.RoundSelection.vb whose targets stand in no file under any name yet
' (README names each with what it waits for). They come back into ExcelToolboxRibbon.RoundSelection.vb once they compile.
Imports AppContext
Imports RangeHelper
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    ''' <summary>
    ''' The state check comes first and returns early, so the Try below covers only the workbook
    ''' count and ValueDialog. Parameter b is Object, so b.Tag is resolved by late binding at run
    ''' time.
    ''' </summary>
    Private Sub ShowWorkbookDialog(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' A negative result opens the fallback form instead of the tool.
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) < 0 Then
            Dim x As New MessageDialog()
            x.Tag = b.Tag
            x.Show()
            Exit Sub
        End If
        Try
            If State.Excelapp.Workbooks.Count = 0 Then
                MsgBox("Excel中未打开任何工作簿！", MsgBoxStyle.Critical, "【CYVORIA】提示")
                Exit Sub
            End If
            Dim z As New ValueDialog()
            z.Tag = b.Tag
            z.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "【CYVORIA】提示")
        End Try
    End Sub

    Private Sub ShowSettingsDialog(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            ' InstanceDialog receives this ribbon through Instance before Show. A negative state
            ' skips this block and opens ActionForm with the same Tag.
            Dim x As New InstanceDialog()
            x.Tag = b.Tag
            x.Instance(Me)
            x.Show()
            Exit Sub
        End If
        Dim c As New ActionForm()
        c.Tag = b.Tag
        c.Show()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Unlike ShowSettingsDialog, ShowTaggedDialogs and ShowValueForm, the negative branch here
    ''' opens MessageDialog rather than ActionForm.
    ''' </summary>
    Private Sub AddSelectedItems(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim x As New TaggedSelector()
            x.Tag = b.Tag
            x.Show()
        Else
            Dim c As New MessageDialog()
            c.Tag = b.Tag
            c.Show()
        End If
        Exit Sub
    End Sub

    Private Sub ShowTaggedDialogs(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim x As New TaggedForm()
            x.Tag = b.Tag
            x.Show()
            Exit Sub
        End If
        Dim c As New ActionForm()
        c.Tag = b.Tag
        c.Show()
        Exit Sub
    End Sub

    ''' <summary>
    ''' This is the only handler in this file bound by a Handles clause, here to SjzhButton.Click.
    ''' </summary>
    Private Sub ShowValueForm(ByVal b As Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles SjzhButton.Click
        If WorkbookHelpers.AddInHelpers.GetKeyState(17) >= 0 Then
            Dim x As New ValueForm()
            x.Tag = b.Tag
            x.Show()
            Exit Sub
        End If
        Dim c As New ActionForm()
        c.Tag = b.Tag
        c.Show()
        Exit Sub
    End Sub
End Class
