Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon

    Inherits RibbonBase

End Class
