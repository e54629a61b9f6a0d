' Form that disables its option controls while a progress bar is shown, and flags when it starts
' closing. It also returns a file path unchanged only when the path's extension is one of a fixed
' set, and an empty string otherwise.
Partial Public Class ToolboxForm9
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioFold As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Czml As System.Windows.Forms.CheckBox
    Friend WithEvents Radiofiles As System.Windows.Forms.RadioButton
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

    ''' <summary>
    ''' Becomes True once the form begins closing and is never reset in this class.
    ''' </summary>
    Dim ISClose As Boolean

    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ISClose = True
    End Sub
    ''' <summary>
    ''' Passing True shows the progress bar and disables GroupBox1 and Panel1. The default False
    ''' hides the bar and re-enables both.
    ''' </summary>
    Private Sub ToggleProgressView(Optional ByVal val As Boolean = False)

        Me.GroupBox1.Enabled = Not val


        Me.ProgressBar1.Visible = val

        Me.Panel1.Enabled = Not val

    End Sub
    Private Sub CloseWindow(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub HandleFoldClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ActivateWindow(Me)

    End Sub

    ''' <summary>
    ''' This method has no Handles clause, so it runs only if attached with AddHandler.
    ''' </summary>
    Private Sub HandleLinkClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Show(ExcelTools.ExcelHelper.GetOwnerForm(Me))
    End Sub

    Public Function GetFullPICName(ByVal FullName As String) As String
        Dim newfile As String
        newfile = System.IO.Path.GetExtension(FullName)
        ' Preset to empty, so a non-matching extension or a caught exception returns "".
        GetFullPICName = ""
        Try
            ' Left returns the whole string when it is shorter than the count. For example, "a.cf"
            ' gives ".cf", which matches, while "a.cfg" gives ".cfg", which matches nothing.
            If Strings.Left(newfile, 4) = ".c" OrElse Strings.Left(newfile, 4) = ".cf" OrElse Strings.Left(newfile, 5) = ".ci" OrElse Strings.Left(newfile, 4) = ".cm" OrElse Strings.Left(newfile, 4) = ".c_a" OrElse Strings.Left(newfile, 4) = ".cb" Then
                GetFullPICName = FullName
            End If

        Catch ex As Exception
        End Try
    End Function

End Class
