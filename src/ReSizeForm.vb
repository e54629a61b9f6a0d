''' <summary>
''' Resizes a form and every nested control by one scale factor, with a setting choosing whether
''' positions and sizes, font sizes, or both are scaled. AutoResizeForm first records the current
''' geometry of the form into the shared RectDic, keyed by Name, and RecordControls does the same
''' for each descendant control. ResizeControl then walks the same tree and rewrites each control
''' from its recorded values. RecordControls must run first, or ResizeControl's lookups fail.
''' Geometry is recorded again on each call, so scaling compounds: two calls at 1.2 give 1.44.
''' </summary>
Public Class ReSizeForm
    Private Structure ControlLayout '矩形的四个点坐标，同时记录了属性Font.Size和TabControl的ItemSize
        Dim Left As Integer
        Dim Top As Integer
        Dim Width As Integer
        Dim Height As Integer
        Dim FontSize As Single
        Dim ItemWidth As Integer
        Dim ItemHeight As Integer
    End Structure

    '声明一个字典
    Private Shared RectDic As New Dictionary(Of String, ControlLayout)
    Private Shared ControlText As String = ""

    ''自适应函数【AutoResizeForm】，调用这个函数需要给一个窗体类型的变量和resize事件中返回的Scale值
    Public Shared Sub AutoResizeForm(ByRef mForm As Form, ByVal Scale As Single)
        Dim RectAngle As ControlLayout
        ControlText = ExcelTools.ExcelHelper.ReadSetting(GetLocalizedString(41538))
        ' An empty setting falls back to the one mode value that passes both checks below, so
        ' geometry and fonts are both scaled.
        If ControlText = "" Then ControlText = GetLocalizedString(41572)
        Try
            '首先记录窗体的四个坐标，并用窗体名做key
            With mForm
                RectAngle.Left = .Left
                RectAngle.Top = .Top
                RectAngle.Width = .Width
                RectAngle.Height = .Height
                ' Keys are bare Names, so a child control that has the form's Name overwrites this
                ' entry when it is recorded.
                RectDic(.Name) = RectAngle
            End With

            '记录每个控件的四个坐标，并用控件名做key
            RecordControls(mForm)

            If ControlText = GetLocalizedString(41582) OrElse ControlText = GetLocalizedString(41572) Then
                ' Only the form's size is scaled, not its Left and Top. CInt rounds half to even,
                ' so a width of 802 at 1.25 becomes 1002.
                mForm.Width = CInt(mForm.Width * Scale)
                mForm.Height = CInt(mForm.Height * Scale)
            End If

            '调用ResizeControl处理所有控件
            ResizeControl(mForm, Scale)
        Catch ex As Exception
            ' Any exception, including a missing dictionary key, stops the resize partway through
            ' and goes to MsgErr.
            ExcelTools.ExcelHelper.MsgErr()
        End Try

    End Sub

    '循环记录每个控件的四个坐标和FontSize
    Private Shared Sub RecordControls(ByVal ParentControl As Control)
        Dim RectAngle As ControlLayout
        For Each ControlX As Control In ParentControl.Controls
            With ControlX
                RectAngle.Left = .Left
                RectAngle.Top = .Top
                RectAngle.Width = .Width
                RectAngle.Height = .Height
                ' The point size is stored as it is, so 8.25 is stored as 8.25 and
                ' later scaled from 8.25.
                RectAngle.FontSize = .Font.Size

                '如果是tabControl，由于他标签和长宽不一样，需要另外记录ItemSize
                If TypeName(ControlX) = GetLocalizedString(41592) Then
                    Dim tabControl As TabControl = CType(ControlX, TabControl)
                    RectAngle.ItemWidth = tabControl.ItemSize.Width
                    RectAngle.ItemHeight = tabControl.ItemSize.Height
                End If

                '添加记录
                RectDic(.Name) = RectAngle

                '如果有子控件，就递归调用自己
                If .Controls.Count > 0 Then RecordControls(ControlX)
            End With
        Next
    End Sub

    '调用ResizeControl处理所有控件
    Private Shared Sub ResizeControl(ByVal ParentControl As Control, ByVal Scale As Single)
        For Each ControlX As Control In ParentControl.Controls
            With ControlX
                ' Controls that share a Name all read the layout of the last one recorded under
                ' it.
                Dim RectAngle As ControlLayout = RectDic(.Name)

                If ControlText = GetLocalizedString(41582) OrElse ControlText = GetLocalizedString(41572) Then
                    .Left = CInt(RectAngle.Left * Scale)
                    .Top = CInt(RectAngle.Top * Scale)
                    .Width = CInt(RectAngle.Width * Scale)
                    .Height = CInt(RectAngle.Height * Scale)

                    '如果是tabControl，还需要调整ItemSize
                    If TypeName(ControlX) = GetLocalizedString(41592) Then
                        ' A tab control recorded with a zero item width or height keeps its
                        ' current ItemSize.
                        If RectAngle.ItemWidth <> 0 AndAlso RectAngle.ItemHeight <> 0 Then
                            CType(ControlX, TabControl).ItemSize = New Size(CInt(RectAngle.ItemWidth * Scale), CInt(RectAngle.ItemHeight * Scale))
                        End If
                    End If
                End If

                If ControlText = GetLocalizedString(41616) OrElse ControlText = GetLocalizedString(41572) Then
                    ' Scales the recorded size, e.g. 9 at 1.2 gives 10.8 points.
                    .Font = New Font(.Font.Name, RectAngle.FontSize * Scale)
                End If

                '如果有子控件，就递归调用自己
                If .Controls.Count > 0 Then ResizeControl(ControlX, Scale)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Every mode and type comparison above depends on the string this returns for its id.
    ''' </summary>
    Friend Shared Function GetLocalizedString(ByVal id As Integer) As String
        Return ResourceLoader.StringResources.GetString(id)
    End Function
End Class
