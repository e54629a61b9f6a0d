Partial Class ExcelToolboxForm
    Inherits System.Windows.Forms.Form


End Class
