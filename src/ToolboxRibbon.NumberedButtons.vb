' Declares the ribbon's plain, split and toggle buttons as Friend WithEvents fields of a partial
' RibbonBase class, so code anywhere in the assembly can reach them.
Imports Microsoft.Office.Tools.Ribbon


Partial Public Class ToolboxRibbon
	Inherits RibbonBase
	''' <summary>
	''' Handles-bound handlers follow a WithEvents field when it is reassigned; while it is Nothing,
	''' no event fires.
	''' </summary>
	Friend WithEvents PrimaryButton2 As RibbonButton

	Friend WithEvents SecondaryButton3 As RibbonButton

	Friend WithEvents ThirdButton As RibbonButton

	Friend WithEvents FourthButton As RibbonButton

	Friend WithEvents FifthButton As RibbonButton

	Friend WithEvents SixthButton As RibbonButton

	Friend WithEvents MainSplitButton As RibbonSplitButton

	Friend WithEvents SeventhButton As RibbonButton

	Friend WithEvents EighthButton As RibbonButton

	Friend WithEvents NinthButton As RibbonButton

	Friend WithEvents TenthButton As RibbonButton

	''' <summary>
	''' Unlike the other buttons, a toggle button keeps a Checked state between clicks.
	''' </summary>
	Friend WithEvents ToggleOptionButton As RibbonToggleButton

	Friend WithEvents OptionSplitButton As RibbonSplitButton

	Friend WithEvents EleventhButton As RibbonButton
End Class
