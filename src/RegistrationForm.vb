Partial Class RegistrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents on each control field lets methods in this class subscribe with Handles clauses,
    ''' as OnAboutLinkClicked and OnContactLinkClicked do for LinkLabel1 and LinkLabel2. Friend
    ''' makes every control reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents KeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' A click on this label raises LinkClicked, which OnAboutLinkClicked handles through its
    ''' Handles clause.
    ''' </summary>
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' A click on this label raises LinkClicked, which OnContactLinkClicked handles.
    ''' </summary>
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label

    ''' <summary>
    ''' Its signature matches the LinkLabel.LinkClicked event, but it has no Handles clause, so it
    ''' runs only if some code attaches it with AddHandler. Its body is empty, so running it changes
    ''' nothing.
    ''' </summary>
    Private Sub OnPlaceholderLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub

    ''' <summary>
    ''' Its signature fits any event that passes a plain EventArgs, such as Click. Like the handler
    ''' above, it needs AddHandler to be attached, and it does nothing when called.
    ''' </summary>
    Private Sub OnEmptyClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The handler ignores e.Link, so a click on any link area in LinkLabel1 gives the same result.
    ''' </summary>
    Private Sub OnAboutLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Shows a modal Information box whose prompt and title are both empty strings. The call
        ' blocks the UI thread until the user closes the box.
        MsgBox("", MsgBoxStyle.Information, "")
    End Sub

    ''' <summary>
    ''' Like the LinkLabel1 handler, this ignores which link was clicked and shows one fixed modal
    ''' message.
    ''' </summary>
    Private Sub OnContactLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Each ChrW argument is a Unicode code point joined with literal characters into one
        ' Information box with an empty title.
        MsgBox(ChrW(24182) & "、" & ChrW(28857) & "击" & ChrW(12304) & ChrW(36339) & ChrW(39564) & ChrW(31649) & ChrW(29702) & ChrW(12289) & ChrW(21495) & ChrW(12305) & ChrW(22797) & ChrW(21046) & ChrW(12304) & ChrW(27979) & ChrW(35797) & ChrW(21495) & ChrW(12305) & ChrW(20013) & ChrW(30340) & ChrW(20869) & ChrW(23481) & ChrW(22797) & ChrW(21046) & ChrW(24182) & ChrW(21442) & ChrW(25968) & "、" & ChrW(21435) & ChrW(22312) & ChrW(20445) & ChrW(23384) & ChrW(25216) & ChrW(30340) & ChrW(22320) & ChrW(26041) & ChrW(23545) & ChrW(29255) & ChrW(22270) & ChrW(29255) & ChrW(20462) & ChrW(25913) & ChrW(24182) & ChrW(20445) & ChrW(23384) & "。" & ChrW(28857) & "击" & ChrW(12304) & ChrW(20445) & ChrW(23384) & ChrW(27168) & ChrW(20837) & ChrW(12305) & "，" & ChrW(23558) & ChrW(20869) & ChrW(23481) & ChrW(20445) & ChrW(23384) & ChrW(21040) & ChrW(25552) & ChrW(38134) & ChrW(20215) & ChrW(20013) & ChrW(30340) & ChrW(30456) & ChrW(23454) & ChrW(27880) & ChrW(20876) & ChrW(34920) & ChrW(65288) & ChrW(25968) & ChrW(25454) & ChrW(24211) & ChrW(65289) & ChrW(20013) & "。", MsgBoxStyle.Information, "")
    End Sub
End Class
