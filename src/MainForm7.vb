Imports Microsoft.Office.Interop
Partial Public Class MainForm7

    Dim RRR As Excel.Range
    Dim POF As ExcelToolboxForm11

    Public Sub New()
        InitializeComponent()
        ' Button3 and Button4 are wired here rather than by Handles, so adding Handles to their
        ' methods would run them twice.
        AddHandler cTJGS.Click, AddressOf OptionCheckBox_Click
        AddHandler Button3.Click, AddressOf Button3_Click
        AddHandler CheckBox3.Click, AddressOf OptionCheckBox_Click
        AddHandler Button4.Click, AddressOf Button4_Click
    End Sub

    ''' <summary>
    ''' Always returns Nothing; it only keeps the calling panel for later use.
    ''' </summary>
    Public Function Instance(ByRef Frm As ExcelToolboxForm11) As Object
        Instance = Nothing
        POF = Frm
    End Function

    Private Sub MainForm7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Owner = ExcelTools.ExcelHelper.GetOwnerForm(Me)

        If POF.chk_PLnotClosing.Checked = True Then
            POF.Hide()
        Else
            POF.Close()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ExcelTools.ExcelHelper.ProcessForm(Me)
    End Sub

End Class
