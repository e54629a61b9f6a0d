' Supplies fixed Chinese-language captions for OptionsForm3, one for each integer index from 1 to
' 24, through a single private lookup function. Each call is independent and touches no fields, so
' calls can come in any order.
Imports Microsoft.Office.Interop
Imports System.IO.Compression
Imports ionic.Zip
Imports ZXing
Imports Microsoft.Office.Interop.Excel
Imports System.Security.Cryptography
Partial Public Class OptionsForm3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the label by assigning to the function name. Any index outside 1 to 24, including
    ''' zero or a negative number, matches no Case, so the result is Nothing.
    ''' </summary>
    Private Function GetLocalizedText(ByVal index As Integer) As String
        Select Case index
            Case 1
                GetLocalizedText = "图片自动命名"
            Case 2
                GetLocalizedText = "图片插入到Word"
            Case 3
                GetLocalizedText = "选择性贴粘图片"
            Case 4
                GetLocalizedText = "图片工厂"
            Case 5
                GetLocalizedText = "裁剪图片"
            Case 6
                GetLocalizedText = "批量修改图片尺寸"
            Case 7
                GetLocalizedText = "批量压缩背景图片"
            Case 8
                GetLocalizedText = "单元格与图片互转"
            Case 9
                GetLocalizedText = "提取Word图片"
            Case 10
                GetLocalizedText = "合并图片-行"
            Case 11
                GetLocalizedText = "图片合并Word文档"
            Case 12
                GetLocalizedText = "图片转化为PDF"
            Case 13
                GetLocalizedText = "水印"
            Case 14
                GetLocalizedText = "二维码"
            Case 15
                GetLocalizedText = "截屏"
            ' Index 16 yields the same text as index 14, so those two cannot be told apart by the
            ' label alone.
            Case 16
                GetLocalizedText = "二维码"
            Case 17
                GetLocalizedText = "文本提取图片"
            Case 18
                GetLocalizedText = "样式设置"
            Case 19
                GetLocalizedText = "插入打印标记"
            Case 20
                GetLocalizedText = "图片识别python"
            ' Index 21 repeats the text of index 3.
            Case 21
                GetLocalizedText = "选择性贴粘图片"
            Case 22
                GetLocalizedText = "图片转换"
            Case 23
                GetLocalizedText = "图片尺寸-单元格"
            Case 24
                GetLocalizedText = "Word表格转化为图片"
        End Select
    End Function

End Class
