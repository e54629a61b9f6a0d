' Declares platform-invoke entry points: ole32.dll calls that test for and open compound
' (structured storage) files, and ntdll.dll calls that size compression workspaces and decompress
' buffers; the module keeps no state and returns each native status code unchanged.
Imports EXCEL必备工具箱
Imports System
Imports System.Runtime.InteropServices

Namespace Global.OleStorageInterop
Module NativeMethods
    ''' <summary>
    ''' The HRESULT comes back as UInteger, so failures show as values at or above &amp;H80000000;
    ''' the opened storage arrives only through newStorage.
    ''' </summary>
    <DllImport("ole32.dll", EntryPoint:="StgOpenStorage")> _
    Public Function StgOpenStorage( _
     <MarshalAs(UnmanagedType.LPWStr)> ByVal pwcsName As String, _
     ByVal pstgPriority As EXCEL必备工具箱.IStorage, _
     ByVal grfMode As UInteger, _
     ByVal padded As Integer, _
     ByVal reserved As UInteger, _
     <Out()> ByRef newStorage As EXCEL必备工具箱.IStorage) As UInteger
    End Function

    ''' <summary>
    ''' Returns zero (S_OK) when the path is a compound file.
    ''' </summary>
    <DllImport("ole32.dll", EntryPoint:="StgIsStorageFile")> _
    Public Function StgIsStorageFile(<MarshalAs(UnmanagedType.LPWStr)> ByVal lpszPath As String) As UInteger
    End Function

    <DllImport("ntdll.dll", EntryPoint:="RtlGetCompressionWorkSpaceSize")> _
    Public Function RtlGetCompressionWorkSpaceSize(ByVal CompressionFormatAndEngine As UInt16, <Out()> ByRef CompressBufferWorkSpaceSize As UInteger, <Out()> ByRef CompressFragmentWorkSpaceSize As UInteger) As UInt32
    End Function

    ''' <summary>
    ''' The caller allocates UncompressedBuffer, and FinalUncompressedSize reports how many bytes
    ''' were actually written.
    ''' </summary>
    <DllImport("ntdll.dll", EntryPoint:="RtlDecompressBuffer")> _
    Public Function RtlDecompressBuffer(ByVal CompressionFormat As UInt16, ByVal UncompressedBuffer() As Byte, ByVal UncompressedBufferSize As Integer, _
         ByVal CompressedBuffer() As Byte, ByVal CompressedBufferSize As Integer, <Out()> ByRef FinalUncompressedSize As UInteger) As UInt32
    End Function
End Module
End Namespace
