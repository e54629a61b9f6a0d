' A form that enables or disables an option radio button and two numeric spinners, and keeps the
' second spinner's value from falling below the first. The shared constructor initializes the
' string table and then the resource loader before any instance or shared member is used. All
' user-facing text comes from numbered entries in that string table.
Partial Public Class ExcelToolboxForm23
    Inherits System.Windows.Forms.Form

    Friend Shared DefaultInstance As ExcelToolboxForm23
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public Structure CellEntry
        Dim Value As Decimal
        Dim Address As String
        Dim HasUsed As Boolean
    End Structure
    ''' <summary>
    ''' Shared constructors run once, before the type is first used, so GetMessageText can rely on
    ''' the string table being ready.
    ''' </summary>
    Shared Sub New()
        InitializeLibraries()
        InitializeSupport()
    End Sub
    Private Sub OnHelpLinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MsgBox(GetMessageText(329446), MsgBoxStyle.Information, ResourceStrings.StringTable.GetString(3290))
    End Sub
    Private Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RadioButton4.Enabled = True
        NumericUpDown1.Enabled = True
        NumericUpDown2.Enabled = True
    End Sub
    ''' <summary>
    ''' This locks the option group back to its default state: RadioButton4 and both spinners are
    ''' disabled, and RadioButton3 and RadioButton5 are checked.
    ''' </summary>
    Private Sub OnModeSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RadioButton4.Enabled = False
        NumericUpDown1.Enabled = False
        NumericUpDown2.Enabled = False
        RadioButton3.Checked = True
        If Not (RadioButton5.Checked) Then
            RadioButton5.Checked = True
        End If
    End Sub
    Private Sub OnRadioFourSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RadioButton4.Checked = True
    End Sub
    ''' <summary>
    ''' The second spinner acts as an upper bound. For example, with NumericUpDown1 at 7 and
    ''' NumericUpDown2 at 3, NumericUpDown2 becomes 7. Raising NumericUpDown2 never changes
    ''' NumericUpDown1.
    ''' </summary>
    Private Sub OnSpinValuesChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If NumericUpDown1.Value > NumericUpDown2.Value Then
            NumericUpDown2.Value = NumericUpDown1.Value
        End If
    End Sub
    Private Sub OnRadioFourClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RadioButton4.Checked = True
    End Sub
    ''' <summary>
    ''' This keeps the same rule as OnSpinValuesChanged, with the comparison written the other way
    ''' round.
    ''' </summary>
    Private Sub OnRangeValidate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If NumericUpDown2.Value < NumericUpDown1.Value Then
            NumericUpDown2.Value = NumericUpDown1.Value
        End If
    End Sub
    ''' <summary>
    ''' The index is passed unchanged to the string table, and the text comes back typed as Object.
    ''' </summary>
    Friend Shared Function GetMessageText(ByVal index As Integer) As Object
        Return ResourceStrings.StringTable.GetString(index)
    End Function
    Friend Shared Sub InitializeLibraries()
        ResourceStrings.StringTable.Initialize()
    End Sub
    Friend Shared Sub InitializeSupport()
        EmbeddedResources.ResourceLoader.EnsureInitialized()
    End Sub
End Class
