' Event handlers for this form keep the example label LB_example in step with the user's choices,
' and each handler except the About and Close ones does nothing while _isInitialized is True. When
' that flag is False, the handlers end in LoadExample, which rebuilds the label from the text of
' the control returned by ReadLBlblSL(Me). Some handlers first check a radio button, and
' SyncCheckBoxes also enables or disables two checkboxes.
Partial Public Class ExcelToolboxForm17
    Inherits System.Windows.Forms.Form
#Region "函数"
    ''' <summary>
    ''' The label is set only after ConvertFormulaNotation returns, so if it throws, LB_example
    ''' keeps its previous text and MsgErr reports the error.
    ''' </summary>
    Private Sub LoadExample()
        Try
            If _isInitialized = True Then Exit Sub
            Dim zttxt As String = Replace(ReadLBlblSL(Me).Text, "", "")
            LB_example.Text = ConvertFormulaNotation(zttxt)
        Catch GH As Exception
            ExcelTools.ExcelHelper.MsgErr()
        End Try
    End Sub
#End Region
#Region "时间隐藏"
    Private Sub OnCheckStatusChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _isInitialized = True Then Exit Sub
        ' LB_CheckST becomes visible before the example is rebuilt.
        LB_CheckST.Visible = True
        LoadExample()
    End Sub
    Private Sub OnRefreshTick(ByVal sender As Object, ByVal e As System.EventArgs)
        If _isInitialized = True Then Exit Sub
        LoadExample()
    End Sub
    Private Sub OnIdleCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        If _isInitialized = True Then Exit Sub
        LoadExample()
    End Sub
#End Region
#Region "用户窗体移动"
    Private Sub OnShowAbout(ByVal sender As Object, ByVal e As System.EventArgs)
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
#End Region
#Region "旧函数、新函数"
    Private Sub OnEnableCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        If _isInitialized = True Then Exit Sub
        ' The radio is checked before LoadExample, so the example is rebuilt after the selection
        ' has changed.
        ReadLBR3(Me).Checked = True '自动选中旧函数
        LoadExample()
    End Sub
    Private Sub OnShowDetails(ByVal sender As Object, ByVal e As System.EventArgs)
        If _isInitialized = True Then Exit Sub
        ReadLBR2(Me).Checked = True
        LoadExample()
    End Sub
    Private Sub OnRetryLoop(ByVal sender As Object, ByVal e As System.EventArgs)
        If _isInitialized = True Then Exit Sub
        LoadExample()
    End Sub
    Private Sub OnRunOnce(ByVal sender As Object, ByVal e As System.EventArgs)
        If _isInitialized = True Then Exit Sub
        LoadExample()
    End Sub
#End Region
#Region "忽略标记位置"
    Private Sub OnRadioSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        If _isInitialized = True Then Exit Sub
        ' Checking ListOptionRadio here precedes the refresh.
        ListOptionRadio.Checked = True
        LoadExample()
    End Sub
    Private Sub SyncCheckBoxes(ByVal sender As Object, ByVal e As System.EventArgs)
        If _isInitialized = True Then Exit Sub
        LoadExample()
        ' While ListOptionRadio is checked, LB_check1 and ReadLBCheck2(Me) are disabled together;
        ' otherwise both are enabled again.
        If ListOptionRadio.Checked = True Then
            LB_check1.Enabled = False
            ReadLBCheck2(Me).Enabled = False
        Else
            LB_check1.Enabled = True
            ReadLBCheck2(Me).Enabled = True
        End If
    End Sub
#End Region
End Class
