' Reads a logical drive's volume serial number through WMI and returns an empty string when the
' lookup fails.
Imports System.Management

Public Class USClass
    Public Sub New()

    End Sub

    Private Function GetPropertyValue(ByRef managementObject As ManagementObject, ByRef propertyName As String) As String
        ' Preset so that a caught exception leaves the result empty.
        GetPropertyValue = ""
        Try
            GetPropertyValue = CStr(managementObject(propertyName))
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>The volume serial number of the drive with the given letter ("C:").</summary>
    Public Function getSNDLetter(ByVal driveLetter As String) As String
        ' For "C:" the path becomes win32_logicaldisk.deviceid="C:"; WMI binds it only on first
        ' access, so a bad letter fails inside GetPropertyValue's Try.
        Dim disk As New ManagementObject("win32_logicaldisk.deviceid=""" & driveLetter & """")
        Return GetPropertyValue(disk, "VolumeSerialNumber")
    End Function

    Private firstValue As String
    Private secondValue As String

End Class
