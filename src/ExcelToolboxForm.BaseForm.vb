Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class ExcelToolboxForm
    Inherits System.Windows.Forms.Form

End Class
