' Turns the form's radio-button and numeric choices into a prefix, a decimal count and a choice
' text, then shows ComputeRounded results for the two text boxes in the unit labels. Every radio
' change runs 参数 through OnApplyClick. Text edits in either box refresh only that box's label.
' Both InitializeOptions and OnProcessClick do nothing once _isInitialized is True.
Partial Public Class ToolboxForm26
    Inherits System.Windows.Forms.Form

    Private Sub 参数()
        ' Under ScaleOption4, WidthOption1 forces FirstNumeric to zero, and the other width
        ' options switch the scale to ScaleOption1. That switch raises CheckedChanged, so this
        ' method runs again before it continues.
        If ScaleOption4.Checked Then
            If WidthOption1.Checked Then
                FirstNumeric.Value = 0
            End If
            If WidthOption2.Checked Then
                ScaleOption1.Checked = True
            End If
            If WidthOption3.Checked Then
                ScaleOption1.Checked = True
            End If
        End If

        ' If no width option is checked, _defaultPrefix and _decimalPlaces keep their earlier
        ' values.
        If WidthOption1.Checked Then
            _defaultPrefix = ResourceLoader.StringResources.MNqA3mNKj59(17986)
        End If
        If WidthOption2.Checked Then
            _defaultPrefix = ResourceLoader.StringResources.MNqA3mNKj59(17962)
        End If
        If WidthOption3.Checked Then
            _defaultPrefix = CStr(BoxInt(17926))
        End If

        If WidthOption1.Checked Then
            _decimalPlaces = CInt(FirstNumeric.Value)
        End If
        If WidthOption2.Checked Then
            _decimalPlaces = CInt(SecondNumeric.Value)
        End If
        If WidthOption3.Checked Then
            _decimalPlaces = CInt(ThirdNumeric.Value)
        End If

        ' The checks run in order, so if several were checked the last match would win, with
        ' FourthModeRadio taking precedence.
        If ScaleOption1.Checked Then
            _choiceText = CStr(BoxInt(18008))
        End If
        If ScaleOption2.Checked Then
            _choiceText = ResourceLoader.StringResources.MNqA3mNKj59(18118)
        End If
        If ScaleOption3.Checked Then
            _choiceText = CStr(BoxInt(18042))
        End If
        If ScaleOption4.Checked Then
            _choiceText = CStr(BoxInt(18072))
        End If
        If FourthModeRadio.Checked Then
            _choiceText = ResourceLoader.StringResources.MNqA3mNKj59(45966)
        End If

        Dim inputText As String = TextBox1.Text
        ' The text is rewritten before IsNumeric and CDec see it. Empty or non-numeric text clears
        ' the label instead of throwing.
        inputText = inputText.Replace(CStr(BoxInt(10872)), ResourceLoader.StringResources.MNqA3mNKj59(29170))
        If IsNumeric(inputText) Then
            FirstUnitLabel.Text = CStr(ComputeRounded(CDec(inputText)))
        Else
            FirstUnitLabel.Text = ""
        End If

        inputText = TextBox2.Text
        inputText = inputText.Replace(ResourceLoader.StringResources.MNqA3mNKj59(10872), ResourceLoader.StringResources.MNqA3mNKj59(29170))
        If IsNumeric(inputText) Then
            SecondUnitLabel.Text = CStr(ComputeRounded(CDec(inputText)))
        Else
            SecondUnitLabel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A radio switch raises CheckedChanged on both the button being unchecked and the one being
    ''' checked, so 参数 runs twice per switch.
    ''' </summary>
    Private Sub OnApplyClick(sender As Object, e As EventArgs) Handles WidthOption1.CheckedChanged, WidthOption2.CheckedChanged, WidthOption3.CheckedChanged, ScaleOption1.CheckedChanged, ScaleOption2.CheckedChanged, ScaleOption3.CheckedChanged, ScaleOption4.CheckedChanged, FourthModeRadio.CheckedChanged
        参数()
    End Sub

    Private Sub OnProcessClick(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        If _isInitialized Then
            Exit Sub
        End If
        Try
            ' The sender's properties are read by name through late binding. The second property
            ' picks which label to update.
            Dim inputText As String = CStr(CallByName(sender, ResourceLoader.StringResources.MNqA3mNKj59(35950), CallType.Get))
            inputText = inputText.Replace(ResourceLoader.StringResources.MNqA3mNKj59(10872), CStr(BoxInt(29170)))
            If CallByName(sender, CStr(BoxInt(14736)), CallType.Get) = BoxInt(17340) Then
                If IsNumeric(inputText) Then
                    FirstUnitLabel.Text = CStr(ComputeRounded(CDec(inputText)))
                Else
                    FirstUnitLabel.Text = ""
                End If
            End If
            If CallByName(sender, ResourceLoader.StringResources.MNqA3mNKj59(14736), CallType.Get) = ResourceLoader.StringResources.MNqA3mNKj59(16876) Then
                If IsNumeric(inputText) Then
                    SecondUnitLabel.Text = CStr(ComputeRounded(CDec(inputText)))
                Else
                    SecondUnitLabel.Text = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' No Handles clause is attached here. Checking the defaults raises the radio handlers, so 参数
    ''' runs with these settings.
    ''' </summary>
    Private Sub InitializeOptions(sender As Object, e As EventArgs)
        If _isInitialized Then
            Exit Sub
        End If
        WidthOption1.Checked = True
        FirstNumeric.Value = 0
        ScaleOption4.Checked = True
    End Sub

    Private Sub OnCloseClick(sender As Object, e As EventArgs) Handles Button3.Click
        Close()
    End Sub

    Private Sub OnHelpClick(sender As Object, e As EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub
End Class
