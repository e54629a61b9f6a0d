' Windows Forms calculator that turns an interest rate in percent and a number of periods into six
' compound-interest factors. CalculateClick validates both inputs, computes the factors and writes
' each into its own text box. Errors are shown in a message box rather than thrown. CloseClick
' closes the form.
Partial Public Class ToolboxForm12
    Inherits System.Windows.Forms.Form

    Public WithEvents Text12 As System.Windows.Forms.TextBox
    Public WithEvents Text11 As System.Windows.Forms.TextBox
    Public WithEvents Text10 As System.Windows.Forms.TextBox
    Public WithEvents Text9 As System.Windows.Forms.TextBox
    Public WithEvents Text8 As System.Windows.Forms.TextBox
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents AmountBox As System.Windows.Forms.TextBox
    Public WithEvents LinkBox As System.Windows.Forms.TextBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents ResetButton As System.Windows.Forms.Button
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Reads LinkBox as the rate and AmountBox as the period count. Example: rate 5, periods 2
    ''' gives 1.1025, 0.907029, 2.05, 1.859410, 0.537805 and 0.487805 in Text2 through Text12.
    ''' </summary>
    Private Sub CalculateClick(sender As System.Object, e As System.EventArgs)
        Dim l As Double
        Dim q As Object
        Dim xll As Object
        Try
            ' Val yields 0 for blank or non-numeric text, so these checks reject empty, unparsable
            ' or zero input and return focus to that box; negative values pass.
            If Val(LinkBox.Text) = 0 Then
                MsgBox("请输入利率", MsgBoxStyle.Critical, "提示")
                LinkBox.Focus()
                Exit Sub
            End If
            If Val(AmountBox.Text) = 0 Then
                MsgBox("请输入年数", MsgBoxStyle.Critical, "提示")
                AmountBox.Focus()
                Exit Sub
            End If
            ' The entry is a percent, so 5 becomes 0.05.
            xll = Val(LinkBox.Text) / 100
            q = Val(AmountBox.Text)
            ' Future value of one unit compounded for q periods: 1.05^2 = 1.1025.
            l = (1 + xll) ^ q
            Text2.Text = Format(l, "")
            ' Present value of one unit due after q periods, the reciprocal of the previous
            ' factor.
            l = (1 + xll) ^ -q
            Text4.Text = Format(l, "")
            ' The payment of -1 is an outflow under the cash-flow sign rule, so the result is
            ' positive: accumulated value of q end-of-period payments, 2.05 in the example.
            l = FV(xll, q, -1, 0, DueDate.EndOfPeriod)
            Text6.Text = Format(l, "")
            l = PV(xll, q, -1, 0, DueDate.EndOfPeriod)
            Text8.Text = Format(l, "")
            ' Capital-recovery factor: the end-of-period payment that repays a present value of
            ' one unit over q periods.
            l = Pmt(xll, q, -1, 0, DueDate.EndOfPeriod)
            Text10.Text = Format(l, "")
            ' Sinking-fund factor: the end-of-period payment that builds a future value of one
            ' unit, 0.05 / 0.1025 = 0.487805.
            l = Pmt(xll, q, 0, -1, DueDate.EndOfPeriod)
            Text12.Text = Format(l, "")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CloseClick(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

End Class
