Partial Class ToolboxForm38
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstOptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SecondOptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowTipsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FourthOptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FifthOptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoUpdateCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FirstActionButton As System.Windows.Forms.Button
    Friend WithEvents ConfirmCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents 注册 As System.Windows.Forms.TabPage
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents ZCHE As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents 其他 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents 卸载 As System.Windows.Forms.TabPage
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
