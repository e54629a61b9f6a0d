Option Strict On
Option Explicit On

Partial Public Class ExcelToolboxRibbon
     Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

     Friend WithEvents QuaternaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
     Friend WithEvents QuinaryButton As Microsoft.Office.Tools.Ribbon.RibbonButton
     Friend WithEvents SplitButtonOne As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
     Friend WithEvents ToggleButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
     Friend WithEvents ButtonEleven As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class
