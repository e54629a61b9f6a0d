Partial Class OptionsForm3
    Inherits System.Windows.Forms.Form

    Friend WithEvents ApplyFormatCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ClearFormatCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SumOption As System.Windows.Forms.CheckBox
    Friend WithEvents AverageOption As System.Windows.Forms.CheckBox
    Friend WithEvents CountOption As System.Windows.Forms.CheckBox
    Friend WithEvents MaxOption As System.Windows.Forms.CheckBox
    Friend WithEvents MinOption As System.Windows.Forms.CheckBox
    Friend WithEvents TrimOption As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkHL As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkZHB As System.Windows.Forms.CheckBox
End Class
