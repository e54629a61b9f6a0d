' Declares, as one part of a Windows Forms form, its radio buttons, numeric up-down boxes, combo
' boxes, labels and a group box, each as a WithEvents field. No control is created here, so each
' field is Nothing until it is assigned.
Partial Public Class ExcelToolboxForm17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods attach to these controls with Handles clauses. Friend makes them
    ''' reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents LB_R1_XX3 As System.Windows.Forms.RadioButton
    Friend WithEvents LB_R1_XX2 As System.Windows.Forms.RadioButton
    Friend WithEvents LB_R1_XX1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown keeps its Value as a Decimal held between Minimum and Maximum, so code that
    ''' needs an integer must convert it.
    ''' </summary>
    Friend WithEvents LB_N11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 while nothing is selected, so code should check for
    ''' that before using the selection.
    ''' </summary>
    Friend WithEvents LB_Com22 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents LB_Com21 As System.Windows.Forms.ComboBox
    Friend WithEvents LB_N21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB_R2 As System.Windows.Forms.RadioButton
    Friend WithEvents LB_N22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB_N32 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents LB_Com32 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents LB_Com31 As System.Windows.Forms.ComboBox
    Friend WithEvents LB_N31 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LB_R3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents LB_example As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
End Class
