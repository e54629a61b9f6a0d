' Applies the page-layout choices made on this form to an Excel worksheet's PageSetup, and keeps
' the form's controls consistent while the user edits them. 更改页面设置 reads each option whose
' checkbox is ticked, converts centimetre text to points, and writes orientation, margins,
' scaling, centring, black-and-white, paper size, header and footer text, print area and print
' titles. The change handlers share the _isInitialized flag: they do nothing until the first Paint
' sets it. After that, editing a value ticks the checkbox that enables it, and the zoom option and
' the fit-to-page options switch each other off.
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing

Partial Public Class ExcelToolboxForm14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Most settings are written only when their checkbox is ticked. Centring and black-and-white
    ''' are written on every call, as either True or False, so they always overwrite what the sheet
    ''' had.
    ''' </summary>
    Private Sub 更改页面设置(ByRef ressheet As Excel.Worksheet)
        Dim 页面 As Excel.PageSetup
        Dim 尺寸 As Integer
        If chkOnlyVisible.Checked = True Then
            ' With the only-visible option ticked, sheets that are hidden or very hidden are left
            ' untouched.
            If ressheet.Visible <> Excel.XlSheetVisibility.xlSheetVisible Then Exit Sub
        End If
        页面 = ressheet.PageSetup
        If ZxOption.Checked = True Then
            页面.Orientation = Excel.XlPageOrientation.xlPortrait
        End If
        ' If both orientation options are checked, landscape wins because it is assigned last.
        If HxOption.Checked = True Then
            页面.Orientation = Excel.XlPageOrientation.xlLandscape
        End If
        ' Margin text is taken as centimetres. Val reads the leading number, dividing by 2.54
        ' gives inches, and InchesToPoints gives points: "2.54" becomes 1 inch, which is 72
        ' points. Text that doesn't start with a number gives 0, which sets a zero margin.
        If cTOP.Checked = True Then
            页面.TopMargin = ExcelTools.ExcelHelper.ExcelApp.InchesToPoints(Val(vTOP.Text) / 2.54)
        End If
        If BottomBorderToggle.Checked = True Then
            页面.BottomMargin = ExcelTools.ExcelHelper.ExcelApp.InchesToPoints(Val(BottomMarginBox.Text) / 2.54)
        End If
        If cLEFT.Checked = True Then
            SetLeftMargin(页面, ExcelTools.ExcelHelper.ExcelApp.InchesToPoints(Val(vLEFT.Text) / 2.54))
        End If
        If cRIGHT.Checked = True Then
            SetRightMargin(页面, ExcelTools.ExcelHelper.ExcelApp.InchesToPoints(Val(vRIGHT.Text) / 2.54))
        End If
        If EnableYmToggle.Checked = True Then
            SetHeaderMargin(页面, ExcelTools.ExcelHelper.ExcelApp.InchesToPoints(Val(MarginUnitBox.Text) / 2.54))
        End If
        If EnableYjToggle.Checked = True Then
            SetFooterMargin(页面, ExcelTools.ExcelHelper.ExcelApp.InchesToPoints(Val(ValueText.Text) / 2.54))
        End If
        ' The spinner value is rounded by CInt and used as the zoom percentage.
        If SpacingToggle.Checked = True Then
            尺寸 = CInt(SpacingSpinner.Value)
            页面.Zoom = 尺寸
            If ExcelTools.ExcelHelper.IsDirty Then
                尺寸 = CInt(页面.Zoom)
            End If
        End If
        ' These run after the zoom step, so any checked fit toggle overrides the zoom just set.
        ' Zoom = False switches to fit-to-pages scaling, and a False page count leaves that
        ' direction unlimited. For example, wide only gives 1 page across and as many pages down
        ' as needed.
        If SwkToggle.Checked And Not SwgToggle.Checked Then
            页面.Zoom = False
            页面.FitToPagesWide = 1
            页面.FitToPagesTall = False
        End If
        If Not SwkToggle.Checked And SwgToggle.Checked Then
            页面.Zoom = False
            页面.FitToPagesWide = False
            页面.FitToPagesTall = 1
        End If
        If SwkToggle.Checked And SwgToggle.Checked Then
            页面.Zoom = False
            页面.FitToPagesWide = 1
            页面.FitToPagesTall = 1
        End If
        If HorizontalCenterCheckBox.Checked = True Then
            SetCenterHorizontally(页面, True)
        Else
            页面.CenterHorizontally = False
        End If
        If AllPagesCheckBox.Checked = True Then
            页面.CenterVertically = True
        Else
            页面.CenterVertically = False
        End If
        If BlackAndWhiteCheck.Checked = True Then
            页面.BlackAndWhite = True
        Else
            SetBlackAndWhite(页面, False)
        End If
        ' The paper is chosen by matching the combo box text exactly against the default printer's
        ' paper names, and the first match's Kind is used. If no name matches, the sheet's paper
        ' size stays as it was.
        If VerticalCenterCheckBox.Checked = True Then
            Dim TempDoc As New System.Drawing.Printing.PrintDocument

            Dim paperSizeDoc As PaperSize
            For Each paperSizeDoc In TempDoc.PrinterSettings.PaperSizes
                If OrientationComboBox.Text = paperSizeDoc.PaperName Then
                    页面.PaperSize = paperSizeDoc.Kind
                    Exit For
                End If
            Next
            TempDoc = Nothing
        End If
        ' All six header and footer boxes are passed with the sheet on every call, whatever the
        ' checkboxes say.
        SetHeaderFooterText(ressheet, YMleft)
        SetHeaderFooterText(ressheet, YMmiddle)
        SetHeaderFooterText(ressheet, YMright)
        SetHeaderFooterText(ressheet, FooterLeftTextBox)
        SetHeaderFooterText(ressheet, YJmiddle)
        SetHeaderFooterText(ressheet, YJright)
        '指定打印区域
        If ShowBordersCheckBox.Checked = True Then
            页面.PrintArea = BordersTextBox.Text
        End If
        If ScaleCheckBox.Checked = True Then
            页面.PrintTitleRows = ScaleTextBox.Text
        End If
        If ActionCheckBox.Checked = True Then
            页面.PrintTitleColumns = ActionTextBox.Text
        End If
        页面 = Nothing
    End Sub

    ''' <summary>
    ''' Switches Option3's caption between two resource strings to follow MhToggle.
    ''' </summary>
    Private Sub MhToggle_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MhToggle.CheckedChanged
        If MhToggle.Checked = True Then
            Option3.Text = GetResourceText(182852)
        End If
        If MhToggle.Checked = False Then
            Option3.Text = GetResourceText(180488)
        End If
    End Sub

    ''' <summary>
    ''' Shared by both fit toggles. It reads, by late binding, the sender property whose name is
    ''' string resource 182902. When that property is true, zoom is unticked and its spinner
    ''' disabled, so zoom and fit-to-page are never both selected on the form.
    ''' </summary>
    Private Sub FitToPage_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SwkToggle.CheckedChanged, SwgToggle.CheckedChanged
        If _isInitialized = False Then Exit Sub
        If CBool(CallByName(eventSender, ResourceLoader.StringResources.GetString(182902), CallType.Get)) Then
            SpacingToggle.Checked = False
            SpacingSpinner.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The reverse rule: ticking zoom unticks both fit toggles, which fires the handler above for
    ''' each of them.
    ''' </summary>
    Private Sub SpacingToggle_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpacingToggle.CheckedChanged
        If _isInitialized = True Then
            If SpacingToggle.Checked = True Then
                SwkToggle.Checked = False
                SwgToggle.Checked = False
                SpacingSpinner.Enabled = True
            Else
                SpacingSpinner.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the spinner ticks zoom, and through the handler above this also unticks the fit
    ''' toggles.
    ''' </summary>
    Private Sub SpacingSpinner_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpacingSpinner.ValueChanged
        If _isInitialized = True Then
            SpacingToggle.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Like the handlers below, this selects the option that owns the edited control once the form
    ''' is initialised, so a typed value takes effect without a separate click.
    ''' </summary>
    Private Sub SelectOption2_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown1.ValueChanged
        If _isInitialized = True Then
            Option2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Editing a margin box ticks its checkbox so 更改页面设置 applies the new value.
    ''' </summary>
    Private Sub vTOP_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vTOP.TextChanged
        If _isInitialized = True Then
            cTOP.Checked = True
        End If
    End Sub

    Private Sub VBottom_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BottomMarginBox.TextChanged
        If _isInitialized = True Then
            BottomBorderToggle.Checked = True
        End If
    End Sub

    Private Sub vLEFT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vLEFT.TextChanged
        If _isInitialized = True Then
            cLEFT.Checked = True
        End If
    End Sub

    Private Sub VRight_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles vRIGHT.TextChanged
        If _isInitialized = True Then
            cRIGHT.Checked = True
        End If
    End Sub

    Private Sub MarginUnitBox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MarginUnitBox.TextChanged
        If _isInitialized = True Then
            EnableYmToggle.Checked = True
        End If
    End Sub

    Private Sub ValueText_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ValueText.TextChanged
        If _isInitialized = True Then
            EnableYjToggle.Checked = True
        End If
    End Sub

    Private Sub SelectOption3_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.TextChanged
        If _isInitialized = True Then
            Option3.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Option1 is checked before the flag is set, so the handlers do nothing while it changes. The
    ''' check at the top makes this run only on the first paint.
    ''' </summary>
    Private Sub VS_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If _isInitialized = True Then Exit Sub
        Option1.Checked = True
        _isInitialized = True
    End Sub

    ''' <summary>
    ''' Hands the whole form to ApplyPageLayout.
    ''' </summary>
    Private Sub ApplyButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ApplyPageLayout(Me)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MsgBox("有时，打印表格在要求，区域选择只能在打印或打印预览正常模式下。（此功能，用于内容超过一页时，添加表头）", MsgBoxStyle.Information, "提示")
    End Sub

    Private Sub MenuButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        ' Shows the menu beside the button. Its y offset is read from the sender property whose
        ' name is string resource 36160.
        MyContextMenu.Show(eventSender, New System.Drawing.Point(0, CInt(CallByName(eventSender, ResourceLoader.StringResources.GetString(36160), CallType.Get))))
    End Sub

    ''' <summary>
    ''' The two menu items fill the middle header box with preset texts from the resources.
    ''' </summary>
    Private Sub HeaderMiddleMenuItem1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripMenuItem1.Click
        YMmiddle.Text = ResourceLoader.StringResources.GetString(183522)
    End Sub

    Private Sub HeaderMiddleMenuItem2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripMenuItem2.Click
        YMmiddle.Text = GetResourceText(183544)
    End Sub

End Class
