Option Strict Off
Option Explicit On

Partial Public Class ClassBO2Calc
	
	Partial Friend Class Α
	
		''' <summary>
		''' The ^ operator on Double follows Math.Pow, so a negative base with a fractional exponent
		''' gives NaN instead of an error. For example (-8) ^ (1 / 3) is NaN, 0 ^ -1 is positive
		''' infinity and 2 ^ 0.5 is about 1.41421. Any base raised to 0 gives 1, even NaN. Every
		''' RaisePower function in this class behaves the same way.
		''' </summary>
		Friend Shared Function RaisePower01(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' Integer exponents work for negative bases: (-2) ^ 3 gives -8 and (-2) ^ 2 gives 4. A
			' result too large for a Double, such as 10 ^ 400, becomes positive infinity rather
			' than throwing an OverflowException.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower02(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' A negative exponent divides and a fractional one takes a root: 2 ^ -1 gives 0.5 and
			' 4 ^ 0.5 gives 2. Integer or Decimal arguments are widened to Double before the call,
			' so the result is always a Double.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower03(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' 0 ^ 0 gives 1. A result too small for a Double, such as 10 ^ -400, underflows to 0
			' with no error, so a zero here can come from a tiny but nonzero true value.
			Return baseValue ^ exponent
		End Function
		
		''' <summary>
		''' Math.Round without a MidpointRounding argument rounds halves to the nearest even number.
		''' So 2.5 gives 2, 3.5 gives 4 and -2.5 gives -2. Every RoundToNearest function here rounds
		''' this way, and none of them keeps decimal places.
		''' </summary>
		Friend Shared Function RoundToNearest01(ByVal value As Double) As Double
			' Round(2.7) gives 3 and Round(-2.7) gives -3, rounding toward the nearer whole number
			' in either direction. IntegerPart01 gives 2 and -3 for the same two inputs, so the
			' two families disagree on positive fractions.
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest02(ByVal value As Double) As Double
			' Round(0.5) gives 0 and Round(1.5) gives 2, so successive halves go down and up in
			' turn instead of always up.
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest03(ByVal value As Double) As Double
			' NaN and both infinities come back unchanged, so rounding does not clear a bad value
			' produced by a SquareRoot or RaisePower function.
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RaisePower04(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' Results keep binary rounding error: 1.1 ^ 2 gives about 1.2100000000000002, because
			' 1.1 has no exact binary form.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower05(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		''' <summary>
		''' A negative argument returns NaN rather than throwing. A bad input can therefore travel
		''' on through later arithmetic unnoticed, and IsInfiniteValue will not catch it. The same
		''' holds for every SquareRoot function in this class.
		''' </summary>
		Friend Shared Function SquareRoot01(ByVal value As Double) As Double
			' Sqrt(0) gives 0, Sqrt(2) gives about 1.41421 and positive infinity stays infinity.
			' Squaring the result need not return the input exactly: Sqrt(2) ^ 2 is
			' 2.0000000000000004.
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower06(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' A zero base with a negative exponent, as in 0 ^ -2, gives positive infinity, which
			' IsInfiniteValue does report as True, unlike the NaN cases.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower07(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RoundToNearest04(ByVal value As Double) As Double
			' Values that are already whole come back unchanged, so Round(-4) gives -4 and
			' repeated rounding of the same value is stable.
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RaisePower08(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower09(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower102(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' 1.5 ^ 3 gives 3.375, the base multiplied by itself three times; an exponent of 1
			' returns the base unchanged.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower112(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot02(ByVal value As Double) As Double
			' For a distance from two differences of 3 and 4, the squares are summed first and the
			' root taken last: Sqrt(9 + 16) gives exactly 5.
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower122(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot03(ByVal value As Double) As Double
			' Very small positive inputs stay positive: Sqrt(1E-10) gives 1E-05, so a value close
			' to zero is not rounded away here.
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower132(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower142(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower152(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower162(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot04(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower172(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower182(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower192(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower202(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot05(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower212(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower222(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RoundToNearest05(ByVal value As Double) As Double
			' The result is a Double, not an Integer; Round(3.5) is the Double 4. A later CInt
			' also rounds halves to even, so CInt(2.5) gives 2 as well.
			Return System.Math.Round(value)
		End Function
		
		''' <summary>
		''' With Option Strict Off, CDbl accepts any object. Nothing converts to 0, True converts to
		''' -1 and "" throws InvalidCastException. Strings are read using the current culture. So
		''' "1,5" is 1.5 where the comma is the decimal mark, unlike ParseVal01, which always
		''' returns 1 for "1,5".
		''' </summary>
		Friend Shared Function ConvertToDouble01(ByVal value As Object) As Double
			' CDbl("12.5 m") throws InvalidCastException, while ParseVal01 returns 12.5 for the
			' same text, so the two conversions differ on text that carries a unit.
			Return CDbl(value)
		End Function
		
		Friend Shared Function RoundToNearest06(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest07(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest08(ByVal value As Double) As Double
			' Round(-3.5) gives -4 and Round(-2.5) gives -2, so the halves-to-even rule applies
			' symmetrically to negative values.
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest09(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest10(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function ConvertToDouble02(ByVal value As Object) As Double
			' A numeric string with an exponent such as "1E3" gives 1000. An Integer or Decimal
			' argument is converted directly, with no text parsing.
			Return CDbl(value)
		End Function
		
		Friend Shared Function RoundToNearest11(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function SquareRoot06(ByVal value As Double) As Double
			' Sqrt(0.25) gives 0.5, so the root of a value between 0 and 1 is larger than the
			' value itself.
			Return System.Math.Sqrt(value)
		End Function
		
		''' <summary>
		''' Int rounds toward negative infinity, not toward zero. Int(2.7) is 2 but Int(-2.3) is -3.
		''' The result stays a Double, so callers that need an Integer must still convert it. Every
		''' IntegerPart function here behaves the same way.
		''' </summary>
		Friend Shared Function IntegerPart01(ByVal value As Double) As Double
			' Int(5) gives 5 and Int(-0.5) gives -1, so a negative value just below a whole number
			' moves to the next lower whole number. NaN and both infinities come back unchanged.
			Return Int(value)
		End Function
		
		Friend Shared Function IntegerPart02(ByVal value As Double) As Double
			' Fix is the Visual Basic function that drops the fraction toward zero instead:
			' Fix(-2.3) gives -2, where this gives -3.
			Return Int(value)
		End Function
		
		Friend Shared Function IntegerPart03(ByVal value As Double) As Double
			' A later CInt of the result throws OverflowException when the value lies outside the
			' Integer range, for example Int(3E9).
			Return Int(value)
		End Function
		
		Friend Shared Function IntegerPart04(ByVal value As Double) As Double
			Return Int(value)
		End Function
		
		Friend Shared Function IntegerPart05(ByVal value As Double) As Double
			Return Int(value)
		End Function
		
		Friend Shared Function SquareRoot07(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot08(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		''' <summary>
		''' The sign is lost. Code that needs to know the direction of a difference must read it
		''' before calling this, for example through SignOfValue01.
		''' </summary>
		Friend Shared Function AbsoluteValue01(ByVal value As Double) As Double
			' Abs(-3.5) gives 3.5 and Abs(-0.0) gives 0. The Double overload cannot overflow,
			' unlike the Integer one, and NaN stays NaN.
			Return System.Math.Abs(value)
		End Function
		
		Friend Shared Function AbsoluteValue02(ByVal value As Double) As Double
			Return System.Math.Abs(value)
		End Function
		
		Friend Shared Function SquareRoot09(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot102(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function IntegerPart06(ByVal value As Double) As Double
			' Int(2.9999999999999996) gives 2, so a result that lands just under a whole number
			' after earlier arithmetic falls to the lower number.
			Return Int(value)
		End Function
		
		Friend Shared Function IntegerPart07(ByVal value As Double) As Double
			Return Int(value)
		End Function
		
		Friend Shared Function IntegerPart08(ByVal value As Double) As Double
			Return Int(value)
		End Function
		
		Friend Shared Function RoundToNearest12(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		''' <summary>
		''' The output depends on the current culture. Format(1234.5, "#,##0.00") gives "1,234.50"
		''' only where the comma is the group separator. Text built here should not be fed back
		''' through ParseVal01, because Val does not read group separators.
		''' </summary>
		Friend Shared Function FormatValue(ByVal value As Object, ByVal formatText As String) As String
			' For a Double, Format(2.5, "0") gives "3", rounding the half away from zero, while
			' RoundToNearest01(2.5) gives 2. A figure shown through this method can therefore
			' differ from the value stored after rounding.
			Return Format(value, formatText)
		End Function
		
		''' <summary>
		''' Val reads from the start of the text and stops at the first character it cannot use. It
		''' ignores spaces, always treats the period as the decimal mark and never throws on bad
		''' text. For example, "12.5 m" gives 12.5, "1 2" gives 12, "1,5" gives 1, and both "abc"
		''' and Nothing give 0. A blank cell and a real zero look the same to the caller. Every
		''' ParseVal function here behaves the same way.
		''' </summary>
		Friend Shared Function ParseVal01(ByVal text As String) As Double
			' Val("1E3") gives 1000 and Val("  -3.2") gives -3.2. A second period ends the number,
			' so Val("1.2.3") gives 1.2.
			Return Val(text)
		End Function
		
		Friend Shared Function RaisePower232(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' Chained powers evaluate left to right when written inline: 2 ^ 3 ^ 2 is (2 ^ 3) ^ 2,
			' which is 64. Passing 3 ^ 2 as the exponent here gives 2 ^ 9, which is 512.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot112(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower242(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot122(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower252(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Sub BreakDebugger01()
			' With a debugger attached, execution pauses at this call. The debugger shows this
			' method as the current frame, so the caller one level up in the call stack shows
			' where the stop was requested.
			Debugger.Break()
		End Sub
		
		Friend Shared Sub BreakDebugger02()
			' Debugger.Break takes no condition. Each call stops, so a call placed inside a loop
			' stops on every pass.
			Debugger.Break()
		End Sub
		
		Friend Shared Function RaisePower262(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot132(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower272(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Sub BreakDebugger03()
			' Debugger.Break is not tied to a build configuration. A release build still stops
			' here when a debugger is attached.
			Debugger.Break()
		End Sub
		
		Friend Shared Function RaisePower282(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot142(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower292(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot152(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function ConvertToDouble03(ByVal value As Object) As Double
			' A Single argument widens exactly, so CDbl(CSng(0.1)) gives about 0.100000001490116
			' rather than 0.1. The error comes from the Single, not from this conversion.
			Return CDbl(value)
		End Function
		
		Friend Shared Function SquareRoot162(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower302(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot172(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower312(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot182(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot192(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot202(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower322(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot212(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower332(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' Each RaisePower call returns a fresh value from its two arguments and keeps no
			' state, so the order of calls between them does not change any result.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot222(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot23(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot24(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot25(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot26(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot27(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot28(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot29(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot30(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower342(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot31(ByVal value As Double) As Double
			' Sqrt(-0.0) gives -0.0, which compares equal to 0, so a negative zero passes a test
			' of the form value >= 0.
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower352(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot32(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot33(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot34(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot35(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot36(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot37(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot38(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot39(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot40(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower362(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot41(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower37(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' An exponent of 0.5 gives the same result as the SquareRoot functions, including NaN
			' for a negative base: 9 ^ 0.5 gives 3.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot42(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot43(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot44(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower38(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower39(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot45(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function ConvertToDouble04(ByVal value As Object) As Double
			' CDbl("abc") throws InvalidCastException, while ParseVal01("abc") gives 0 for the
			' same text.
			Return CDbl(value)
		End Function
		
		Friend Shared Function SquareRoot46(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower40(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot47(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		''' <summary>
		''' CType throws InvalidCastException when target is not an array.
		''' RuntimeHelpers.InitializeArray then copies the static data behind fieldHandle into that
		''' array. It throws ArgumentException when the array is too small for that data or its
		''' element type is not a primitive.
		''' </summary>
		Friend Shared Sub InitializeArray01(ByVal target As Object, ByVal fieldHandle As RuntimeFieldHandle)
			' The array is filled in place and nothing is returned, so the caller reads the values
			' through its own reference to the same array object.
			System.Runtime.CompilerServices.RuntimeHelpers.InitializeArray(CType(target, Array), fieldHandle)
		End Sub
		
		Friend Shared Sub InitializeArray02(ByVal target As Object, ByVal fieldHandle As RuntimeFieldHandle)
			' When target is Nothing the cast yields Nothing, and InitializeArray then throws
			' ArgumentNullException.
			System.Runtime.CompilerServices.RuntimeHelpers.InitializeArray(CType(target, Array), fieldHandle)
		End Sub
		
		Friend Shared Function RoundToNearest13(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function IntegerPart09(ByVal value As Double) As Double
			' Int(-7.0) gives -7; the rounding toward negative infinity only moves values that
			' carry a fraction.
			Return Int(value)
		End Function
		
		Friend Shared Function RoundToNearest14(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RaisePower41(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower42(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot48(ByVal value As Double) As Double
			' For a negative square, Sqrt(x ^ 2) gives Abs(x), not x: the root of (-3) ^ 2 is 3.
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower43(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower44(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot49(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower45(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower46(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot50(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower47(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower48(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot51(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot52(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function IntegerPart10(ByVal value As Double) As Double
			' Int(1E20) gives 1E20 unchanged. Every Double at or above 2 ^ 52 in size is already
			' whole, so no fraction remains to drop.
			Return Int(value)
		End Function
		
		Friend Shared Function RoundToNearest15(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest16(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function IntegerPart11(ByVal value As Double) As Double
			Return Int(value)
		End Function
		
		Friend Shared Function RoundToNearest17(ByVal value As Double) As Double
			' Round(1E20) also comes back unchanged, because Doubles of that size carry no
			' fraction.
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest18(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function IntegerPart12(ByVal value As Double) As Double
			Return Int(value)
		End Function
		
		Friend Shared Function RoundToNearest19(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest20(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function IntegerPart13(ByVal value As Double) As Double
			Return Int(value)
		End Function
		
		Friend Shared Function RoundToNearest21(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest22(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function IntegerPart14(ByVal value As Double) As Double
			Return Int(value)
		End Function
		
		Friend Shared Function IntegerPart15(ByVal value As Double) As Double
			Return Int(value)
		End Function
		
		Friend Shared Function SquareRoot53(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot54(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot55(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot56(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower49(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' An exponent of 2 squares the base, so 1.5 ^ 2 gives 2.25 and (-1.5) ^ 2 also gives
			' 2.25.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower50(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower51(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower52(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower53(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower54(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower55(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower56(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot57(ByVal value As Double) As Double
			' Sqrt(Double.MaxValue) gives about 1.34E154, a finite value, so no input except
			' positive infinity produces an infinite root.
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot58(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower57(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot59(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower58(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot60(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower59(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		''' <summary>
		''' Math.Sign returns -1, 0 or 1. It throws ArithmeticException for NaN, so a NaN from one
		''' of the SquareRoot or RaisePower functions stops the calculation here.
		''' </summary>
		Friend Shared Function SignOfValue01(ByVal value As Double) As Integer
			' Sign(-0.0) gives 0, Sign(1E-300) gives 1 and Sign(negative infinity) gives -1. The
			' result is an Integer, not a Double.
			Return System.Math.Sign(value)
		End Function
		
		Friend Shared Function AbsoluteValue03(ByVal value As Double) As Double
			' Abs(2 - 5) and Abs(5 - 2) both give 3, so the order of the subtraction no longer
			' matters after this call.
			Return System.Math.Abs(value)
		End Function
		
		Friend Shared Function RaisePower60(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot61(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot62(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot63(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SignOfValue02(ByVal value As Double) As Integer
			' Multiplying the sign by the absolute value rebuilds the original: 1 * Abs(4) gives 4
			' and -1 * Abs(-4) gives -4. For 0 the sign is 0, so the product stays 0.
			Return System.Math.Sign(value)
		End Function
		
		Friend Shared Function AbsoluteValue04(ByVal value As Double) As Double
			Return System.Math.Abs(value)
		End Function
		
		Friend Shared Function RaisePower61(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower62(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot64(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower63(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower64(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RoundToNearest23(ByVal value As Double) As Double
			' Round(2.4999) gives 2 and Round(2.5001) gives 3. Only the exact half goes to the
			' even neighbour.
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function SquareRoot65(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		''' <summary>
		''' The result is in radians, strictly between -π/2 and π/2. Atan(1) is about 0.785398,
		''' which is π/4. Multiply by 180 / π before showing it in degrees.
		''' </summary>
		Friend Shared Function ArcTangent01(ByVal value As Double) As Double
			' Atan(0.02) gives about 0.0199973 radians, about 1.1458 degrees. Positive infinity
			' gives about 1.5708, which is π/2, so an infinite slope returns a value instead of
			' throwing.
			Return System.Math.Atan(value)
		End Function
		
		''' <summary>
		''' The argument is taken in radians. An angle in degrees must be multiplied by π / 180
		''' first. Sin(π / 2) gives 1, while Sin(90) gives about 0.894.
		''' </summary>
		Friend Shared Function SineValue01(ByVal value As Double) As Double
			' Sin(π) gives about 1.22E-16, not exactly 0, because π is itself rounded in a Double.
			' A direct comparison of this result with 0 is therefore False.
			Return System.Math.Sin(value)
		End Function
		
		Friend Shared Function SquareRoot66(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot67(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function ArcTangent02(ByVal value As Double) As Double
			' Atan(-1) gives about -0.785398, so the function is odd: Atan(-x) is always -Atan(x).
			Return System.Math.Atan(value)
		End Function
		
		Friend Shared Function SineValue02(ByVal value As Double) As Double
			' Sin(π / 6) gives about 0.5, and Sin of either infinity gives NaN.
			Return System.Math.Sin(value)
		End Function
		
		Friend Shared Function SquareRoot68(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower65(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot69(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RoundToNearest24(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function SquareRoot70(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function ArcTangent03(ByVal value As Double) As Double
			' Atan(0) gives 0. A slope of 1 gives π/4, which is 45 degrees after multiplying by
			' 180 / π.
			Return System.Math.Atan(value)
		End Function
		
		Friend Shared Function SineValue03(ByVal value As Double) As Double
			Return System.Math.Sin(value)
		End Function
		
		Friend Shared Function SquareRoot71(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot72(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function ArcTangent04(ByVal value As Double) As Double
			Return System.Math.Atan(value)
		End Function
		
		Friend Shared Function SineValue04(ByVal value As Double) As Double
			' Results always lie between -1 and 1 for finite input. A value in degrees passed by
			' mistake still returns a number in that range, so the mistake shows in no range
			' check.
			Return System.Math.Sin(value)
		End Function
		
		Friend Shared Function SquareRoot73(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function RaisePower66(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower67(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function SquareRoot74(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot75(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot76(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot77(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot78(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot79(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot80(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot81(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot82(ByVal value As Double) As Double
			Return System.Math.Sqrt(value)
		End Function
		
		Friend Shared Function SquareRoot83(ByVal value As Double) As Double
			' Sqrt(16) gives exactly 4. For any perfect square small enough to be held exactly,
			' the root is exact too.
			Return System.Math.Sqrt(value)
		End Function
		
		''' <summary>
		''' StrComp returns -1, 0 or 1. When textCompare is True, letters are compared without
		''' regard to case, under the current culture. When it is False, character codes are
		''' compared, so "a" against "A" gives 1 in that mode and 0 in Text mode. Nothing is treated
		''' as an empty string.
		''' </summary>
		Friend Shared Function CompareStrings(ByVal text1 As String, ByVal text2 As String, ByVal textCompare As Boolean) As Integer
			' The If operator chooses the compare method before StrComp runs. In Binary mode "B"
			' against "a" gives -1, because capital letters have lower codes. In Text mode the
			' same pair gives 1.
			Return StrComp(text1, text2, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
		End Function
		
		''' <summary>
		''' Only positive and negative infinity give True. NaN gives False, so a negative square
		''' root or a negative base with a fractional power passes this check.
		''' </summary>
		Friend Shared Function IsInfiniteValue(ByVal value As Double) As Boolean
			' RaisePower01(10, 400) gives positive infinity and therefore True here, while
			' Double.MaxValue itself gives False.
			Return Double.IsInfinity(value)
		End Function
		
		''' <summary>
		''' A length longer than the text returns the whole text, for example Left("abc", 5) gives
		''' "abc". A length of 0 returns "", and Nothing returns "". A negative length throws
		''' ArgumentException. Every TakeLeftText function here behaves the same way.
		''' </summary>
		Friend Shared Function TakeLeftText01(ByVal text As String, ByVal length As Integer) As String
			' Left("abcdef", 3) gives "abc". The length counts UTF-16 code units, so a character
			' stored as a surrogate pair counts as two.
			Return Left(text, length)
		End Function
		
		Friend Shared Function ParseVal02(ByVal text As String) As Double
			' Val("&H1F") gives 31, because Val also reads the &H and &O prefixes.
			Return Val(text)
		End Function
		
		Friend Shared Function RoundToNearest25(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function TakeLeftText02(ByVal text As String, ByVal length As Integer) As String
			' The length is an Integer. Under Option Strict Off, a Double passed here is narrowed
			' with halves-to-even rounding, so 2.5 becomes 2 and Left("abcdef", 2.5) gives "ab".
			Return Left(text, length)
		End Function
		
		Friend Shared Function ParseVal03(ByVal text As String) As Double
			' Val reads the integer part of a leading numeral and stops at the first letter:
			' Val("24 hours") gives 24.
			Return Val(text)
		End Function
		
		Friend Shared Function RoundToNearest26(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function TakeLeftText03(ByVal text As String, ByVal length As Integer) As String
			Return Left(text, length)
		End Function
		
		Friend Shared Function ParseVal04(ByVal text As String) As Double
			Return Val(text)
		End Function
		
		Friend Shared Function RoundToNearest27(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function TakeLeftText04(ByVal text As String, ByVal length As Integer) As String
			Return Left(text, length)
		End Function
		
		Friend Shared Function ParseVal05(ByVal text As String) As Double
			Return Val(text)
		End Function
		
		Friend Shared Function RoundToNearest28(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function TakeLeftText05(ByVal text As String, ByVal length As Integer) As String
			Return Left(text, length)
		End Function
		
		Friend Shared Function ParseVal06(ByVal text As String) As Double
			Return Val(text)
		End Function
		
		Friend Shared Function RoundToNearest29(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function TakeLeftText06(ByVal text As String, ByVal length As Integer) As String
			Return Left(text, length)
		End Function
		
		Friend Shared Function ParseVal07(ByVal text As String) As Double
			Return Val(text)
		End Function
		
		Friend Shared Function RoundToNearest30(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RaisePower68(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' A base of 1 with any finite exponent gives 1, so 1 ^ 1000 gives 1.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower69(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower70(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower71(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower72(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower73(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower74(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower75(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower76(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower77(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower78(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' A base between 0 and 1 shrinks as the exponent grows: 0.5 ^ 3 gives 0.125.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower79(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower80(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower81(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower82(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower83(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower84(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower85(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower86(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower87(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower88(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower89(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower90(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower91(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower92(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower93(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' A negative base with an even integer exponent is positive and with an odd one
			' negative: (-1) ^ 4 gives 1 and (-1) ^ 5 gives -1.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower94(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower95(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower96(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower97(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower98(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower99(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower100(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower101(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower1022(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower103(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower104(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower105(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower106(ByVal baseValue As Double, ByVal exponent As Double) As Double
			' An exponent of -0.5 gives the reciprocal of the root: 4 ^ -0.5 gives 0.5.
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower107(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower108(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower109(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower110(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower111(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower1122(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower113(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower114(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower115(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower116(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower117(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower118(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower119(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function AbsoluteValue05(ByVal value As Double) As Double
			' Abs of either infinity gives positive infinity, so IsInfiniteValue returns the same
			' answer before and after this call.
			Return System.Math.Abs(value)
		End Function
		
		Friend Shared Function RaisePower120(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower121(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RaisePower1222(ByVal baseValue As Double, ByVal exponent As Double) As Double
			Return baseValue ^ exponent
		End Function
		
		Friend Shared Function RoundToNearest31(ByVal value As Double) As Double
			' Round(1E15 + 0.5) gives 1E15, the even neighbour. Above 2 ^ 52 there is no fraction
			' left to round.
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest32(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest33(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest34(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest35(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function RoundToNearest36(ByVal value As Double) As Double
			Return System.Math.Round(value)
		End Function
		
		Friend Shared Function EmptyGuid01() As System.Guid
			' A Guid field that has never been assigned holds the same value as this result, so
			' GuidsAreEqual01 against it tells whether a GUID has been set.
			Return Guid.Empty
		End Function
		
		''' <summary>
		''' Guid equality compares all sixteen bytes by value. Two separately created Guid values
		''' with the same contents are therefore equal.
		''' </summary>
		Friend Shared Function GuidsAreEqual01(ByVal first As System.Guid, ByVal second As System.Guid) As Boolean
			' Guid is a structure, so neither argument can be Nothing. An unassigned Guid simply
			' equals EmptyGuid01.
			Return first = second
		End Function
		
		Friend Shared Function EmptyGuid02() As System.Guid
			' Guid is a structure, so each call hands the caller its own copy of the value.
			Return Guid.Empty
		End Function
		
		Friend Shared Function GuidsAreEqual02(ByVal first As System.Guid, ByVal second As System.Guid) As Boolean
			' The = operator on two Guid values calls the Guid equality operator and converts
			' nothing to text, so the letter case of a GUID's text form plays no part.
			Return first = second
		End Function
		
		''' <summary>
		''' Copies the identity and counts of one pond into anaPond. When the pond is of type 0, it
		''' also builds the rainfall hydrograph and, where set, the seepage catchment. The status
		''' and type checks read ActivePond_J, not pondData, so pondData must be the data of that
		''' same pond. Once the status check passes, a pondData of any other type throws
		''' InvalidCastException, and Nothing throws NullReferenceException.
		''' </summary>
		Friend Shared Sub ApplyPondAnalysis(ByVal pondData As Object, ByRef anaPond As ClsBo2AnaData.ClsAnaPondOne)
			
			
			' Every member that starts with a dot inside this block is read from
			' BochoApp.AppGlobals.Bo2data as it stands at the moment of the call.
			With BochoApp.AppGlobals.Bo2data
				' Below status 2 nothing is written. anaPond.GuidValue, OrificeCount and
				' SintouCount keep whatever they held before, which may belong to another pond.
				If .GetPondStatus(.ActivePond_J) >= 2 Then
					
					' uadの項目をAnaPondOneの項目にコピーする
					anaPond.GuidValue = CType(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData).GuidValue
					
					' Both counts are assigned for every pond that passes the status check,
					' whatever its type, and before either routine below runs.
					OrificeCount = CType(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData).HoryuDataNum
					' These two names carry no leading dot, so they are not read through Bo2data.
					' Written from this Shared method, they hold one value for the whole program,
					' not one per pond. The next pond that passes the status check overwrites
					' them.
					SintouCount = CType(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData).SintouDataNum
					
					' For any type other than 0, only the GUID and the two counts are copied.
					' Neither the hydrograph nor the seepage catchment is built.
					If .GetPondZokusei(.ActivePond_J) = 0 Then
						' Only the values 0 and 1 pick a routine. Any other intcalculation value
						' builds no hydrograph and raises no error, so anaPond keeps its earlier
						' hydrograph data.
						Select Case CType(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData).intcalculation
							' The Select expression is cast and read once, before either Case is
							' tested. Case Is = 0 matches only the exact value 0.
							Case Is = 0
								' The cast to ClsPondOneData repeats the one used for the GUID
								' copy above, so a pondData of the wrong type has already thrown
								' before this call is reached.
								Call CalAnaRainHakei(CType(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData), anaPond)

							' A value of 1 sends the same pondData and anaPond to
							' CalAnaRainHakei_Sankaku instead of CalAnaRainHakei. The status,
							' type, GUID and count steps above are identical for both routes.
							Case Is = 1
								' Exactly one of the two hydrograph routines runs for each call,
								' never both.
								Call CalAnaRainHakei_Sankaku(CType(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData), anaPond)
						End Select
						
						' The seepage catchment is built only when PondPlanZokusei is 1. It runs
						' after the hydrograph step within the same call. Other values leave
						' anaPond's seepage data as it was.
						Select Case CType(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData).PondPlanZokusei
							' This test is independent of intcalculation, so the seepage step can
							' run after either hydrograph routine, or after none when
							' intcalculation is neither 0 nor 1.
							Case 1
								' OrificeCount and SintouCount already hold this pond's
								' HoryuDataNum and SintouDataNum when BuildSintoRyuiki starts.
								Call BuildSintoRyuiki(CType(pondData, ClassBO2Data.ClsBo2Data.ClsPondOneData), anaPond)
						End Select
						
					End If
				End If
				
			End With
		End Sub
		
		'進捗表示（frmProgress）の操作
		Friend Shared Sub ShowControl(ByVal control As Control)
			' Show sets Visible to True. For a Form it opens modelessly and returns at once, so
			' the caller's calculation continues while the form is shown.
			control.Show()
		End Sub
		Friend Shared Sub SetFormStartPosition(ByVal form As Form, ByVal position As FormStartPosition)
			' StartPosition is applied when the form is first shown. This call has effect only
			' before ShowControl runs on the same form.
			form.StartPosition = position
		End Sub
		Friend Shared Sub SetFormTopMost(ByVal form As Form, ByVal value As Boolean)
			' With TopMost set to True, the form stays above windows that are not topmost, even
			' after another window takes focus.
			form.TopMost = value
		End Sub
		Friend Shared Sub SetControlVisible(ByVal control As Control, ByVal value As Boolean)
			' Setting Visible to False hides the control without disposing it, so ShowControl or a
			' later True can show it again.
			control.Visible = value
		End Sub
		Friend Shared Sub SetProgressMinimum(ByVal bar As ProgressBar, ByVal value As Integer)
			' A negative value throws ArgumentOutOfRangeException. A new Minimum above Maximum
			' raises Maximum to match, and one above the current Value raises Value to match.
			bar.Minimum = value
		End Sub
		Friend Shared Sub SetProgressMaximum(ByVal bar As ProgressBar, ByVal value As Integer)
			' A negative value throws ArgumentOutOfRangeException. A new Maximum below Minimum
			' lowers Minimum to match, and one below the current Value lowers Value to match.
			bar.Maximum = value
		End Sub
		Friend Shared Sub SetProgressValue(ByVal bar As ProgressBar, ByVal value As Integer)
			' A value outside Minimum to Maximum throws ArgumentOutOfRangeException. With a range
			' of 0 to 100, 101 throws, so the range must be set before the value.
			bar.Value = value
		End Sub
		Friend Shared Sub SetProgressValue2(ByVal bar As ProgressBar, ByVal value As Integer)
			' Sets the same Value property as SetProgressValue, with the same range check and the
			' same exception.
			bar.Value = value
		End Sub
		Friend Shared Sub RefreshControl(ByVal control As Control)
			' Refresh invalidates the control and repaints it at once, so the new bar position
			' shows even while a long calculation holds the UI thread.
			control.Refresh()
		End Sub
		Friend Shared Sub DisposeComponent(ByVal component As IDisposable)
			' After Dispose, a form or control passed here must not be handed to ShowControl
			' again, because showing a disposed form throws ObjectDisposedException. Passing
			' Nothing throws NullReferenceException.
			component.Dispose()
		End Sub
		
	End Class
	
End Class
