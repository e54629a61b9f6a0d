''' <summary>
''' The hidden-call holders the forms use: each slot is one plain read or write of a control or
''' object property (a colour, a cursor, Text, Checked, Enabled, Visible, a value), and Invoke,
''' GetValue and their twins run the slot they are handed. Which property a slot stands for is
''' read from its callers; nothing here decodes a hidden string.
''' </summary>
Friend NotInheritable Class ColorSlots
    ''' <summary>
    ''' Each field holds a delegate, not a colour, so every call evaluates its expression again;
    ''' being ReadOnly, the field itself never changes after the class is first used.
    ''' </summary>
    Friend Shared ReadOnly Red As Func(Of Color) = Function() Color.Red
    Friend Shared ReadOnly Window As Func(Of Color) = Function() SystemColors.Window
    Friend Shared ReadOnly Blue As Func(Of Color) = Function() Color.Blue
    Friend Shared ReadOnly HotTrack As Func(Of Color) = Function() SystemColors.HotTrack
    Friend Shared ReadOnly Control As Func(Of Color) = Function() SystemColors.Control
    Friend Shared ReadOnly ControlText As Func(Of Color) = Function() SystemColors.ControlText
    ''' <summary>
    ''' Eighth and Ninth give the same colour as Window, and Eighteenth below gives the same as
    ''' ControlText; they are separate delegates, so editing one slot leaves the others as they are.
    ''' </summary>
    Friend Shared ReadOnly Eighth As Func(Of Color) = Function() SystemColors.Window
    Friend Shared ReadOnly Ninth As Func(Of Color) = Function() SystemColors.Window
    Friend Shared ReadOnly WindowText As Func(Of Color) = Function() SystemColors.WindowText
    Friend Shared ReadOnly ButtonFace As Func(Of Color) = Function() SystemColors.ButtonFace
    Friend Shared ReadOnly Info As Func(Of Color) = Function() SystemColors.Info
    Friend Shared ReadOnly Eighteenth As Func(Of Color) = Function() SystemColors.ControlText
    ''' <summary>
    ''' Getter yields SystemColors.Control, the same colour as the Control slot above.
    ''' </summary>
    Friend Shared ReadOnly Getter As Func(Of Color) = Function() SystemColors.Control

    ''' <summary>
    ''' GetValue, RunSlot and Invoke all call the slot and return its colour, so which one a caller
    ''' picks makes no difference; a slot that is Nothing throws NullReferenceException.
    ''' </summary>
    Friend Shared Function GetValue(ByVal slot As Func(Of Color)) As Color
        Return slot()
    End Function

    Friend Shared Function RunSlot(ByVal slot As Func(Of Color)) As Color
        Return slot()
    End Function

    Friend Shared Function Invoke(ByVal slot As Func(Of Color)) As Color
        Return slot()
    End Function
End Class

''' <summary>Colours and icons the forms read: a colour by its slot, as ColorSlots.</summary>
Friend NotInheritable Class WindowColorSlots
    ''' <summary>
    ''' These give the same colours as the Control and Window slots of ColorSlots but are held as
    ''' separate delegates.
    ''' </summary>
    Friend Shared ReadOnly Control As Func(Of Color) = Function() SystemColors.Control
    Friend Shared ReadOnly Window As Func(Of Color) = Function() SystemColors.Window

    ''' <summary>
    ''' As in ColorSlots, the three runners are interchangeable and differ only in name.
    ''' </summary>
    Friend Shared Function GetValue(ByVal slot As Func(Of Color)) As Color
        Return slot()
    End Function

    Friend Shared Function RunSlot(ByVal slot As Func(Of Color)) As Color
        Return slot()
    End Function

    Friend Shared Function Invoke(ByVal slot As Func(Of Color)) As Color
        Return slot()
    End Function
End Class

''' <summary>Cursors: the default arrow, the hand over link-like labels, the text beam.</summary>
Friend NotInheritable Class CursorSlots
    ''' <summary>
    ''' Default is bracketed because it is a Visual Basic keyword; callers write
    ''' CursorSlots.[Default] or CursorSlots.Default.
    ''' </summary>
    Friend Shared ReadOnly [Default] As Func(Of Cursor) = Function() Cursors.Default
    Friend Shared ReadOnly Hand As Func(Of Cursor) = Function() Cursors.Hand
    Friend Shared ReadOnly IBeam As Func(Of Cursor) = Function() Cursors.IBeam

    ''' <summary>
    ''' Both runners call the slot and return its cursor; they differ only in name.
    ''' </summary>
    Friend Shared Function GetValue(ByVal slot As Func(Of Cursor)) As Cursor
        Return slot()
    End Function

    Friend Shared Function RunSlot(ByVal slot As Func(Of Cursor)) As Cursor
        Return slot()
    End Function
End Class

''' <summary>
''' These are the same cursors as CursorSlots, typed as Object so they can be handed straight to
''' CursorWriter, whose value parameter is Object.
''' </summary>
Friend NotInheritable Class CursorObjectSlots
    Friend Shared ReadOnly [Default] As Func(Of Object) = Function() Cursors.Default
    Friend Shared ReadOnly Hand As Func(Of Object) = Function() Cursors.Hand

    Friend Shared Function GetValue(ByVal slot As Func(Of Object)) As Object
        Return slot()
    End Function

    Friend Shared Function RunSlot(ByVal slot As Func(Of Object)) As Object
        Return slot()
    End Function

    Friend Shared Function Invoke(ByVal slot As Func(Of Object)) As Object
        Return slot()
    End Function
End Class

''' <summary>Color.FromArgb(alpha, red, green, blue).</summary>
Friend NotInheritable Class ArgbColor
    ''' <summary>
    ''' Each of the four parts must lie from 0 to 255 or Color.FromArgb throws ArgumentException;
    ''' for example, FromArgb(255, 0, 0, 255) is opaque blue, and an alpha of 0 is fully
    ''' transparent.
    ''' </summary>
    Friend Shared Function FromArgb(ByVal alpha As Integer, ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As Color
        Return Color.FromArgb(alpha, red, green, blue)
    End Function
End Class

''' <summary>Writes a flag of a control: Enabled, Visible, Checked (RadioButtonChecked where the callers set a radio button).</summary>
Friend NotInheritable Class ControlFlagSlots
    ''' <summary>
    ''' These lambdas are late-bound: the property is looked up on the target's run-time type, so
    ''' any object with a settable Enabled, Visible or Checked works, and one without it throws
    ''' MissingMemberException.
    ''' </summary>
    Friend Shared ReadOnly Enabled As Action(Of Object, Boolean) = Sub(target, value) target.Enabled = value
    Friend Shared ReadOnly Visible As Action(Of Object, Boolean) = Sub(target, value) target.Visible = value
    Friend Shared ReadOnly Checked As Action(Of Object, Boolean) = Sub(target, value) target.Checked = value

    ''' <summary>
    ''' The slot decides which flag is written; SetControlState only passes the target and value
    ''' through.
    ''' </summary>
    Friend Shared Sub SetControlState(ByVal target As Object, ByVal value As Boolean, ByVal slot As Action(Of Object, Boolean))
        slot(target, value)
    End Sub
End Class

''' <summary>
''' ControlFlagWriter reuses the ControlFlagSlots delegates, so RadioButtonChecked and Checked are
''' the same delegate and both write the Checked property.
''' </summary>
Friend NotInheritable Class ControlFlagWriter
    ''' <summary>
    ''' Reading ControlFlagSlots here first runs that class's shared initialisers, so the delegates
    ''' copied into these fields are already set.
    ''' </summary>
    Friend Shared ReadOnly Enabled As Action(Of Object, Boolean) = ControlFlagSlots.Enabled
    Friend Shared ReadOnly Checked As Action(Of Object, Boolean) = ControlFlagSlots.Checked
    Friend Shared ReadOnly RadioButtonChecked As Action(Of Object, Boolean) = ControlFlagSlots.Checked

    Friend Shared Sub SetControlState(ByVal target As Object, ByVal value As Boolean, ByVal slot As Action(Of Object, Boolean))
        slot(target, value)
    End Sub

    ''' <summary>
    ''' Invoke does exactly what SetControlState does.
    ''' </summary>
    Friend Shared Sub Invoke(ByVal target As Object, ByVal value As Boolean, ByVal slot As Action(Of Object, Boolean))
        slot(target, value)
    End Sub
End Class

''' <summary>Sets a ribbon control's Visible.</summary>
Friend NotInheritable Class RibbonVisibleWriter
    ''' <summary>
    ''' This is ControlFlagSlots.Visible, so it works on any object with a Visible property, not
    ''' only ribbon controls.
    ''' </summary>
    Friend Shared ReadOnly Visible As Action(Of Object, Boolean) = ControlFlagSlots.Visible

    Friend Shared Sub Invoke(ByVal target As Object, ByVal value As Boolean, ByVal slot As Action(Of Object, Boolean))
        slot(target, value)
    End Sub
End Class

''' <summary>Reads a property of an object: the one-argument read slots of the forms.</summary>
Friend NotInheritable Class ReadSlots
    ''' <summary>
    ''' Each read is late-bound and returns the property boxed as Object, which callers then
    ''' convert, e.g. CheckedStateReader with CBool and NumericValueReader with CDec; a target
    ''' lacking the property throws MissingMemberException.
    ''' </summary>
    Friend Shared ReadOnly Checked As Func(Of Object, Object) = Function(target) target.Checked
    Friend Shared ReadOnly CheckState As Func(Of Object, Object) = Function(target) target.CheckState
    Friend Shared ReadOnly Text As Func(Of Object, Object) = Function(target) target.Text
    Friend Shared ReadOnly Tag As Func(Of Object, Object) = Function(target) target.Tag
    Friend Shared ReadOnly Value As Func(Of Object, Object) = Function(target) target.Value
    Friend Shared ReadOnly SelectedIndex As Func(Of Object, Object) = Function(target) target.SelectedIndex
    ''' <summary>
    ''' Same returns its argument unchanged, so a value can pass through the slot mechanism without
    ''' any property read.
    ''' </summary>
    Friend Shared ReadOnly Same As Func(Of Object, Object) = Function(target) target
End Class

''' <summary>
''' Both fields are the same ReadSlots.Checked delegate; here the result stays Object, whereas
''' CheckedStateReader converts it to Boolean.
''' </summary>
Friend NotInheritable Class CheckedReader
    Friend Shared ReadOnly RadioButtonChecked As Func(Of Object, Object) = ReadSlots.Checked
    Friend Shared ReadOnly Checked As Func(Of Object, Object) = ReadSlots.Checked

    Friend Shared Function Invoke(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Object
        Return slot(target)
    End Function
End Class

Friend NotInheritable Class CheckedStateReader
    Friend Shared ReadOnly RadioButtonChecked As Func(Of Object, Object) = ReadSlots.Checked
    Friend Shared ReadOnly Checked As Func(Of Object, Object) = ReadSlots.Checked
    ''' <summary>
    ''' Slot16 is also ReadSlots.Checked.
    ''' </summary>
    Friend Shared ReadOnly Slot16 As Func(Of Object, Object) = ReadSlots.Checked

    ''' <summary>
    ''' Read, RunSlot and Invoke are identical: CBool turns the read into a Boolean, so True or
    ''' "True" gives True, Nothing gives False, and a value CBool cannot convert throws
    ''' InvalidCastException.
    ''' </summary>
    Friend Shared Function Read(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Boolean
        Return CBool(slot(target))
    End Function

    Friend Shared Function RunSlot(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Boolean
        Return CBool(slot(target))
    End Function

    Friend Shared Function Invoke(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Boolean
        Return CBool(slot(target))
    End Function
End Class

Friend NotInheritable Class CheckStateReader
    ''' <summary>
    ''' The CheckState value comes back boxed; unlike Checked, it tells Indeterminate apart from
    ''' Checked.
    ''' </summary>
    Friend Shared ReadOnly CheckState As Func(Of Object, Object) = ReadSlots.CheckState

    Friend Shared Function Invoke(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Object
        Return slot(target)
    End Function
End Class

''' <summary>A NumericUpDown's Value.</summary>
Friend NotInheritable Class NumericValueReader
    Friend Shared ReadOnly Value As Func(Of Object, Object) = ReadSlots.Value

    ''' <summary>
    ''' CDec converts the boxed Value; a NumericUpDown's Value is already Decimal, so nothing is
    ''' lost, and Nothing becomes 0.
    ''' </summary>
    Friend Shared Function Invoke(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Decimal
        Return CDec(slot(target))
    End Function
End Class

''' <summary>A control's Text.</summary>
Friend NotInheritable Class ControlTextReader
    ''' <summary>
    ''' ComboBoxText and Text are the same delegate, so a combo box is read exactly like any other
    ''' control.
    ''' </summary>
    Friend Shared ReadOnly ComboBoxText As Func(Of Object, Object) = ReadSlots.Text
    Friend Shared ReadOnly Text As Func(Of Object, Object) = ReadSlots.Text

    ''' <summary>
    ''' CStr leaves a Nothing result as Nothing rather than turning it into an empty string.
    ''' </summary>
    Friend Shared Function Invoke(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As String
        Return CStr(slot(target))
    End Function
End Class

''' <summary>A tab control's SelectedIndex; a form's Left and Top.</summary>
Friend NotInheritable Class IndexAndPositionReader
    Friend Shared ReadOnly SelectedIndex As Func(Of Object, Object) = ReadSlots.SelectedIndex
    ''' <summary>
    ''' Left and Top are screen coordinates for a top-level form and coordinates within the parent
    ''' for a child control, returned boxed.
    ''' </summary>
    Friend Shared ReadOnly Left As Func(Of Object, Object) = Function(target) target.Left
    Friend Shared ReadOnly Top As Func(Of Object, Object) = Function(target) target.Top

    Friend Shared Function Invoke(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Object
        Return slot(target)
    End Function
End Class

''' <summary>The object itself, as the ribbon group it is.</summary>
Friend NotInheritable Class SameObjectReader
    Friend Shared ReadOnly Same As Func(Of Object, Object) = ReadSlots.Same

    ''' <summary>
    ''' With the Same slot, Invoke returns the target itself, e.g. Invoke(group, Same) is group.
    ''' </summary>
    Friend Shared Function Invoke(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Object
        Return slot(target)
    End Function
End Class

''' <summary>A clicked control's Text.</summary>
Friend NotInheritable Class ClickedTextReader
    ''' <summary>
    ''' This is the same delegate as ReadSlots.Text; unlike ControlTextReader, this Invoke leaves
    ''' the result as Object.
    ''' </summary>
    Friend Shared ReadOnly Text As Func(Of Object, Object) = ReadSlots.Text

    Friend Shared Function Invoke(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Object
        Return slot(target)
    End Function
End Class

''' <summary>A control's Tag.</summary>
Friend NotInheritable Class ObjectAccessor
    ''' <summary>
    ''' Tag holds whatever a caller stored there, and is Nothing if it was never set.
    ''' </summary>
    Friend Shared ReadOnly Tag As Func(Of Object, Object) = ReadSlots.Tag

    Friend Shared Function Invoke(ByVal target As Object, ByVal slot As Func(Of Object, Object)) As Object
        Return slot(target)
    End Function
End Class

''' <summary>Conversions: CStr, Trim, Val, Fix, CBool.</summary>
Friend NotInheritable Class StringConversion
    ''' <summary>
    ''' CStr of a number uses the current culture, so 1.5 may become "1,5" under a culture with a
    ''' comma decimal separator.
    ''' </summary>
    Friend Shared ReadOnly ToText As Func(Of Object, Object) = Function(value) CStr(value)

    Friend Shared Function Invoke(ByVal value As Object, ByVal slot As Func(Of Object, Object)) As Object
        Return slot(value)
    End Function
End Class

Friend NotInheritable Class TypedStringConversion
    Friend Shared ReadOnly ToText As Func(Of Object, Object) = StringConversion.ToText
    ''' <summary>
    ''' ValueSlot is the same delegate as ToText, so both give the CStr of the value.
    ''' </summary>
    Friend Shared ReadOnly ValueSlot As Func(Of Object, Object) = StringConversion.ToText

    Friend Shared Function Invoke(ByVal value As Object, ByVal slot As Func(Of Object, Object)) As String
        Return CStr(slot(value))
    End Function
End Class

Friend NotInheritable Class StringTrimmer
    ''' <summary>
    ''' Trim removes spaces at both ends only, e.g. "  a b " becomes "a b".
    ''' </summary>
    Friend Shared ReadOnly Trimmed As Func(Of Object, Object) = Function(value) Trim(CStr(value))

    Friend Shared Function Invoke(ByVal value As Object, ByVal slot As Func(Of Object, Object)) As String
        Return CStr(slot(value))
    End Function
End Class

Friend NotInheritable Class NumberConverter
    ''' <summary>
    ''' Val reads the leading number and stops at the first character it cannot use, so "12.5kg"
    ''' gives 12.5 and "abc" gives 0; it always takes a period as the decimal separator.
    ''' </summary>
    Friend Shared ReadOnly ToNumber As Func(Of Object, Object) = Function(value) Val(value)
    ''' <summary>
    ''' Handler must stay below ToNumber: shared fields are set in declaration order, so placed
    ''' above it would copy Nothing.
    ''' </summary>
    Friend Shared ReadOnly Handler As Func(Of Object, Object) = ToNumber

    Friend Shared Function Invoke(ByVal value As Object, ByVal slot As Func(Of Object, Object)) As Double
        Return CDbl(slot(value))
    End Function
End Class

Friend NotInheritable Class FixConversion
    ''' <summary>
    ''' Fix drops the fraction toward zero, so 2.7 gives 2 and -2.7 gives -2, where Int would give
    ''' -3.
    ''' </summary>
    Friend Shared ReadOnly Truncate As Func(Of Object, Object) = Function(value) Fix(value)

    Friend Shared Function Invoke(ByVal value As Object, ByVal slot As Func(Of Object, Object)) As Object
        Return slot(value)
    End Function
End Class

Friend NotInheritable Class BooleanConversion
    ''' <summary>
    ''' CBool treats 0 as False and any other number as True; a string must be numeric or read True
    ''' or False, or it throws InvalidCastException.
    ''' </summary>
    Friend Shared ReadOnly ToBoolean As Func(Of Object, Object) = Function(value) CBool(value)

    Friend Shared Function Invoke(ByVal value As Object, ByVal slot As Func(Of Object, Object)) As Boolean
        Return CBool(slot(value))
    End Function
End Class

''' <summary>Decimal.Compare; Decimal.Add and Decimal.Subtract (DecimalArithmetic).</summary>
Friend NotInheritable Class DecimalComparer
    ''' <summary>
    ''' Compare returns a negative number when first is smaller, zero when the two are equal and a
    ''' positive number when first is larger; e.g. Compare(1.5D, 2D) is negative.
    ''' </summary>
    Friend Shared ReadOnly Compare As Func(Of Decimal, Decimal, Integer) = AddressOf Decimal.Compare

    Friend Shared Function Invoke(ByVal first As Decimal, ByVal second As Decimal, ByVal slot As Func(Of Decimal, Decimal, Integer)) As Integer
        Return slot(first, second)
    End Function
End Class

Friend NotInheritable Class DecimalArithmetic
    ''' <summary>
    ''' Subtract gives first minus second, e.g. 5 and 2 give 3; both throw OverflowException when
    ''' the result falls outside Decimal's range.
    ''' </summary>
    Friend Shared ReadOnly Add As Func(Of Decimal, Decimal, Decimal) = AddressOf Decimal.Add
    Friend Shared ReadOnly Subtract As Func(Of Decimal, Decimal, Decimal) = AddressOf Decimal.Subtract

    Friend Shared Function Invoke(ByVal first As Decimal, ByVal second As Decimal, ByVal slot As Func(Of Decimal, Decimal, Decimal)) As Decimal
        Return slot(first, second)
    End Function
End Class

''' <summary>Writes a property of an object: Text, Tag, Value, SelectedIndex, BackColor, Owner.</summary>
Friend NotInheritable Class ControlTextSetter
    ''' <summary>
    ''' The setters are late-bound like the flag writers: the Object value is converted to the
    ''' property's type at run time, so a number written to Text becomes its string form.
    ''' </summary>
    Friend Shared ReadOnly Text As Action(Of Object, Object) = Sub(target, value) target.Text = value

    Friend Shared Sub Invoke(ByVal target As Object, ByVal value As Object, ByVal slot As Action(Of Object, Object))
        slot(target, value)
    End Sub
End Class

Friend NotInheritable Class CursorWriter
    ''' <summary>
    ''' This pairs with CursorObjectSlots, whose Object-typed cursors fit the value parameter.
    ''' </summary>
    Friend Shared ReadOnly Cursor As Action(Of Object, Object) = Sub(target, value) target.Cursor = value

    Friend Shared Sub Invoke(ByVal target As Object, ByVal value As Object, ByVal slot As Action(Of Object, Object))
        slot(target, value)
    End Sub
End Class

Friend NotInheritable Class TagWriter
    Friend Shared ReadOnly Tag As Action(Of Object, Object) = Sub(target, value) target.Tag = value

    Friend Shared Sub Invoke(ByVal target As Object, ByVal value As Object, ByVal slot As Action(Of Object, Object))
        slot(target, value)
    End Sub
End Class

Friend NotInheritable Class ValueWriter
    ''' <summary>
    ''' On a NumericUpDown, a Value outside Minimum to Maximum throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend Shared ReadOnly Value As Action(Of Object, Object) = Sub(target, value) target.Value = value

    Friend Shared Sub Invoke(ByVal target As Object, ByVal value As Object, ByVal slot As Action(Of Object, Object))
        slot(target, value)
    End Sub
End Class

Friend NotInheritable Class SelectedIndexWriter
    ''' <summary>
    ''' On a list or combo box, -1 clears the selection, and an index past the last item throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend Shared ReadOnly SelectedIndex As Action(Of Object, Object) = Sub(target, value) target.SelectedIndex = value

    Friend Shared Sub Invoke(ByVal target As Object, ByVal value As Object, ByVal slot As Action(Of Object, Object))
        slot(target, value)
    End Sub
End Class

Friend NotInheritable Class ButtonStyleWriter
    ''' <summary>
    ''' The value must convert to a Color, or the late-bound set fails.
    ''' </summary>
    Friend Shared ReadOnly BackColor As Action(Of Object, Object) = Sub(target, value) target.BackColor = value

    Friend Shared Sub Invoke(ByVal target As Object, ByVal value As Object, ByVal slot As Action(Of Object, Object))
        slot(target, value)
    End Sub
End Class

''' <summary>Sets a form's Owner to the window it is shown over (a Form; anything else leaves none).</summary>
Friend NotInheritable Class WindowOwnerHelper
    ''' <summary>
    ''' CType throws InvalidCastException when target is not a Form, while TryCast turns a non-Form
    ''' owner into Nothing, which removes any current owner; an owned form stays above its owner and
    ''' is minimised and closed with it.
    ''' </summary>
    Friend Shared ReadOnly Owner As Action(Of Object, Object) = Sub(target, owner) CType(target, Form).Owner = TryCast(owner, Form)
    ''' <summary>
    ''' SetOwner must stay below Owner, because shared fields are set in declaration order.
    ''' </summary>
    Friend Shared ReadOnly SetOwner As Action(Of Object, Object) = Owner

    Friend Shared Sub Invoke(ByVal target As Object, ByVal owner As Object, ByVal slot As Action(Of Object, Object))
        slot(target, owner)
    End Sub

    ''' <summary>
    ''' RunSlot is the same call as Invoke.
    ''' </summary>
    Friend Shared Sub RunSlot(ByVal target As Object, ByVal owner As Object, ByVal slot As Action(Of Object, Object))
        slot(target, owner)
    End Sub
End Class

Friend NotInheritable Class OwnerWriter
    ''' <summary>
    ''' This is WindowOwnerHelper.Owner, so it behaves the same way for non-Form targets and owners.
    ''' </summary>
    Friend Shared ReadOnly Owner As Action(Of Object, Object) = WindowOwnerHelper.Owner

    Friend Shared Sub Invoke(ByVal target As Object, ByVal owner As Object, ByVal slot As Action(Of Object, Object))
        slot(target, owner)
    End Sub
End Class

''' <summary>Runs a form's method: Show, Close, Hide, Activate (also as SkipCommand).</summary>
Friend NotInheritable Class ControlBinder
    ''' <summary>
    ''' These are late-bound method calls; Close on a form raises FormClosing first, which is where
    ''' ImageDownloadForm sets its closing flag.
    ''' </summary>
    Friend Shared ReadOnly Close As Action(Of Object) = Sub(target) target.Close()
    Friend Shared ReadOnly Show As Action(Of Object) = Sub(target) target.Show()
    ''' <summary>
    ''' Hide only makes the form invisible, so it keeps its state and can be shown again, unlike a
    ''' form that has been closed.
    ''' </summary>
    Friend Shared ReadOnly Hide As Action(Of Object) = Sub(target) target.Hide()
    Friend Shared ReadOnly Activate As Action(Of Object) = Sub(target) target.Activate()
    ''' <summary>
    ''' SkipCommand is the Activate delegate, so running it brings the form to the front; it must
    ''' stay below Activate, because shared fields are set in order.
    ''' </summary>
    Friend Shared ReadOnly SkipCommand As Action(Of Object) = Activate

    Friend Shared Sub Invoke(ByVal target As Object, ByVal slot As Action(Of Object))
        slot(target)
    End Sub

    ''' <summary>
    ''' RunSlot is the same call as Invoke.
    ''' </summary>
    Friend Shared Sub RunSlot(ByVal target As Object, ByVal slot As Action(Of Object))
        slot(target)
    End Sub
End Class

Friend NotInheritable Class FormMethodRunner
    ''' <summary>
    ''' These copy the ControlBinder delegates, so Close and Show act exactly as they do there.
    ''' </summary>
    Friend Shared ReadOnly Close As Action(Of Object) = ControlBinder.Close
    Friend Shared ReadOnly Show As Action(Of Object) = ControlBinder.Show

    Friend Shared Sub Invoke(ByVal target As Object, ByVal slot As Action(Of Object))
        slot(target)
    End Sub
End Class

''' <summary>NewLateBinding.LateGet with its own arguments.</summary>
Friend NotInheritable Class LateGetRunner
    ''' <summary>
    ''' The delegate's parameters follow NewLateBinding.LateGet in order: instance, a Type for
    ''' shared members, member name, arguments, argument names, type arguments and copy-back flags.
    ''' </summary>
    Friend Delegate Function LateGetter(ByVal target As Object, ByVal type As Type, ByVal name As String, ByVal args As Object(), ByVal names As String(), ByVal typeArgs As Type(), ByVal copyBack As Boolean()) As Object
    Friend Shared ReadOnly LateGet As LateGetter = AddressOf Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet

    ''' <summary>
    ''' Invoke returns whatever the member returns, boxed as Object; a member that cannot be found
    ''' throws MissingMemberException.
    ''' </summary>
    Friend Shared Function Invoke(ByVal target As Object, ByVal type As Type, ByVal name As String, ByVal args As Object(), ByVal names As String(), ByVal typeArgs As Type(), ByVal copyBack As Boolean(), ByVal slot As LateGetter) As Object
        Return slot(target, type, name, args, names, typeArgs, copyBack)
    End Function
End Class

''' <summary>MsgBox(prompt, style, title).</summary>
Friend NotInheritable Class MsgBoxRunner
    ''' <summary>
    ''' The three parameters match MsgBox's prompt, buttons and title, so its optional arguments are
    ''' always supplied.
    ''' </summary>
    Friend Shared ReadOnly MsgBox As Func(Of Object, MsgBoxStyle, Object, MsgBoxResult) = AddressOf Interaction.MsgBox

    ''' <summary>
    ''' The call blocks until the box is closed and returns the button pressed, e.g.
    ''' MsgBoxResult.Yes for a YesNo style.
    ''' </summary>
    Friend Shared Function Invoke(ByVal prompt As Object, ByVal style As MsgBoxStyle, ByVal title As Object, ByVal slot As Func(Of Object, MsgBoxStyle, Object, MsgBoxResult)) As MsgBoxResult
        Return slot(prompt, style, title)
    End Function
End Class
