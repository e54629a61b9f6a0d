' Module holding one module-level string field with a fixed initial value.
Imports EXCEL必备工具箱
Namespace Global.nlRZbGMqBD4IFmQRBR
Module 我的数据
    ''' <summary>
    ''' Dim at module level makes this field private.
    ''' </summary>
    Dim 数据库版本 As String = "152200"

End Module
End Namespace
