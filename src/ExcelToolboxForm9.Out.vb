' Out of the build (README names it): the handlers of ExcelToolboxForm9 whose targets stand in no
' file under any name (ApplyOption, OnCancelClicked, 菜单处理). Moved from ExcelToolboxForm9.ReadRangeAndLinks.vb
' unchanged; no file wires them.
Partial Public Class ExcelToolboxForm9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three option handlers differ only in the number passed to ApplyOption (1, 2 or 3), and
    ''' they ignore sender and e.
    ''' </summary>
    Private Sub OnOption1Clicked(sender As Object, e As EventArgs)
        ApplyOption(1)
    End Sub

    Private Sub OnOption2Clicked(sender As Object, e As EventArgs)
        ApplyOption(2)
    End Sub

    Private Sub OnOption3Clicked(sender As Object, e As EventArgs)
        ApplyOption(3)
    End Sub

    ''' <summary>
    ''' Forwards with Me as sender, so the target handler never sees the original control.
    ''' </summary>
    Private Sub OnOption1Repeated(sender As Object, e As EventArgs)
        OnOption1Clicked(Me, e)
    End Sub

    ''' <summary>
    ''' This handler forwards the same way as OnOption1Repeated, so the click reaches
    ''' OnOption2Clicked and then ApplyOption(2), with Me as sender.
    ''' </summary>
    Private Sub OnOption2Repeated(sender As Object, e As EventArgs)
        OnOption2Clicked(Me, e)
    End Sub

    ''' <summary>
    ''' The request is routed to OnCancelClicked with Me as sender, and the original event arguments
    ''' are passed through unchanged.
    ''' </summary>
    Private Sub OnOptionCloseRequested(sender As Object, e As EventArgs)
        OnCancelClicked(Me, e)
    End Sub

    ''' <summary>
    ''' All thirteen menu-link handlers share this body. CallByName reads, by late binding, the
    ''' property named by resource 36224 on the clicked link, and CStr turns the result into the key
    ''' handed to 菜单处理. The handler's own number plays no part, so only that property value picks
    ''' the menu action. The link handlers in ExcelToolboxForm9.ReadRangeAndLinks.vb read the same
    ''' property name.
    ''' </summary>
    Private Sub OnMenuLink1Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink2Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink3Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink4Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink5Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink6Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    ''' <summary>
    ''' Links that carry the same property value reach the same 菜单处理 branch, whichever of these
    ''' handlers they are wired to.
    ''' </summary>
    Private Sub OnMenuLink7Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink8Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink9Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink10Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink11Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    Private Sub OnMenuLink12Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub

    ''' <summary>
    ''' As in the other twelve handlers, no Try surrounds the call, so a sender without the member
    ''' named by resource 36224 raises the late-binding error out of the click handler.
    ''' </summary>
    Private Sub OnMenuLink13Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        菜单处理(CStr(CallByName(sender, ResourceLoader.StringResources.GetString(36224), CallType.Get)))
    End Sub
End Class
