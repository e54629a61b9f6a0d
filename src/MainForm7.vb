Imports Microsoft.Office.Interop
Partial Public Class MainForm7

    ''' <summary>
    ''' Takes its calling panel through Instance, then on load either hides or closes that panel
    ''' according to the panel's checkbox, and closes itself when Button1 is clicked.
    ''' </summary>
    Dim RRR As Excel.Range
    Dim POF As ExcelToolboxForm11

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Always returns Nothing; it only keeps the calling panel for later use.
    ''' </summary>
    Public Function Instance(ByRef Frm As ExcelToolboxForm11) As Object
        Instance = Nothing
        POF = Frm
    End Function

    Private Sub MainForm7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)

        ' Instance must run before this form loads, because POF is read here with no check for
        ' Nothing.
        If POF.chk_PLnotClosing.Checked = True Then
            POF.Hide()
        Else
            POF.Close()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

End Class
