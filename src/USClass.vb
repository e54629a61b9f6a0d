Imports System.Management

Public Class USClass
    Public Sub New()

    End Sub

    Private Function GetPropertyValue(ByRef managementObject As ManagementObject, ByRef propertyName As String) As String
        ' Set first so the empty string is returned when the property read throws.
        GetPropertyValue = ""
        Try
            GetPropertyValue = CStr(managementObject(propertyName))
        Catch ex As Exception
        End Try
    End Function

    Private firstValue As String
    Private secondValue As String

End Class
