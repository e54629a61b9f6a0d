Partial Public Class BatchOptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Becomes True once the form starts closing, through HandleFormClosing, and none of these
    ''' handlers sets it back to False.
    ''' </summary>
    Private _isClosing As Boolean

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared Public, like NewValueTextBox and the GZB controls, so code outside the assembly can
    ''' read or set it directly; the Friend controls are reachable only from within the assembly.
    ''' </summary>
    Public WithEvents MainTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ConfirmTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents NewValueTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Entering this box checks GZBoption2 through EnableOption2, so typing a sheet name here also
    ''' picks option 2.
    ''' </summary>
    Public WithEvents GZB_SH_NameText As System.Windows.Forms.TextBox
    Public WithEvents GZBoption3 As System.Windows.Forms.RadioButton
    Public WithEvents GZBoption2 As System.Windows.Forms.RadioButton
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents GZBoption1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label

    ''' <summary>
    ''' Lets the user pick a folder, starting from the last saved one, and shows the choice in
    ''' ResultTextBox. If the dialog is cancelled, the text box keeps its old value.
    ''' </summary>
    Private Sub BrowseFolderClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim FBD As New FolderBrowserDialog
            ' The same setting key is written below and by ComparisonToolForm's export and import
            ' dialogs, so all of these share one remembered folder.
            Dim result As String = ExcelTools.ExcelHelper.ReadSetting(ResourceLoader.StringResources.GetString(19518))
            ' A saved folder that no longer exists is skipped, so the dialog opens at its default
            ' location.
            If My.Computer.FileSystem.DirectoryExists(result) Then
                FBD.SelectedPath = result
            End If
            FBD.Description = ResourceLoader.StringResources.GetString(180306)
            If FBD.ShowDialog = Windows.Forms.DialogResult.OK Then
                result = FBD.SelectedPath
                ' The setting is saved before the text box changes, so if saving throws,
                ' ResultTextBox keeps its old text and MsgErr reports the error.
                ExcelTools.ExcelHelper.WriteSetting(ResourceLoader.StringResources.GetString(19518), result)
                ResultTextBox.Text = result
            End If
        Catch ex As Exception
            ' Any failure, including reading or writing the setting, ends here without changing
            ' ResultTextBox.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Wired to FormClosing in the constructor.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        _isClosing = True
    End Sub

    ''' <summary>
    ''' Wired to CheckedChanged on all three option radios, not to Load. Changing the selection
    ''' raises it twice, once for the radio losing its check and once for the one gaining it, and
    ''' both calls reach the same visibility.
    ''' </summary>
    Private Sub HandleLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' While _isCanceled is True, NewValueTextBox keeps whatever visibility it already has.
            If Not _isCanceled Then
                ' NewValueTextBox is hidden only when SecondOptionRadio is checked; any other
                ' choice shows it.
                If SecondOptionRadio.Checked Then
                    NewValueTextBox.Visible = False
                Else
                    NewValueTextBox.Visible = True
                End If
            End If
        Catch ex As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub

    ''' <summary>
    ''' Checking a radio button unchecks the others in its container, so this makes option 2 the
    ''' only choice.
    ''' </summary>
    Private Sub EnableOption2(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Wired to GZB_SH_NameText.Enter, so focusing the sheet-name box is enough to select
        ' option 2.
        GZBoption2.Checked = True
    End Sub

    ''' <summary>
    ''' Wired to TextBox1.Enter. Setting Checked to True when it is already True raises no
    ''' CheckedChanged, so entering the box again has no further effect.
    ''' </summary>
    Private Sub EnableOption3(ByVal sender As Object, ByVal e As System.EventArgs)
        GZBoption3.Checked = True
    End Sub

    ''' <summary>
    ''' Wired to TextBox1.TextChanged, so any text change, including one made by code, also selects
    ''' option 3.
    ''' </summary>
    Private Sub EnableOption3Default(ByVal sender As Object, ByVal e As System.EventArgs)
        GZBoption3.Checked = True
    End Sub

    ''' <summary>
    ''' Wired to RadioFold.CheckedChanged after RadioFold is created already checked, so it does not
    ''' run for that first state; Czml starts visible by default, which matches.
    ''' </summary>
    Private Sub UpdateFoldState(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Czml's visibility follows RadioFold's checked state, so it hides again when another
        ' radio is chosen.
        If RadioFold.Checked Then
            Czml.Visible = True
        Else
            Czml.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Like UpdateFoldState, this pairs RadioFold2 with Czml2 in FilterGroup. RadioFold2 also
    ''' starts checked, and Czml2 starts visible.
    ''' </summary>
    Private Sub UpdateFileState(ByVal sender As Object, ByVal e As System.EventArgs)
        If RadioFold2.Checked Then
            Czml2.Visible = True
        Else
            Czml2.Visible = False
        End If
    End Sub
End Class
