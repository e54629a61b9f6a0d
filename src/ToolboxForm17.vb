' Converts strings into fixed-length byte fields. Each converter encodes with Encoding.Default,
' then cuts the bytes to limitLength or pads them up to it: with zero bytes for names, trailing
' spaces for text data and leading spaces for numbers. The converters are shared and keep no
' state, so they can be called in any order.
Imports System.Text
Partial Public Class ToolboxForm17
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Public Shared Function ConvertStringToBytesForFiledName(ByVal tempStr As String, ByVal limitLength As Integer) As Byte()
        Dim tempBytes As Byte() = Nothing
        Dim srcBytes As Byte()
        srcBytes = Encoding.Default.GetBytes(tempStr)
        ' When the byte count already matches, the encoded array itself is returned without
        ' copying.
        If srcBytes.Length = limitLength Then
            tempBytes = srcBytes
        ElseIf srcBytes.Length >= limitLength Then
            tempBytes = New Byte(limitLength - 1) {}
            For i As Integer = 0 To limitLength - 1
                tempBytes(i) = srcBytes(i)
            Next
        Else
            ' A new Byte array starts zero-filled, so a 3-byte name with limit 5 ends in two zero
            ' bytes.
            tempBytes = New Byte(limitLength - 1) {}
            For i As Integer = 0 To srcBytes.Length - 1
                tempBytes(i) = srcBytes(i)
            Next
        End If
        Return tempBytes
    End Function
    '字符串转字节数组(字段属性)
    Public Shared Function ConvertStringToBytesForData(ByVal tempStr As String, ByVal limitLength As Integer) As Byte()
        Dim tempBytes As Byte() = Nothing
        Dim srcBytes As Byte()
        srcBytes = Encoding.Default.GetBytes(tempStr)
        If srcBytes.Length = limitLength Then
            tempBytes = srcBytes
        ElseIf srcBytes.Length >= limitLength Then
            tempBytes = New Byte(limitLength - 1) {}
            For i As Integer = 0 To limitLength - 1
                tempBytes(i) = srcBytes(i)
            Next
        Else
            ' Padding comes from encoding limitLength spaces at one byte each, so "ab" with limit
            ' 4 becomes "ab" plus two space bytes.
            tempBytes = Encoding.Default.GetBytes(StrDup(limitLength, " "))
            For i As Integer = 0 To srcBytes.Length - 1
                tempBytes(i) = srcBytes(i)
            Next
        End If
        Return tempBytes
    End Function
    '字符串转字节数组(字段属性)
    Public Shared Function ConvertNumeircToBytes(ByVal tempStr As String, ByVal limitLength As Integer) As Byte()
        Dim resultByte() As Byte = Nothing
        ' Cutting by characters can still leave more bytes than limitLength when characters encode
        ' to several bytes.
        If tempStr.Length >= limitLength Then
            tempStr = Strings.Left(tempStr, limitLength)
        End If
        Dim srcBytes As Byte()
        srcBytes = Encoding.Default.GetBytes(tempStr)
        Dim srcLength As Integer = srcBytes.Length
        If srcLength = limitLength Then
            resultByte = srcBytes
        ElseIf srcLength >= limitLength Then
            ' The result was never assigned here, so the caller receives Nothing.
            Exit Function
        Else
            resultByte = Encoding.Default.GetBytes(StrDup(limitLength, " "))
            Dim temp2 As Integer = srcLength - 1
            For i As Integer = 0 To temp2
                ' The offset limitLength - srcLength right-aligns the value: "12" with limit 5
                ' fills indices 3 and 4 after three spaces.
                resultByte(i + limitLength - srcLength) = srcBytes(i)
            Next
        End If
        Return resultByte
    End Function


    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        MsgBox("勾选同行中最左侧的字段属性：包括字符型、数值型、索引型、备注型。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "EXCEL必备工具箱")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MsgBox("文件导入模板标准：" & vbCrLf & " 1、标题行" & vbCrLf & " 2、内容行" & vbCrLf & "	字段名	类型	   长度 	 小数位", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "EXCEL必备工具箱")
    End Sub


    ''' <summary>
    ''' Holds one row of the import template that the second help message lists: field name, type,
    ''' length and decimal places.
    ''' </summary>
    Public Structure FieldDefinition
        Public FieldName As String
        Public FielDType As String
        Public Length As Integer
        Public DecimalPlaces As Integer
    End Structure
End Class
