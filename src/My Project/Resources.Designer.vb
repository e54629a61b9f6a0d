' The project's resources. The ribbon images and the icon are blank placeholders: the original
' pictures are not in this repository.
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private Function Placeholder() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(32, 32)
        End Function

        Friend ReadOnly Property AppIcon() As System.Drawing.Icon
            Get
                Return System.Drawing.Icon.FromHandle(Placeholder().GetHicon())
            End Get
        End Property

        Friend ReadOnly Property _1() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property _上月台账() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 刷新() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 台帐清单24() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 台账() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 大学() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 套打() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 定制维护() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 总表() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 总计() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 房力() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 插入行() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 收费清单2() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 收费确认单() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 清单1() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 笔记本() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 自定义() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 通知单() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 部长() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property

        Friend ReadOnly Property 附件夹() As System.Drawing.Bitmap
            Get
                Return Placeholder()
            End Get
        End Property
        ' The picture downloader's two notes (ImageDownloadForm.Links.vb); their texts are not in this
        ' repository, so they are empty.
        Friend ReadOnly Property 小众软件官网图片() As String
            Get
                Return ""
            End Get
        End Property

        Friend ReadOnly Property 小众软件官网一些图片的说明() As String
            Get
                Return ""
            End Get
        End Property

    End Module
End Namespace
