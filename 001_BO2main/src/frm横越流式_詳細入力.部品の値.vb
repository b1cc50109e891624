' Supplies the detail-input form with a nested class of Shared one-line helpers. Most helpers
' perform a single Windows Forms, VB runtime or .NET library operation: reading or setting a
' control property, parsing, rounding or formatting numbers and dates, comparing and joining text,
' driving file dialogs and message boxes, deleting files and serializing to XML. Controls arrive
' typed as Object and are cast with CType inside the helper, so passing the wrong kind of control
' fails with InvalidCastException when the call runs, which Option Strict Off permits. The class
' has no fields, so the helpers share no state. The only ordering they impose comes from the
' libraries: a lock taken through EnterMonitor has to be released through ExitMonitor5 on the same
' object, and each SetProjectError call is matched by a ClearProjectError call once the error is
' handled.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frm横越流式_詳細入力
	Inherits System.Windows.Forms.Form
	
	Partial Friend Class τ
		
        ''' <summary>
        ''' Returns the named color White. Comparing it with = against a Color built from the same
        ''' ARGB values through Color.FromArgb gives False, because Color equality also checks
        ''' whether the color is a named one.
        ''' </summary>
        Friend Shared Function GetWhiteColor3() As System.Drawing.Color
            Return Color.White
        End Function

        ''' <summary>
        ''' Returns Color.Black. GetBlackColor23, 32, 42, 52, 62, 72 and 82 return the same value,
        ''' so changing this helper changes only the callers that use this exact name.
        ''' </summary>
        Friend Shared Function GetBlackColor10() As System.Drawing.Color
            Return Color.Black
        End Function

        ''' <summary>
        ''' Parses with VB's Val, which reads leading numeric characters and stops at the first one
        ''' it cannot use. Val("12.5 m") gives 12.5, while Val("abc") and Val("") give 0, so bad
        ''' input quietly becomes zero instead of throwing.
        ''' </summary>
        Friend Shared Function ParseNumber1(ByVal i As String) As Double
            ' Val always treats the period as the decimal separator, whatever the current culture,
            ' so "1,5" stops at the comma and yields 1, not 1.5.
            Return Val(i)
        End Function

        ''' <summary>
        ''' Same parsing as ParseNumber1. Val also skips embedded blanks, so "1 000" parses as 1000
        ''' rather than stopping at the space.
        ''' </summary>
        Friend Shared Function ParseNumber2(ByVal i As String) As Double
            Return Val(i)
        End Function

        ''' <summary>
        ''' Rounds to a whole number with Math.Round's default midpoint-to-even rule: 2.5 gives 2,
        ''' 3.5 gives 4 and -2.5 gives -2. Only values exactly halfway are affected, so 2.51 still
        ''' gives 3.
        ''' </summary>
        Friend Shared Function RoundNumber1(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        ''' <summary>
        ''' Casts to the base Control type, so any control can be resized. A non-control argument
        ''' throws InvalidCastException before the Width assignment runs.
        ''' </summary>
        Friend Shared Sub SetControlWidth3(ByVal i As Object, ByVal j As Int32)
            CType(i, Control).Width = j
        End Sub

        ''' <summary>
        ''' Sets RadioButton.Checked. With AutoCheck on, checking one button clears the other radio
        ''' buttons in the same container, and CheckedChanged fires only when the value actually
        ''' changes.
        ''' </summary>
        Friend Shared Sub SetRadioChecked110(ByVal i As Object, ByVal j As Boolean)
            CType(i, RadioButton).Checked = j
        End Sub

        ''' <summary>
        ''' Same body as SetRadioChecked110. Setting False on the only checked button of a group
        ''' leaves the group with none checked, because no sibling is turned on in its place.
        ''' </summary>
        Friend Shared Sub SetRadioChecked22(ByVal i As Object, ByVal j As Boolean)
            CType(i, RadioButton).Checked = j
        End Sub

        Friend Shared Sub SetRadioChecked32(ByVal i As Object, ByVal j As Boolean)
            CType(i, RadioButton).Checked = j
        End Sub

        Friend Shared Sub SetRadioChecked42(ByVal i As Object, ByVal j As Boolean)
            CType(i, RadioButton).Checked = j
        End Sub

        ''' <summary>
        ''' SetRadioChecked22, 32, 42 and 52 all repeat the body of SetRadioChecked110, so they
        ''' behave identically toward sibling buttons.
        ''' </summary>
        Friend Shared Sub SetRadioChecked52(ByVal i As Object, ByVal j As Boolean)
            CType(i, RadioButton).Checked = j
        End Sub

        ''' <summary>
        ''' Setting CheckBox.Checked also moves CheckState to Checked or Unchecked, so a three-state
        ''' box that was Indeterminate loses that state here.
        ''' </summary>
        Friend Shared Sub SetCheckBoxChecked12(ByVal i As Object, ByVal j As Boolean)
            CType(i, CheckBox).Checked = j
        End Sub

        Friend Shared Sub SetCheckBoxChecked24(ByVal i As Object, ByVal j As Boolean)
            CType(i, CheckBox).Checked = j
        End Sub

        ''' <summary>
        ''' Assigning TextBox.Text raises TextChanged when the text differs, so any handler on that
        ''' event runs inside this call. Nothing is stored as an empty string.
        ''' </summary>
        Friend Shared Sub SetTextBoxText16(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        ''' <summary>
        ''' CStr on an Integer gives plain digits with no grouping separators: 1234 becomes "1234"
        ''' and -5 becomes "-5".
        ''' </summary>
        Friend Shared Function IntToText1(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        Friend Shared Sub SetTextBoxText23(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        ''' <summary>
        ''' Date.Parse reads the text using the current culture, so the order of day and month in an
        ''' all-numeric date depends on the machine's settings. Text that is not a date throws
        ''' FormatException, and Nothing throws ArgumentNullException.
        ''' </summary>
        Friend Shared Function ParseDate1(ByVal i As String) As Date
            Return Date.Parse(i)
        End Function

        ''' <summary>
        ''' Setting DateTimePicker.Value to a date outside the picker's MinDate to MaxDate range
        ''' throws ArgumentOutOfRangeException. A change raises ValueChanged.
        ''' </summary>
        Friend Shared Sub SetDatePickerValue(ByVal i As Object, ByVal j As Date)
            CType(i, DateTimePicker).Value = j
        End Sub

        ''' <summary>
        ''' Records the exception in the VB Err object through ProjectData.SetProjectError, so
        ''' Err.Number and Err.Description describe it. An argument that is not an Exception throws
        ''' InvalidCastException.
        ''' </summary>
        Friend Shared Sub SetProjectError1(ByVal i As Object)
            Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(CType(i, Exception))
        End Sub

        ''' <summary>
        ''' Resets the Err object after SetProjectError1. Without this call, code that later reads
        ''' Err still sees the previous error.
        ''' </summary>
        Friend Shared Sub ClearProjectError1()
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError()
        End Sub

        ''' <summary>
        ''' Second parse, set and error group, with the same behaviour as ParseDate1 through
        ''' ClearProjectError1.
        ''' </summary>
        Friend Shared Function ParseDate2(ByVal i As String) As Date
            Return Date.Parse(i)
        End Function

        Friend Shared Sub SetDatePickerValue2(ByVal i As Object, ByVal j As Date)
            CType(i, DateTimePicker).Value = j
        End Sub

        Friend Shared Sub SetProjectError2(ByVal i As Object)
            Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(CType(i, Exception))
        End Sub

        Friend Shared Sub ClearProjectError2()
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError()
        End Sub

        ''' <summary>
        ''' Same as IntToText1. IntToText2 through IntToText11 all share this one-line body.
        ''' </summary>
        Friend Shared Function IntToText2(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        ''' <summary>
        ''' Same assignment as SetTextBoxText16, including the TextChanged side effect.
        ''' </summary>
        Friend Shared Sub SetTextBoxText33(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetTextBoxText42(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetTextBoxText52(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        ''' <summary>
        ''' CStr on an Object gives an empty string for Nothing and "True" or "False" for a Boolean.
        ''' A value with no string conversion, such as DBNull, throws InvalidCastException.
        ''' </summary>
        Friend Shared Function ObjectToText1(ByVal i As Object) As String
            Return CStr(i)
        End Function

        Friend Shared Sub SetTextBoxText62(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        ''' <summary>
        ''' Int returns the largest whole number not greater than the argument, so it floors rather
        ''' than truncating toward zero. 2.7 gives 2, but -2.3 gives -3.
        ''' </summary>
        Friend Shared Function TruncateNumber1(ByVal i As Double) As Double
            Return Int(i)
        End Function

        ''' <summary>
        ''' Compared with the Int helpers, 2.7 rounds to 3 here but becomes 2 there. For 2.5 both
        ''' give 2, because the midpoint goes to the even neighbour.
        ''' </summary>
        Friend Shared Function RoundNumber2(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function IntToText3(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        Friend Shared Function IntToText4(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        ''' <summary>
        ''' Setting Control.Enabled to False on a container also disables its children. A disabled
        ''' control receives no mouse or keyboard input.
        ''' </summary>
        Friend Shared Sub SetControlEnabled110(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Enabled = j
        End Sub

        Friend Shared Function IntToText5(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        ''' <summary>
        ''' CStr on a Double uses the current culture's decimal separator. Under a culture with a
        ''' decimal comma, 1.5 becomes "1,5", and parsing that text back with a ParseNumber helper
        ''' yields 1.
        ''' </summary>
        Friend Shared Function DoubleToText1(ByVal i As Double) As String
            Return CStr(i)
        End Function

        Friend Shared Function IntToText6(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        Friend Shared Function IntToText7(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        ''' <summary>
        ''' Same as SetControlEnabled110. Re-enabling a container restores children whose own
        ''' Enabled flag is still True.
        ''' </summary>
        Friend Shared Sub SetControlEnabled214(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Enabled = j
        End Sub

        ''' <summary>
        ''' Reads RadioButton.Checked. IsRadioChecked22 through IsRadioChecked222 repeat this body
        ''' unchanged.
        ''' </summary>
        Friend Shared Function IsRadioChecked110(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked22(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked32(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked42(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked52(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked62(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked72(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked82(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked92(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked102(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked112(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked122(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked132(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked142(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        ''' <summary>
        ''' Setting ComboBox.SelectedIndex to -1 clears the selection. An index below -1, or at or
        ''' beyond Items.Count, throws ArgumentOutOfRangeException, and a change raises
        ''' SelectedIndexChanged.
        ''' </summary>
        Friend Shared Sub SetComboSelectedIndex(ByVal i As Object, ByVal j As Int32)
            CType(i, ComboBox).SelectedIndex = j
        End Sub

        Friend Shared Function IsRadioChecked152(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked162(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked172(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked182(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        ''' <summary>
        ''' Calls Monitor.Enter with the lockTaken flag. j must be False on entry, or
        ''' ArgumentException is thrown, and it becomes True once the lock is held. This lets a
        ''' Finally block call ExitMonitor5 only when the lock was actually acquired.
        ''' </summary>
        Friend Shared Sub EnterMonitor(ByVal i As Object, ByRef j As Boolean)
            System.Threading.Monitor.Enter(i, j)
        End Sub

        ''' <summary>
        ''' Reads State from a StaticLocalInitFlag, the VB runtime type that tracks one-time
        ''' initialization of a Static local. A state of 0 means not yet initialized. Reading it
        ''' while holding the EnterMonitor lock keeps two threads from both running the initializer.
        ''' </summary>
        Friend Shared Function GetInitFlagState12(ByVal i As Object) As Int16
            Return CType(i, Microsoft.VisualBasic.CompilerServices.StaticLocalInitFlag).State
        End Function

        ''' <summary>
        ''' Duplicate reader of the same flag state. It has to be read under the same lock as
        ''' GetInitFlagState12 to be meaningful.
        ''' </summary>
        Friend Shared Function GetInitFlagState22(ByVal i As Object) As Int16
            Return CType(i, Microsoft.VisualBasic.CompilerServices.StaticLocalInitFlag).State
        End Function

        ''' <summary>
        ''' Releases the monitor taken by EnterMonitor. Calling it from a thread that does not hold
        ''' the lock throws SynchronizationLockException, so it belongs only where the lockTaken
        ''' flag came back True.
        ''' </summary>
        Friend Shared Sub ExitMonitor5(ByVal i As Object)
            System.Threading.Monitor.Exit(i)
        End Sub

        ''' <summary>
        ''' Returns -1 when nothing is selected, so a caller that uses the result as an index into
        ''' Items must handle that case first.
        ''' </summary>
        Friend Shared Function GetComboSelectedIndex1(ByVal i As Object) As Int32
            Return CType(i, ComboBox).SelectedIndex
        End Function

        ''' <summary>
        ''' Control.Visible reports False when any parent is hidden, even if the control's own flag
        ''' is True. It therefore reflects what is on screen rather than the stored setting.
        ''' </summary>
        Friend Shared Function IsControlVisible(ByVal i As Object) As Boolean
            Return CType(i, Control).Visible
        End Function

        ''' <summary>
        ''' Same as GetComboSelectedIndex1, with the same -1 result when the box has no selection.
        ''' </summary>
        Friend Shared Function GetComboSelectedIndex2(ByVal i As Object) As Int32
            Return CType(i, ComboBox).SelectedIndex
        End Function

        ''' <summary>
        ''' Same flooring as TruncateNumber1: -0.1 gives -1, not 0.
        ''' </summary>
        Friend Shared Function TruncateNumber2(ByVal i As Double) As Double
            Return Int(i)
        End Function

        Friend Shared Function TruncateNumber3(ByVal i As Double) As Double
            Return Int(i)
        End Function

        Friend Shared Function GetBlackColor23() As System.Drawing.Color
            Return Color.Black
        End Function

        Friend Shared Function RoundNumber3(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function RoundNumber4(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        ''' <summary>
        ''' Returns Color.Red. GetRedColor26 and GetRedColor33 return the same value.
        ''' </summary>
        Friend Shared Function GetRedColor17() As System.Drawing.Color
            Return Color.Red
        End Function

        Friend Shared Function GetBlackColor32() As System.Drawing.Color
            Return Color.Black
        End Function

        Friend Shared Function RoundNumber5(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function TruncateNumber4(ByVal i As Double) As Double
            Return Int(i)
        End Function

        Friend Shared Function RoundNumber6(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        ''' <summary>
        ''' VB's Format applies j as a .NET or named format under the current culture.
        ''' Format(3.14159, "0.00") gives "3.14" and Format(0.5, "Percent") gives "50.00%".
        ''' </summary>
        Friend Shared Function FormatValue1(ByVal i As Object, ByVal j As String) As String
            Return Format(i, j)
        End Function

        Friend Shared Function TruncateNumber5(ByVal i As Double) As Double
            Return Int(i)
        End Function

        Friend Shared Function GetBlackColor42() As System.Drawing.Color
            Return Color.Black
        End Function

        Friend Shared Function RoundNumber7(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function RoundNumber8(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function TruncateNumber6(ByVal i As Double) As Double
            Return Int(i)
        End Function

        ''' <summary>
        ''' Same as FormatValue1. FormatValue3 and FormatValue4 share this body too.
        ''' </summary>
        Friend Shared Function FormatValue2(ByVal i As Object, ByVal j As String) As String
            Return Format(i, j)
        End Function

        ''' <summary>
        ''' Returns Color.Blue. GetBlueColor29 returns the same color.
        ''' </summary>
        Friend Shared Function GetBlueColor111() As System.Drawing.Color
            Return Color.Blue
        End Function

        Friend Shared Function GetBlackColor52() As System.Drawing.Color
            Return Color.Black
        End Function

        Friend Shared Function RoundNumber9(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function TruncateNumber7(ByVal i As Double) As Double
            Return Int(i)
        End Function

        ''' <summary>
        ''' Returns the shared Brushes.Black instance typed as Object. It belongs to the framework's
        ''' brush cache, so the caller must not dispose it, and must cast it to Brush before drawing
        ''' with it.
        ''' </summary>
        Friend Shared Function GetBlackBrush() As Object
            Return Brushes.Black
        End Function

        ''' <summary>
        ''' Red counterpart of GetBlackBrush, with the same rule that the cached brush is not
        ''' disposed by the caller.
        ''' </summary>
        Friend Shared Function GetRedBrush() As Object
            Return Brushes.Red
        End Function

        Friend Shared Function GetBlackColor62() As System.Drawing.Color
            Return Color.Black
        End Function

        Friend Shared Function RoundNumber10(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function RoundNumber11(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function TruncateNumber8(ByVal i As Double) As Double
            Return Int(i)
        End Function

        Friend Shared Function FormatValue3(ByVal i As Object, ByVal j As String) As String
            Return Format(i, j)
        End Function

        ''' <summary>
        ''' With String operands, + is plain concatenation and a Nothing operand acts as an empty
        ''' string, so JoinText1("a", Nothing, "c") gives "ac". JoinText2 through JoinText6 are
        ''' identical.
        ''' </summary>
        Friend Shared Function JoinText1(ByVal i As String, ByVal j As String, ByVal m As String) As String
            Return i + j + m
        End Function

        Friend Shared Function GetBlueColor29() As System.Drawing.Color
            Return Color.Blue
        End Function

        Friend Shared Function GetBlackColor72() As System.Drawing.Color
            Return Color.Black
        End Function

        Friend Shared Function GetRedColor26() As System.Drawing.Color
            Return Color.Red
        End Function

        Friend Shared Function FormatValue4(ByVal i As Object, ByVal j As String) As String
            Return Format(i, j)
        End Function

        Friend Shared Function GetRedColor33() As System.Drawing.Color
            Return Color.Red
        End Function

        Friend Shared Function GetBlackColor82() As System.Drawing.Color
            Return Color.Black
        End Function

        ''' <summary>
        ''' ListBox.SelectedItem is Nothing when no item is selected. In a multi-select list it is
        ''' only the first selected item.
        ''' </summary>
        Friend Shared Function GetSelectedListItem1(ByVal i As Object) As Object
            Return CType(i, ListBox).SelectedItem
        End Function

        ''' <summary>
        ''' Applied to a SelectedItem result, an empty selection yields "" rather than an error,
        ''' because CStr(Nothing) is an empty string.
        ''' </summary>
        Friend Shared Function ObjectToText2(ByVal i As Object) As String
            Return CStr(i)
        End Function

        ''' <summary>
        ''' Uses the VB runtime string comparison. A third argument of True selects case-insensitive
        ''' text comparison and False selects binary comparison. The result is -1, 0 or 1, and
        ''' Nothing equals an empty string, so CompareText1(Nothing, "", False) returns 0.
        ''' </summary>
        Friend Shared Function CompareText1(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function JoinText2(ByVal i As String, ByVal j As String, ByVal m As String) As String
            Return i + j + m
        End Function

        ''' <summary>
        ''' Path.GetExtension keeps the dot and takes only the last extension: "data.backup.xml"
        ''' gives ".xml", and a name without a dot gives an empty string. Any comparison against the
        ''' result must therefore include the dot.
        ''' </summary>
        Friend Shared Function GetFileExtension1(ByVal i As String) As String
            Return System.IO.Path.GetExtension(i)
        End Function

        ''' <summary>
        ''' Third and fourth parse, set and error groups, behaving exactly like ParseDate1 through
        ''' ClearProjectError1.
        ''' </summary>
        Friend Shared Function ParseDate3(ByVal i As String) As Date
            Return Date.Parse(i)
        End Function

        Friend Shared Sub SetDatePickerValue3(ByVal i As Object, ByVal j As Date)
            CType(i, DateTimePicker).Value = j
        End Sub

        Friend Shared Sub SetProjectError3(ByVal i As Object)
            Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(CType(i, Exception))
        End Sub

        Friend Shared Sub ClearProjectError3()
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError()
        End Sub

        Friend Shared Function ParseDate4(ByVal i As String) As Date
            Return Date.Parse(i)
        End Function

        Friend Shared Sub SetDatePickerValue4(ByVal i As Object, ByVal j As Date)
            CType(i, DateTimePicker).Value = j
        End Sub

        Friend Shared Sub SetProjectError4(ByVal i As Object)
            Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(CType(i, Exception))
        End Sub

        Friend Shared Sub ClearProjectError4()
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError()
        End Sub

        Friend Shared Function IntToText8(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        ''' <summary>
        ''' Same TextBox assignment as SetTextBoxText16. SetTextBoxText82 through SetTextBoxText24
        ''' differ only in name.
        ''' </summary>
        Friend Shared Sub SetTextBoxText72(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetTextBoxText82(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetTextBoxText92(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Function ObjectToText3(ByVal i As Object) As String
            Return CStr(i)
        End Function

        Friend Shared Sub SetTextBoxText102(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        ''' <summary>
        ''' Same flooring Int as the other TruncateNumber helpers. A value that is already whole,
        ''' such as 4.0, is returned unchanged.
        ''' </summary>
        Friend Shared Function TruncateNumber9(ByVal i As Double) As Double
            Return Int(i)
        End Function

        Friend Shared Function RoundNumber12(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function IntToText9(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        ''' <summary>
        ''' Same culture-dependent CStr as DoubleToText1, so its text is not always readable by Val.
        ''' </summary>
        Friend Shared Function DoubleToText2(ByVal i As Double) As String
            Return CStr(i)
        End Function

        Friend Shared Sub SetControlEnabled35(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Enabled = j
        End Sub

        ''' <summary>
        ''' PerformClick raises the button's Click event as if the user had clicked it, so the click
        ''' handler runs before this call returns.
        ''' </summary>
        Friend Shared Sub ClickButton1(ByVal i As Object)
            CType(i, Button).PerformClick()
        End Sub

        Friend Shared Function GetSelectedListItem2(ByVal i As Object) As Object
            Return CType(i, ListBox).SelectedItem
        End Function

        Friend Shared Function ObjectToText4(ByVal i As Object) As String
            Return CStr(i)
        End Function

        ''' <summary>
        ''' Same comparison as CompareText1. CompareText3 through CompareText14 share the body.
        ''' </summary>
        Friend Shared Function CompareText2(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function JoinText3(ByVal i As String, ByVal j As String, ByVal m As String) As String
            Return i + j + m
        End Function

        ''' <summary>
        ''' File.Exists never throws for bad input. An empty string, Nothing, an invalid path or a
        ''' path the process cannot read all return False, so False does not prove the file is
        ''' absent.
        ''' </summary>
        Friend Shared Function FileExists1(ByVal i As String) As Boolean
            Return IO.File.Exists(i)
        End Function

        Friend Shared Function JoinText4(ByVal i As String, ByVal j As String, ByVal m As String) As String
            Return i + j + m
        End Function

        ''' <summary>
        ''' Shows a modal message box with prompt i, buttons and icon from style j, and title m. It
        ''' blocks until the user answers and returns the button pressed, such as MsgBoxResult.Yes
        ''' under a YesNo style.
        ''' </summary>
        Friend Shared Function ShowMessage1(ByVal i As Object, ByVal j As MsgBoxStyle, ByVal m As Object) As MsgBoxResult
            Return MsgBox(i, j, m)
        End Function

        ''' <summary>
        ''' File.Delete removes the file permanently, bypassing the recycle bin. A missing file is
        ''' not an error, but a missing directory in the path throws DirectoryNotFoundException, and
        ''' a read-only file throws UnauthorizedAccessException.
        ''' </summary>
        Friend Shared Sub DeleteFile2(ByVal i As String)
            IO.File.Delete(i)
        End Sub

        ''' <summary>
        ''' TextBox.Text is never Nothing, so an empty box yields an empty string here.
        ''' </summary>
        Friend Shared Function GetTextBoxText13(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function GetFileExtension2(ByVal i As String) As String
            Return System.IO.Path.GetExtension(i)
        End Function

        Friend Shared Function CompareText3(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function GetTextBoxText22(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        ''' <summary>
        ''' i must be a String. Any other type throws InvalidCastException at DirectCast. Replace
        ''' swaps every ordinal, case-sensitive match of j for m, and an empty j throws
        ''' ArgumentException.
        ''' </summary>
        Friend Shared Function ReplaceText(ByVal i As Object, ByVal j As String, ByVal m As String) As String
            Return DirectCast(i, String).Replace(j, m)
        End Function

        Friend Shared Sub SetTextBoxText112(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Function CompareText4(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function CompareText5(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Sub SetTextBoxText122(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        ''' <summary>
        ''' Date.Today is the local date with the time set to midnight. Comparing it with a value
        ''' that carries a time of day therefore needs .Date on the other side.
        ''' </summary>
        Friend Shared Function GetToday() As Date
            Return Date.Today
        End Function

        ''' <summary>
        ''' Returns its argument unchanged. For a reference type this is the same instance, so
        ''' changes made through the result affect the original.
        ''' </summary>
        Friend Shared Function CopyObjectValue(ByVal i As Object) As Object
            Return i
        End Function

        Friend Shared Function JoinText5(ByVal i As String, ByVal j As String, ByVal m As String) As String
            Return i + j + m
        End Function

        ''' <summary>
        ''' FileName pre-fills the dialog's name box. Like the other dialog setters here, it takes
        ''' effect only if applied before ShowCommonDialog.
        ''' </summary>
        Friend Shared Sub SetDialogFileName(ByVal i As Object, ByVal j As String)
            CType(i, FileDialog).FileName = j
        End Sub

        Friend Shared Sub SetDialogInitialDirectory(ByVal i As Object, ByVal j As String)
            CType(i, FileDialog).InitialDirectory = j
        End Sub

        ''' <summary>
        ''' Filter takes description and pattern pairs separated by "|", as in "XML files
        ''' (*.xml)|*.xml|All files (*.*)|*.*". A string with an odd number of parts throws
        ''' ArgumentException.
        ''' </summary>
        Friend Shared Sub SetDialogFilter(ByVal i As Object, ByVal j As String)
            CType(i, FileDialog).Filter = j
        End Sub

        ''' <summary>
        ''' FilterIndex is 1-based. With the two-entry filter shown for SetDialogFilter, 1 selects
        ''' the XML entry and 2 the all-files entry.
        ''' </summary>
        Friend Shared Sub SetFilterIndex(ByVal i As Object, ByVal j As Int32)
            CType(i, FileDialog).FilterIndex = j
        End Sub

        Friend Shared Sub SetDialogTitle(ByVal i As Object, ByVal j As String)
            CType(i, FileDialog).Title = j
        End Sub

        ''' <summary>
        ''' With RestoreDirectory True, the dialog puts the process's current directory back when it
        ''' closes, so relative paths used afterwards resolve as they did before the dialog.
        ''' </summary>
        Friend Shared Sub SetDialogRestoreDirectory(ByVal i As Object, ByVal j As Boolean)
            CType(i, FileDialog).RestoreDirectory = j
        End Sub

        ''' <summary>
        ''' Casts to SaveFileDialog rather than FileDialog because OverwritePrompt exists only
        ''' there. Passing an OpenFileDialog throws InvalidCastException.
        ''' </summary>
        Friend Shared Sub SetOverwritePrompt(ByVal i As Object, ByVal j As Boolean)
            CType(i, SaveFileDialog).OverwritePrompt = j
        End Sub

        Friend Shared Sub SetCheckPathExists(ByVal i As Object, ByVal j As Boolean)
            CType(i, FileDialog).CheckPathExists = j
        End Sub

        ''' <summary>
        ''' Shows the dialog modally and returns DialogResult.OK when the user confirms or Cancel
        ''' when the user dismisses it. The chosen name from GetDialogFileName1 is meaningful only
        ''' after OK.
        ''' </summary>
        Friend Shared Function ShowCommonDialog(ByVal i As Object) As DialogResult
            Return CType(i, CommonDialog).ShowDialog()
        End Function

        Friend Shared Function GetDialogFileName1(ByVal i As Object) As String
            Return CType(i, FileDialog).FileName
        End Function

        ''' <summary>
        ''' Resolves a RuntimeTypeHandle to its Type object, returned typed as Object.
        ''' </summary>
        Friend Shared Function GetTypeFromHandle(ByVal i As RuntimeTypeHandle) As Object
            Return Type.GetTypeFromHandle(i)
        End Function

        Friend Shared Function JoinText6(ByVal i As String, ByVal j As String, ByVal m As String) As String
            Return i + j + m
        End Function

        Friend Shared Function ShowMessage2(ByVal i As Object, ByVal j As MsgBoxStyle, ByVal m As Object) As MsgBoxResult
            Return MsgBox(i, j, m)
        End Function

        Friend Shared Function FileExists2(ByVal i As String) As Boolean
            Return IO.File.Exists(i)
        End Function

        ''' <summary>
        ''' Returns the FileSystem object of a ServerComputer instance, typed as Object, in the form
        ''' DeleteFileWithOptions casts back to FileSystemProxy.
        ''' </summary>
        Friend Shared Function GetServerFileSystem(ByVal i As Object) As Object
            Return CType(i, Microsoft.VisualBasic.Devices.ServerComputer).FileSystem
        End Function

        ''' <summary>
        ''' Deletes through the VB FileSystemProxy. m chooses which progress and error dialogs
        ''' appear, and n chooses between SendToRecycleBin and DeletePermanently. Unlike
        ''' DeleteFile2, a missing file throws FileNotFoundException.
        ''' </summary>
        Friend Shared Sub DeleteFileWithOptions(ByVal i As Object, ByVal j As String, ByVal m As Microsoft.VisualBasic.FileIO.UIOption, ByVal n As Microsoft.VisualBasic.FileIO.RecycleOption)
            CType(i, Microsoft.VisualBasic.MyServices.FileSystemProxy).DeleteFile(j, m, n)
        End Sub

        Friend Shared Function GetDialogFileName2(ByVal i As Object) As String
            Return CType(i, FileDialog).FileName
        End Function

        ''' <summary>
        ''' Path.GetFileName returns the part after the last directory separator: "C:\work\a.xml"
        ''' gives "a.xml", and a path ending in a separator gives an empty string.
        ''' </summary>
        Friend Shared Function GetFileName1(ByVal i As String) As String
            Return IO.Path.GetFileName(i)
        End Function

        ''' <summary>
        ''' Writes object m as XML to TextWriter j using serializer i. The serializer must have been
        ''' built for m's type, or InvalidOperationException is thrown, and the writer must still be
        ''' open.
        ''' </summary>
        Friend Shared Sub SerializeToWriter(ByVal i As Object, ByVal j As Object, ByVal m As Object)
            CType(i, System.Xml.Serialization.XmlSerializer).Serialize(CType(j, IO.TextWriter), m)
        End Sub

        ''' <summary>
        ''' Close flushes buffered text and releases the file. Until it runs, output from
        ''' SerializeToWriter may not yet be on disk.
        ''' </summary>
        Friend Shared Sub CloseStreamWriter(ByVal i As Object)
            CType(i, IO.StreamWriter).Close()
        End Sub

        ''' <summary>
        ''' Calls Dispose on any IDisposable. After CloseStreamWriter has already closed a writer,
        ''' disposing it again has no further effect.
        ''' </summary>
        Friend Shared Sub DisposeObject(ByVal i As Object)
            CType(i, IDisposable).Dispose()
        End Sub

        Friend Shared Sub SetProjectError5(ByVal i As Object)
            Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(CType(i, Exception))
        End Sub

        ''' <summary>
        ''' Exception.Message holds the readable text. JoinTwoText can join it to a prefix before
        ''' one of the ShowMessage helpers displays it.
        ''' </summary>
        Friend Shared Function GetExceptionMessage(ByVal i As Object) As String
            Return CType(i, Exception).Message
        End Function

        Friend Shared Function JoinTwoText(ByVal i As String, ByVal j As String) As String
            Return i + j
        End Function

        Friend Shared Function ShowMessage3(ByVal i As Object, ByVal j As MsgBoxStyle, ByVal m As Object) As MsgBoxResult
            Return MsgBox(i, j, m)
        End Function

        Friend Shared Sub ClearProjectError5()
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError()
        End Sub

        Friend Shared Function ShowMessage4(ByVal i As Object, ByVal j As MsgBoxStyle, ByVal m As Object) As MsgBoxResult
            Return MsgBox(i, j, m)
        End Function

        Friend Shared Sub SetControlEnabled44(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Enabled = j
        End Sub

        ''' <summary>
        ''' Setting ListBox.SelectedIndex to -1 clears the selection. In a multi-select list,
        ''' setting it adds that item to the selection rather than replacing the selection.
        ''' </summary>
        Friend Shared Sub SetListSelectedIndex(ByVal i As Object, ByVal j As Int32)
            CType(i, ListBox).SelectedIndex = j
        End Sub

        Friend Shared Sub SetTextBoxText132(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetTextBoxText142(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetTextBoxText152(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetControlEnabled54(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Enabled = j
        End Sub

        Friend Shared Function GetTextBoxText32(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        ''' <summary>
        ''' Same Val parsing as ParseNumber1, so an empty box read through a GetTextBoxText helper
        ''' becomes 0.
        ''' </summary>
        Friend Shared Function ParseNumber3(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function RoundNumber13(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function GetTextBoxText42(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber4(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function RoundNumber14(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function ShowMessage5(ByVal i As Object, ByVal j As MsgBoxStyle, ByVal m As Object) As MsgBoxResult
            Return MsgBox(i, j, m)
        End Function

        Friend Shared Sub SetTextBoxText162(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        ''' <summary>
        ''' Select activates the control without returning a result, unlike FocusControl, which
        ''' reports whether focus was taken.
        ''' </summary>
        Friend Shared Sub SelectControl(ByVal i As Object)
            CType(i, Control).Select()
        End Sub

        Friend Shared Function ShowMessage6(ByVal i As Object, ByVal j As MsgBoxStyle, ByVal m As Object) As MsgBoxResult
            Return MsgBox(i, j, m)
        End Function

        Friend Shared Function GetTextBoxText52(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber5(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function RoundNumber15(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        ''' <summary>
        ''' Control.Name is the name assigned in the designer or in code, and is empty for a control
        ''' created without one.
        ''' </summary>
        Friend Shared Function GetControlName(ByVal i As Object) As String
            Return CType(i, Control).Name
        End Function

        Friend Shared Function CompareText6(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function CompareText7(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function CompareText8(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function CompareText9(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function CompareText10(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function CompareText11(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function CompareText12(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function CompareText13(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Function GetTextBoxText62(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber6(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function GetTextBoxText72(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber7(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function RoundNumber16(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function GetTextBoxText82(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber8(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function RoundNumber17(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function GetTextBoxText92(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber9(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function GetTextBoxText102(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber102(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function RoundNumber18(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function GetTextBoxText112(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber112(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function GetTextBoxText122(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function GetTextBoxText132(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        ''' <summary>
        ''' Stop breaks into an attached debugger like a breakpoint. Without a debugger attached, it
        ''' can bring up the just-in-time debugging prompt.
        ''' </summary>
        Friend Shared Sub BreakDebugger()
            Stop
        End Sub

        ''' <summary>
        ''' With SelectionMode set to None, later SetListSelectedIndex calls throw
        ''' ArgumentException. MultiSimple and MultiExtended allow several selected items.
        ''' </summary>
        Friend Shared Sub SetListSelectionMode(ByVal i As Object, ByVal j As SelectionMode)
            CType(i, ListBox).SelectionMode = j
        End Sub

        ''' <summary>
        ''' Returns the ListBox's live ObjectCollection typed as Object. ClearListItems and
        ''' AddListItem cast it back, and changes through it appear in the list at once.
        ''' </summary>
        Friend Shared Function GetListItems1(ByVal i As Object) As Object
            Return CType(i, ListBox).Items
        End Function

        ''' <summary>
        ''' Clearing the collection also empties the list's selection, so SelectedItem becomes
        ''' Nothing.
        ''' </summary>
        Friend Shared Sub ClearListItems(ByVal i As Object)
            CType(i, ListBox.ObjectCollection).Clear()
        End Sub

        Friend Shared Function GetFileName2(ByVal i As String) As String
            Return System.IO.Path.GetFileName(i)
        End Function

        Friend Shared Function GetListItems2(ByVal i As Object) As Object
            Return CType(i, ListBox).Items
        End Function

        ''' <summary>
        ''' Adds an item and returns its index. With Sorted on, the index is the item's sorted
        ''' position; otherwise it equals the Count before the add.
        ''' </summary>
        Friend Shared Function AddListItem(ByVal i As Object, ByVal j As Object) As Int32
            Return CType(i, ListBox.ObjectCollection).Add(j)
        End Function

        Friend Shared Sub ClickButton2(ByVal i As Object)
            CType(i, Button).PerformClick()
        End Sub

        Friend Shared Function GetComboSelectedIndex3(ByVal i As Object) As Int32
            Return CType(i, ComboBox).SelectedIndex
        End Function

        ''' <summary>
        ''' A control shown on a hidden parent stays off screen until the parent is shown, and
        ''' IsControlVisible reports False for it until then.
        ''' </summary>
        Friend Shared Sub SetControlVisible116(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Visible = j
        End Sub

        Friend Shared Sub SetControlVisible218(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Visible = j
        End Sub

        Friend Shared Sub SetControlVisible316(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Visible = j
        End Sub

        Friend Shared Sub SetControlVisible411(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Visible = j
        End Sub

        Friend Shared Sub SetControlVisible56(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Visible = j
        End Sub

        Friend Shared Sub SetControlVisible66(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Visible = j
        End Sub

        Friend Shared Sub ClickButton3(ByVal i As Object)
            CType(i, Button).PerformClick()
        End Sub

        Friend Shared Sub ClickButton4(ByVal i As Object)
            CType(i, Button).PerformClick()
        End Sub

        Friend Shared Sub ClickButton5(ByVal i As Object)
            CType(i, Button).PerformClick()
        End Sub

        Friend Shared Function IsRadioChecked192(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked202(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked21(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Function IsRadioChecked222(ByVal i As Object) As Boolean
            Return CType(i, RadioButton).Checked
        End Function

        Friend Shared Sub ClickButton6(ByVal i As Object)
            CType(i, Button).PerformClick()
        End Sub

        Friend Shared Function GetTextBoxText14(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        ''' <summary>
        ''' Val also reads &amp;H and &amp;O prefixes and exponent notation, so "&amp;H10" parses as
        ''' 16 and "1E3" as 1000.
        ''' </summary>
        Friend Shared Function ParseNumber122(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function RoundNumber19(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function ShowMessage7(ByVal i As Object, ByVal j As MsgBoxStyle, ByVal m As Object) As MsgBoxResult
            Return MsgBox(i, j, m)
        End Function

        ''' <summary>
        ''' Focus returns False when the control cannot take focus, for example when it is disabled,
        ''' hidden or not yet created.
        ''' </summary>
        Friend Shared Function FocusControl(ByVal i As Object) As Boolean
            Return CType(i, Control).Focus()
        End Function

        Friend Shared Sub ClickButton7(ByVal i As Object)
            CType(i, Button).PerformClick()
        End Sub

        Friend Shared Sub SetTextBoxText17(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetTextBoxText18(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetControlEnabled64(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Enabled = j
        End Sub

        Friend Shared Sub SetControlEnabled74(ByVal i As Object, ByVal j As Boolean)
            CType(i, Control).Enabled = j
        End Sub

        ''' <summary>
        ''' CStr on a Long gives plain digits with a leading minus for negatives. Values beyond
        ''' Integer range, such as 3000000000, convert without overflow.
        ''' </summary>
        Friend Shared Function LongToText1(ByVal i As Long) As String
            Return CStr(i)
        End Function

        Friend Shared Function DoubleToText3(ByVal i As Double) As String
            Return CStr(i)
        End Function

        Friend Shared Function DoubleToText4(ByVal i As Double) As String
            Return CStr(i)
        End Function

        Friend Shared Function LongToText2(ByVal i As Long) As String
            Return CStr(i)
        End Function

        Friend Shared Function DoubleToText5(ByVal i As Double) As String
            Return CStr(i)
        End Function

        Friend Shared Function DoubleToText6(ByVal i As Double) As String
            Return CStr(i)
        End Function

        Friend Shared Function DoubleToText7(ByVal i As Double) As String
            Return CStr(i)
        End Function

        Friend Shared Function DoubleToText8(ByVal i As Double) As String
            Return CStr(i)
        End Function

        Friend Shared Sub SetTextBoxText19(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        ''' <summary>
        ''' Int keeps the Double type, so values beyond Long range are floored without overflow.
        ''' </summary>
        Friend Shared Function TruncateNumber10(ByVal i As Double) As Double
            Return Int(i)
        End Function

        Friend Shared Sub SetTextBoxText20(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Function CompareText14(ByVal i As String, ByVal j As String, ByVal m As Boolean) As Int32
            Return Microsoft.VisualBasic.CompilerServices.Operators.CompareString(i, j, m)
        End Function

        Friend Shared Sub SetTextBoxText21(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Sub SetTextBoxText222(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Function IntToText10(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        Friend Shared Sub SetTextBoxText232(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        Friend Shared Function IntToText11(ByVal i As Int32) As String
            Return CStr(i)
        End Function

        Friend Shared Sub SetTextBoxText24(ByVal i As Object, ByVal j As String)
            CType(i, TextBox).Text = j
        End Sub

        ''' <summary>
        ''' Math.Round returns a Double. Converting its result with CInt is exact only within
        ''' Integer range, so 3e9 would throw OverflowException.
        ''' </summary>
        Friend Shared Function RoundNumber20(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function GetTextBoxText15(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function GetTextBoxText16(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function GetTextBoxText17(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function GetTextBoxText18(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber132(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function RoundNumber21(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        Friend Shared Function GetTextBoxText19(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function ParseNumber142(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function RoundNumber22(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        ''' <summary>
        ''' Val honours a leading sign, so "-3.5x" gives -3.5 and "+2" gives 2.
        ''' </summary>
        Friend Shared Function ParseNumber152(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function ParseNumber162(ByVal i As String) As Double
            Return Val(i)
        End Function

        Friend Shared Function ParseNumber172(ByVal i As String) As Double
            Return Val(i)
        End Function

        ''' <summary>
        ''' 0.5 and -0.5 both round to zero, because zero is the even neighbour of each.
        ''' </summary>
        Friend Shared Function RoundNumber23(ByVal i As Double) As Double
            Return Math.Round(i)
        End Function

        ''' <summary>
        ''' Text read here and passed to a ParseNumber helper gives 0 for an empty box, which cannot
        ''' be told apart from an entered 0.
        ''' </summary>
        Friend Shared Function GetTextBoxText20(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

        Friend Shared Function GetTextBoxText21(ByVal i As Object) As String
            Return CType(i, TextBox).Text
        End Function

    End Class

End Class
