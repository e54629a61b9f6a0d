Partial Public Class ImageInsertForm
    ''' <summary>The picture position chosen in the 批量添加图片文件 window when it opened this one.</summary>
    Friend DNA_SelectItem As Object
End Class
