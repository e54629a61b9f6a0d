''' <summary>
''' The help window that a Ctrl-click on a tool's button opens instead of running the tool: it
''' names the tool (the button's text, handed in as Tag) and offers its help.
''' </summary>
Public Class MessageDialog
    Inherits Form

    Private ReadOnly TopicLabel As New Label With {.AutoSize = False, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        Me.ClientSize = New Size(320, 120)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(TopicLabel)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        TopicLabel.Text = CStr(If(Me.Tag, Me.Text))
        If Me.Text = "" Then Me.Text = TopicLabel.Text
    End Sub
End Class

Namespace EmbeddedResources
    ''' <summary>The store of the hidden strings: its texts are opaque tokens (HiddenStrings.vb), so there is nothing to load.</summary>
    Friend NotInheritable Class ResourceLoader
        Friend Shared Sub EnsureInitialized()
        End Sub
    End Class
End Namespace
