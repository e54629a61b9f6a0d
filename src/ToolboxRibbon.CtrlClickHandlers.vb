' Ribbon click handlers that open a tool window for each button, with an alternate path taken when
' Ctrl is held during the click. Every handler follows the same pattern. It checks the Ctrl key
' state through AddInHelpers.GetKeyState. On a plain click it creates that button's own form. On a
' Ctrl-click it creates a MessageDialog instead. In both branches the clicked control's Tag is
' copied onto the new window before Show is called. Two handlers add a precondition first: an open
' workbook, or at least one installed printer.
Imports System.Drawing.Printing
Imports Microsoft.Office.Tools.Ribbon
Imports WorkbookHelpers

Public Class ToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Ribbon classes built on RibbonBase get their factory from the add-in's Globals.Factory, so
    ''' this constructor only forwards that factory to the base class.
    ''' </summary>
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())
    End Sub

    ''' <summary>
    ''' Same pattern as the other handlers: a plain click opens SettingsDialog, and a Ctrl-click
    ''' opens MessageDialog, each carrying sender.Tag.
    ''' </summary>
    Private Sub HandleSettingsClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        ' 17 is the Windows virtual-key code for Ctrl. A result of zero or more means the key is
        ' not down, so a plain click goes to the first branch. A Ctrl-click gives a negative value
        ' and falls to the MessageDialog branch.
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim szBT As New SettingsDialog
            ' Copying Tag hands the opened window the Tag of whichever ribbon control raised the
            ' event, so one window type can tell its callers apart.
            szBT.Tag = sender.Tag
            szBT.Show()
        Else
            Dim jsBT As New MessageDialog With {.Tag = sender.Tag}
            jsBT.Show()
        End If
    End Sub

    Private Sub HandleExportClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim tsgl As New ExportDialog
            tsgl.Tag = sender.Tag
            tsgl.Show()
        Else
            Dim jsBT As New MessageDialog
            jsBT.Tag = sender.Tag
            jsBT.Show()
        End If
    End Sub

    Private Sub HandleImportClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim sbjs As New ImportDialog
            sbjs.Tag = sender.Tag
            sbjs.Show()
        Else
            Dim cpBT As New MessageDialog
            cpBT.Tag = sender.Tag
            cpBT.Show()
        End If
    End Sub

    Private Sub HandleHelpClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim bzBT As New HelpDialog With {.Tag = sender.Tag}
            bzBT.Show()
        Else
            Dim jsBT As New MessageDialog
            jsBT.Tag = sender.Tag
            jsBT.Show()
        End If
    End Sub

    ''' <summary>
    ''' The Add button opens an ActionButton window rather than a dialog named after the button.
    ''' </summary>
    Private Sub HandleAddClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim sbjs As New ActionButton With {.Tag = sender.Tag}
            sbjs.Show()
        Else
            Dim jsBT As New MessageDialog
            jsBT.Tag = sender.Tag
            jsBT.Show()
        End If
    End Sub

    ''' <summary>
    ''' The Remove button opens PrintDialog on a plain click.
    ''' </summary>
    Private Sub HandleRemoveClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim cgBT As New PrintDialog
            cgBT.Tag = sender.Tag
            cgBT.Show()
        Else
            Dim jsBT As New MessageDialog With {.Tag = sender.Tag}
            jsBT.Show()
        End If
    End Sub

    Private Sub HandleAboutClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim gyBT As New AboutDialog With {.Tag = sender.Tag}
            gyBT.Show()
        Else
            Dim jsBT As New MessageDialog
            jsBT.Tag = sender.Tag
            jsBT.Show()
        End If
    End Sub

    ''' <summary>
    ''' Only this handler and HandlePrintClick test a precondition before opening their window;
    ''' failures show an informational MsgBox instead.
    ''' </summary>
    Private Sub HandleWorkbookCheckClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            ' With zero open workbooks, the Chinese message tells the user the feature works only
            ' on a workbook, and WarningDialog is not created.
            If AddInHelpers._excelApp.Workbooks.Count = 0 Then
                MsgBox("本功能仅限于工作簿下方操作!", vbOKOnly + vbInformation, "注意:")
            Else
                Dim yjBT As New WarningDialog With {.Tag = sender.Tag}
                yjBT.Show()
            End If
        Else
            Dim jsBT As New MessageDialog
            jsBT.Tag = sender.Tag
            jsBT.Show()
        End If
    End Sub

    Private Sub HandlePrintClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            ' InstalledPrinters is the System.Drawing.Printing list of printers on the machine.
            ' With a count of 0, the message reports that switching is impossible because zero
            ' printers were found, and PrinterListDialog never opens.
            If PrinterSettings.InstalledPrinters.Count <> 0 Then
                Dim dyBT As New PrinterListDialog With {.Tag = sender.Tag}
                dyBT.Show()
            Else
                MsgBox("不可切换, 发现0台打印机", vbOKOnly + vbInformation, "注意:")
            End If
        Else
            Dim jsBT As New MessageDialog
            jsBT.Tag = sender.Tag
            jsBT.Show()
        End If
    End Sub

    ''' <summary>
    ''' GSTY is created with explicit empty parentheses, which is the same as the parameterless New
    ''' used elsewhere.
    ''' </summary>
    Private Sub HandleFormatClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim jsBT As New GSTY()
            jsBT.Tag = sender.Tag
            jsBT.Show()
        Else
            Dim cpBT As New MessageDialog With {.Tag = sender.Tag}
            cpBT.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens ReadVBA on a plain click.
    ''' </summary>
    Private Sub HandleReadVbaClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim vbaBT As New ReadVBA
            vbaBT.Tag = sender.Tag
            vbaBT.Show()
        Else
            Dim jsBT As New MessageDialog
            jsBT.Tag = sender.Tag
            jsBT.Show()
        End If
    End Sub

    Private Sub HandleSearchClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim cgBT As New SearchDialog
            cgBT.Tag = sender.Tag
            cgBT.Show()
        Else
            Dim jsBT As New MessageDialog With {.Tag = sender.Tag}
            jsBT.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens RibbonIco on a plain click.
    ''' </summary>
    Private Sub HandleIconClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim jsBT As New RibbonIco With {.Tag = sender.Tag}
            jsBT.Show()
        Else
            Dim cpBT As New MessageDialog
            cpBT.Tag = sender.Tag
            cpBT.Show()
        End If
    End Sub

    Private Sub HandleFilterClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim cgBT As New FilterDialog With {.Tag = sender.Tag}
            cgBT.Show()
        Else
            Dim jsBT As New MessageDialog With {.Tag = sender.Tag}
            jsBT.Show()
        End If
    End Sub

    Private Sub HandleCompareClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim cpBT As New CompareDialog
            cpBT.Tag = sender.Tag
            cpBT.Show()
        Else
            Dim jsBT As New MessageDialog With {.Tag = sender.Tag}
            jsBT.Show()
        End If
    End Sub

    ''' <summary>
    ''' The last handler follows the same split, opening NoteDialog on a plain click and
    ''' MessageDialog on a Ctrl-click, both with the sender's Tag.
    ''' </summary>
    Private Sub HandleNoteClick(ByVal sender As System.Object, ByVal e As RibbonControlEventArgs)
        If AddInHelpers.GetKeyState(17) >= 0 Then
            Dim VbEpFrmBT As New NoteDialog With {.Tag = sender.Tag}
            VbEpFrmBT.Show()
        Else
            Dim jsBT As New MessageDialog With {.Tag = sender.Tag}
            jsBT.Show()
        End If
    End Sub

End Class
