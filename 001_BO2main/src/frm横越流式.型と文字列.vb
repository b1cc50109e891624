' Shared helpers for the frm横越流式 form. Each one wraps a single Visual Basic runtime call: numeric
' and string conversion, object equality, rounding, Mid, InStr, Str, Val, concatenation,
' sequential file input, or dispose. None of them keeps any state, so callers can use them in any
' order. Helpers with the same shape and body give the same result for the same input, whatever
' number their name ends with. Only the two dispose helpers depend on each other: the form's
' components are released first, and then the form itself.
Imports System.Math
Imports System.Drawing.Color
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class frm横越流式
    Inherits Form

    Partial Friend Class ο

        ''' <summary>
        ''' CInt on an Object rounds to the nearest even number on a tie, so 2.5 gives 2 and 3.5
        ''' gives 4. A numeric string such as "7" is parsed. Nothing gives 0. A non-numeric string
        ''' raises InvalidCastException, and a value outside the Int32 range raises
        ''' OverflowException.
        ''' </summary>
        Friend Shared Function ToInteger111(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        ''' <summary>
        ''' CDbl parses a string with the current culture's decimal separator. Nothing gives 0,
        ''' while a non-numeric or empty string raises InvalidCastException. Boolean True becomes
        ''' -1.
        ''' </summary>
        Friend Shared Function ToDouble110(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        ''' <summary>
        ''' Same body as ToInteger111. Every ToInteger helper in this class behaves the same,
        ''' including the tie rounding 2.5 to 2.
        ''' </summary>
        Friend Shared Function ToInteger29(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble210(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger32(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble310(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger47(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble410(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        ''' <summary>
        ''' Compares the two objects with late binding and returns a Boolean. When textCompare is
        ''' True, strings are compared case-insensitively under the current culture, so "abc" equals
        ''' "ABC". Otherwise the comparison is ordinal. Mixed types are converted before comparing,
        ''' and a Nothing operand is treated as the default of the other type, so Nothing equals ""
        ''' and 0.
        ''' </summary>
        Friend Shared Function ObjectsEqual1(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
            Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
        End Function

        ''' <summary>
        ''' Calls ToString directly, so a Nothing value raises NullReferenceException here, where
        ''' CStr in ToStringValue1 would not.
        ''' </summary>
        Friend Shared Function ObjectToString12(ByVal value As Object) As String
            Return value.ToString()
        End Function

        Friend Shared Function ToDouble510(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger53(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        ''' <summary>
        ''' CStr accepts Nothing without throwing, which is how it differs from the ObjectToString
        ''' helpers. Booleans become "True" or "False".
        ''' </summary>
        Friend Shared Function ToStringValue1(ByVal value As Object) As String
            Return CStr(value)
        End Function

        Friend Shared Function ToInteger65(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble62(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger76(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble72(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger810(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble82(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger96(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble92(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger1010(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble102(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger116(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble112(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger1210(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble122(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        ''' <summary>
        ''' Same late-bound comparison as ObjectsEqual1, with the same handling of textCompare and
        ''' Nothing.
        ''' </summary>
        Friend Shared Function ObjectsEqual2(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
            Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
        End Function

        ''' <summary>
        ''' Throws on Nothing, like ObjectToString12.
        ''' </summary>
        Friend Shared Function ObjectToString22(ByVal value As Object) As String
            Return value.ToString()
        End Function

        Friend Shared Function ToDouble132(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger136(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        ''' <summary>
        ''' Same CStr conversion as ToStringValue1.
        ''' </summary>
        Friend Shared Function ToStringValue2(ByVal value As Object) As String
            Return CStr(value)
        End Function

        Friend Shared Function ToInteger1410(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble142(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger156(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble152(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        ''' <summary>
        ''' Same comparison rules as ObjectsEqual1.
        ''' </summary>
        Friend Shared Function ObjectsEqual3(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
            Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
        End Function

        Friend Shared Function ObjectToString3(ByVal value As Object) As String
            Return value.ToString()
        End Function

        Friend Shared Function ToDouble162(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger164(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToStringValue3(ByVal value As Object) As String
            Return CStr(value)
        End Function

        Friend Shared Function ToInteger1710(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble172(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger189(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble182(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger192(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble192(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger206(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble202(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        ''' <summary>
        ''' Same comparison rules as ObjectsEqual1. ObjectsEqual5 further below matches it as well.
        ''' </summary>
        Friend Shared Function ObjectsEqual4(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
            Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
        End Function

        Friend Shared Function ObjectToString4(ByVal value As Object) As String
            Return value.ToString()
        End Function

        Friend Shared Function ToDouble212(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger213(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToStringValue4(ByVal value As Object) As String
            Return CStr(value)
        End Function

        Friend Shared Function ToInteger224(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble222(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger234(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble232(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger242(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble242(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger252(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble252(ByVal value As Object) As Double
            Return CDbl(value)
        End Function

        Friend Shared Function ToInteger262(ByVal value As Object) As Integer
            Return CInt(value)
        End Function

        Friend Shared Function ToDouble262(ByVal value As Object) As Double
            Return CDbl(value)
        End Function


        ''' <summary>
        ''' Drives a For loop whose control variable is typed Object. loopControl must be the state
        ''' object that the runtime's ForLoopInitObj created for this loop. Each call adds the step
        ''' to counter, writes the new value to counterResult and returns True while the loop should
        ''' continue. Passing any other loopControl breaks the loop.
        ''' </summary>
        Friend Shared Function ForLoopCheck(ByVal counter As Object, ByVal loopControl As Object, ByRef counterResult As Object) As Boolean
            Return ObjectFlowControl.ForLoopControl.ForNextCheckObj(counter, loopControl, counterResult)
        End Function

        ''' <summary>
        ''' StrComp returns -1, 0 or 1. In text mode, ("abc", "ABC") gives 0. In binary mode the
        ''' comparison is by character code, so "abc" against "ABC" gives 1, because "a" (97) sorts
        ''' after "A" (65).
        ''' </summary>
        Friend Shared Function CompareStrings(ByVal left As String, ByVal right As String, ByVal textCompare As Boolean) As Integer
            Return StrComp(left, right, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function ObjectsEqual5(ByVal left As Object, ByVal right As Object, ByVal textCompare As Boolean) As Boolean
            Return Operators.ConditionalCompareObjectEqual(left, right, textCompare)
        End Function

        ''' <summary>
        ''' Math.Round without a mode rounds a midpoint to the even neighbour: 2.5 gives 2, 3.5
        ''' gives 4 and -2.5 gives -2. Code that expects half-up rounding gets a different result on
        ''' exact halves.
        ''' </summary>
        Friend Shared Function RoundValue1(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function RoundValue2(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        ''' <summary>
        ''' Val reads the leading numeric part and skips spaces. It always treats "." as the decimal
        ''' point, whatever the culture. "12.5kg" gives 12.5, " 1 2 " gives 12, and "abc" or an
        ''' empty string gives 0. It never throws on text that isn't numeric.
        ''' </summary>
        Friend Shared Function ParseNumber112(ByVal text As String) As Double
            Return Val(text)
        End Function

        ''' <summary>
        ''' Mid counts from 1: Mid("ABCDE", 2, 3) gives "BCD". A length that runs past the end
        ''' returns the rest, so Mid("ABCDE", 4, 10) gives "DE". A start beyond the end gives "". A
        ''' start below 1 or a negative length raises ArgumentException.
        ''' </summary>
        Friend Shared Function Substring1(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function Substring2(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function RoundValue3(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Substring3(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function Substring4(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function Substring5(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        ''' <summary>
        ''' Same Val parsing as ParseNumber112, so a comma decimal such as "1,5" stops at the comma
        ''' and gives 1.
        ''' </summary>
        Friend Shared Function ParseNumber210(ByVal text As String) As Double
            Return Val(text)
        End Function

        Friend Shared Function RoundValue4(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        ''' <summary>
        ''' Same 1-based Mid extraction as Substring1.
        ''' </summary>
        Friend Shared Function Substring6(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ParseNumber33(ByVal text As String) As Double
            Return Val(text)
        End Function

        Friend Shared Function RoundValue5(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Substring7(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ParseNumber410(ByVal text As String) As Double
            Return Val(text)
        End Function

        ''' <summary>
        ''' Same round-to-even behaviour as RoundValue1.
        ''' </summary>
        Friend Shared Function RoundValue6(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Substring8(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ParseNumber510(ByVal text As String) As Double
            Return Val(text)
        End Function

        Friend Shared Function RoundValue7(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Substring9(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ParseNumber62(ByVal text As String) As Double
            Return Val(text)
        End Function

        Friend Shared Function RoundValue8(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function Substring10(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ParseNumber72(ByVal text As String) As Double
            Return Val(text)
        End Function

        Friend Shared Function RoundValue9(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        Friend Shared Function RoundValue10(ByVal value As Double) As Double
            Return Math.Round(value)
        End Function

        ''' <summary>
        ''' Str reserves a leading space for the sign of a non-negative number, so 5 gives " 5" and
        ''' -5 gives "-5". It always writes "." as the decimal separator. A value that isn't numeric
        ''' raises an exception. Callers that need the bare digits have to trim or cut that space,
        ''' for example with Mid(text, 2, n).
        ''' </summary>
        Friend Shared Function FormatString1(ByVal value As Object) As String
            Return Str(value)
        End Function

        Friend Shared Function Substring11(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function FormatString2(ByVal value As Object) As String
            Return Str(value)
        End Function

        Friend Shared Function Substring12(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function FormatString3(ByVal value As Object) As String
            Return Str(value)
        End Function

        Friend Shared Function Substring13(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        ''' <summary>
        ''' String.Concat joins the elements with no separator. Nothing elements count as empty, and
        ''' an empty array gives "".
        ''' </summary>
        Friend Shared Function JoinStrings(ByVal parts As String()) As String
            Return String.Concat(parts)
        End Function

        Friend Shared Function FormatString4(ByVal value As Object) As String
            Return Str(value)
        End Function

        Friend Shared Function Substring14(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function FormatString5(ByVal value As Object) As String
            Return Str(value)
        End Function

        Friend Shared Function Substring15(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        ''' <summary>
        ''' The &amp; operator treats a Nothing part as "", so ConcatThree1("a", Nothing, "c") gives
        ''' "ac".
        ''' </summary>
        Friend Shared Function ConcatThree1(ByVal first As String, ByVal second As String, ByVal third As String) As String
            Return first & second & third
        End Function

        ''' <summary>
        ''' InStr returns the 1-based position of the first match at or after start, or 0 when there
        ''' is none: InStr(1, "A,B,C", ",") gives 2, and searching again from 3 gives 4. A start
        ''' past the end gives 0, an empty search string gives start, and a start below 1 raises
        ''' ArgumentException.
        ''' </summary>
        Friend Shared Function IndexOfText1(ByVal start As Integer, ByVal text As String, ByVal search As String, ByVal compare As CompareMethod) As Integer
            Return InStr(start, text, search, compare)
        End Function

        Friend Shared Function IndexOfText2(ByVal start As Integer, ByVal text As String, ByVal search As String, ByVal compare As CompareMethod) As Integer
            Return InStr(start, text, search, compare)
        End Function

        ''' <summary>
        ''' Len returns 0 for Nothing, where String.Length would throw.
        ''' </summary>
        Friend Shared Function Length1(ByVal text As String) As Integer
            Return Len(text)
        End Function

        Friend Shared Function IndexOfText3(ByVal start As Integer, ByVal text As String, ByVal search As String, ByVal compare As CompareMethod) As Integer
            Return InStr(start, text, search, compare)
        End Function

        Friend Shared Function IndexOfText4(ByVal start As Integer, ByVal text As String, ByVal search As String, ByVal compare As CompareMethod) As Integer
            Return InStr(start, text, search, compare)
        End Function

        ''' <summary>
        ''' InStr and Mid both count from 1, so a position found by an IndexOfText helper fits here
        ''' directly. For "AB,CD", the comma is at 3, Mid(text, 1, 3 - 1) gives "AB" and Mid(text, 3
        ''' + 1, 2) gives "CD".
        ''' </summary>
        Friend Shared Function Substring16(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function Substring17(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ConcatThree2(ByVal first As String, ByVal second As String, ByVal third As String) As String
            Return first & second & third
        End Function

        Friend Shared Function Substring18(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function Substring19(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ConcatThree3(ByVal first As String, ByVal second As String, ByVal third As String) As String
            Return first & second & third
        End Function

        Friend Shared Function Substring20(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        ''' <summary>
        ''' Same InStr search as IndexOfText1. With CompareMethod.Text, searching "abc" for "B"
        ''' gives 2. With Binary it gives 0.
        ''' </summary>
        Friend Shared Function IndexOfText5(ByVal start As Integer, ByVal text As String, ByVal search As String, ByVal compare As CompareMethod) As Integer
            Return InStr(start, text, search, compare)
        End Function

        ''' <summary>
        ''' Same Nothing-tolerant length as Length1.
        ''' </summary>
        Friend Shared Function Length2(ByVal text As String) As Integer
            Return Len(text)
        End Function

        Friend Shared Function IndexOfText6(ByVal start As Integer, ByVal text As String, ByVal search As String, ByVal compare As CompareMethod) As Integer
            Return InStr(start, text, search, compare)
        End Function

        Friend Shared Function Substring21(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        ''' <summary>
        ''' Two-part form of the ConcatThree helpers, with the same treatment of Nothing as "".
        ''' </summary>
        Friend Shared Function ConcatTwo1(ByVal first As String, ByVal second As String) As String
            Return first & second
        End Function

        Friend Shared Function Substring22(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function Substring23(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ConcatThree4(ByVal first As String, ByVal second As String, ByVal third As String) As String
            Return first & second & third
        End Function

        Friend Shared Function Substring24(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function Substring25(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function Substring26(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Friend Shared Function ConcatThree5(ByVal first As String, ByVal second As String, ByVal third As String) As String
            Return first & second & third
        End Function

        ''' <summary>
        ''' Unlike the Val-based ParseNumber helpers, CDbl follows the current culture and rejects
        ''' bad input. Under a culture that uses a comma decimal, "1,5" gives 1.5 here but 1 from
        ''' Val. An empty or non-numeric string raises InvalidCastException instead of giving 0.
        ''' </summary>
        Friend Shared Function ToDoubleFromString(ByVal text As String) As Double
            Return CDbl(text)
        End Function

        ''' <summary>
        ''' Input reads the next comma- or line-delimited field from the file opened under
        ''' fileNumber with the runtime's FileOpen, and removes the surrounding quotes of a quoted
        ''' field. The file must already be open in input mode, and reading past the end raises an
        ''' exception.
        ''' </summary>
        Friend Shared Sub ReadInput(ByVal fileNumber As Integer, ByRef value As String)
            Input(fileNumber, value)
        End Sub

        ''' <summary>
        ''' LineInput returns the rest of the current line without its line break and moves to the
        ''' next line. It has the same precondition as ReadInput: the file number must refer to an
        ''' open input file, and reading at the end raises an exception.
        ''' </summary>
        Friend Shared Function ReadLine(ByVal fileNumber As Integer) As String
            Return LineInput(fileNumber)
        End Function

        ''' <summary>
        ''' form must be a frm横越流式, or the CType casts raise InvalidCastException. _components is
        ''' passed on only when disposing is True and the container exists. When disposing is False,
        ''' only the form-level step in the Finally block runs.
        ''' </summary>
        Friend Shared Sub DisposeWithForm(ByVal form As Object, ByVal disposing As Boolean)
            Try
                If disposing AndAlso CType(form, frm横越流式)._components IsNot Nothing Then
                    frm横越流式_詳細入力.τ.DisposeObject(CType(form, frm横越流式)._components)
                End If
            Finally
                ' Because this sits in Finally, the form is still disposed when handling the
                ' components throws. That exception then propagates after DisposeForm returns.
                DisposeForm(form, disposing)
            End Try
        End Sub

        'フォーム本体の破棄
        Friend Shared Sub DisposeForm(ByVal form As Object, ByVal disposing As Boolean)
            ' The cast requires a frm横越流式 instance, as in DisposeWithForm. disposing is forwarded
            ' unchanged.
            CType(form, frm横越流式).BaseDispose(disposing)
        End Sub

    End Class

End Class
