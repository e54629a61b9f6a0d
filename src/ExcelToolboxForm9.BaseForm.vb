Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Tools.Excel.Controls
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Core
Imports EXCEL必备工具箱.RefEdit
Imports EXCEL必备工具箱.reference_1
Partial Public Class ExcelToolboxForm9
    Inherits System.Windows.Forms.Form

End Class
