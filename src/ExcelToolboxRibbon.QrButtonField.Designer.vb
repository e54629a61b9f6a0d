Option Strict On
Option Explicit On


Partial Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents QR As Microsoft.Office.Tools.Ribbon.RibbonButton

End Class
