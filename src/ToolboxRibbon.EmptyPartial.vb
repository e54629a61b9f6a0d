Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ToolboxRibbon

End Class
