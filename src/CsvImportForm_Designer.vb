Partial Class CsvImportForm
    Inherits System.Windows.Forms.Form

End Class
