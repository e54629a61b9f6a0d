Imports System.Runtime.InteropServices

''' <summary>
''' The OLE structured-storage interface that NativeMethods.StgOpenStorage hands in and out. No
''' member of it is called here, so it declares none.
''' </summary>
<ComImport(), Guid("0000000B-0000-0000-C000-000000000046"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)>
Public Interface IStorage
End Interface
