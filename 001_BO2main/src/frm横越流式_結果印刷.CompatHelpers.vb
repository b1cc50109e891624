' Shared helpers nested in the result-printing form wrap Visual Basic runtime functions (Len, Mid,
' InStr, Format, Val, StrComp, Dir, StrConv, MsgBox), COM release, late binding, Err-object calls,
' and fixed colors and brushes behind named methods. No helper holds state, and most pass their
' arguments straight to the wrapped routine, so each keeps that routine's behavior, including
' 1-based string positions and its exceptions. Several methods differ only by name and have
' identical bodies. The disposal pair runs in order: DrainDirectoryEntries releases the form's
' component container, then its Finally block calls DisposeForm, which passes the same flag to the
' form's BaseDispose.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports VB = Microsoft.VisualBasic
Partial Public Class frm横越流式_結果印刷
    Inherits System.Windows.Forms.Form

    Partial Friend Class CompatHelpers


        ''' <summary>
        ''' Returns the argument as passed, with no conversion, so a reference-type caller gets the
        ''' same instance back. GetObjectValueCopy and GetObjectValueDup have the same body.
        ''' </summary>
        Friend Shared Function GetObjectValue(ByVal value As Object) As Object

            Return value
        End Function


        ''' <summary>
        ''' Decrements the runtime callable wrapper's reference count and returns the new count.
        ''' Zero means the wrapper no longer holds the COM object, and a value that is not a COM
        ''' object raises ArgumentException. ReleaseComObjectAlt and ReleaseComObjectSecond behave
        ''' the same.
        ''' </summary>
        Friend Shared Function ReleaseComObjectInt(ByVal value As Object) As Integer

            Return Runtime.InteropServices.Marshal.ReleaseComObject(value)
        End Function

        Friend Shared Function GetObjectValueCopy(ByVal value As Object) As Object

            Return value
        End Function


        Friend Shared Function ReleaseComObjectAlt(ByVal value As Object) As Integer

            Return Runtime.InteropServices.Marshal.ReleaseComObject(value)
        End Function

        ''' <summary>
        ''' The value is cast to Exception before it is recorded in the Err object, so a value of
        ''' any other type raises InvalidCastException here. SetProjectErrorFromObjectAlt is
        ''' identical.
        ''' </summary>
        Friend Shared Sub SetProjectErrorFromObject(ByVal value As Object)

            Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(CType(value, Exception))
        End Sub

        ''' <summary>
        ''' A value of another type fails the cast, and Nothing casts to Nothing and then fails when
        ''' Message is read.
        ''' </summary>
        Friend Shared Function GetExceptionMessage(ByVal value As Object) As String

            Return CType(value, Exception).Message
        End Function

        ''' <summary>
        ''' The &amp; operator treats Nothing as a zero-length string, so a Nothing argument adds no
        ''' characters instead of throwing. ConcatStrings A to R and ConcatThreeStrings A to G all
        ''' join their arguments this way.
        ''' </summary>
        Friend Shared Function ConcatStringsA(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Sub WriteLineToConsole(ByVal text As String)

            Console.WriteLine(text)
        End Sub

        ''' <summary>
        ''' Resets the Err object, so a later check of Err.Number does not see an error left over
        ''' from an earlier handler. ClearProjectErrorAlt does the same.
        ''' </summary>
        Friend Shared Sub ClearProjectErrorState()

            Err.Clear()
        End Sub

        ''' <summary>
        ''' Looks up memberName on instance at run time and calls it. When instance is Nothing, type
        ''' is cast to System.Type and names the class whose shared member is called. copyBack marks
        ''' which entries of arguments may receive values back from ByRef parameters. ignoreReturn
        ''' tells the binder the result is not used.
        ''' </summary>
        Friend Shared Function LateCallBound(ByVal instance As Object, ByVal type As Object, ByVal memberName As String, ByVal arguments() As Object, ByVal argumentNames() As String, ByVal typeArguments() As System.Type, ByVal copyBack() As Boolean, ByVal ignoreReturn As Boolean) As Object

            Return Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateCall(instance, CType(type, System.Type), memberName, arguments, argumentNames, typeArguments, copyBack, ignoreReturn)
        End Function

        Friend Shared Function GetObjectValueDup(ByVal value As Object) As Object

            Return value
        End Function


        Friend Shared Function ReleaseComObjectSecond(ByVal value As Object) As Integer

            Return Runtime.InteropServices.Marshal.ReleaseComObject(value)
        End Function


        ''' <summary>
        ''' Len returns 0 for Nothing rather than throwing, unlike String.Length. GetStringLengthAlt
        ''' is identical.
        ''' </summary>
        Friend Shared Function GetStringLength(ByVal text As String) As Integer

            Return Len(text)
        End Function


        Friend Shared Function GetStringLengthAlt(ByVal text As String) As Integer

            Return Len(text)
        End Function

        ''' <summary>
        ''' Mid counts from 1, so Mid("ABCDE", 2, 3) returns "BCD". A length that runs past the end
        ''' is cut to the remaining characters, and a start below 1 raises ArgumentException.
        ''' </summary>
        Friend Shared Function GetMiddleSubstring(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String

            Return Mid(text, start, length)
        End Function

        Friend Shared Function ConcatStringsB(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        ''' <summary>
        ''' Because pathName is passed on every call, Dir starts a new search each time and yields
        ''' only the first matching entry. attributes widens the match to entries such as
        ''' directories or hidden files.
        ''' </summary>
        Friend Shared Function GetDirectoryEntry(ByVal pathName As String, ByVal attributes As FileAttribute) As String

            Return Dir(pathName, attributes)
        End Function


        ''' <summary>
        ''' Maps the flag to a compare method and returns -1, 0 or 1. With textCompare True, "abc"
        ''' and "ABC" give 0. With it False, 'a' (97) sorts after 'A' (65) in binary order, so the
        ''' result is 1.
        ''' </summary>
        Friend Shared Function CompareStringText(ByVal first As String, ByVal second As String, ByVal textCompare As Boolean) As Integer

            Return StrComp(first, second, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
        End Function

        Friend Shared Function ConcatStringsC(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function


        ''' <summary>
        ''' File.Delete raises no error when the file is already absent. A missing directory or a
        ''' file in use still raises an exception to the caller.
        ''' </summary>
        Friend Shared Sub DeleteFile(ByVal pathName As String)

            IO.File.Delete(pathName)
        End Sub

        Friend Shared Sub SetProjectErrorFromObjectAlt(ByVal value As Object)

            Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(CType(value, Exception))
        End Sub

        ''' <summary>
        ''' Format applies a named or custom pattern, so Format(3.14159, "0.00") gives "3.14".
        ''' FormatObjectWith, FormatObjectTwo, FormatObjectThree and FormatObjectFour have the same
        ''' body.
        ''' </summary>
        Friend Shared Function FormatObjectText(ByVal value As Object, ByVal style As String) As String

            Return Format(value, style)
        End Function

        Friend Shared Function ConcatStringsD(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Sub ClearProjectErrorAlt()

            Err.Clear()
        End Sub

        Friend Shared Function ConcatStringsE(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        ''' <summary>
        ''' InStr returns the 1-based position of the first match, or 0 when search does not occur.
        ''' For example, InStr("ABCABC", "CA", CompareMethod.Binary) is 3, and CompareMethod.Text
        ''' ignores case. FindSubstringPositionAlt is identical.
        ''' </summary>
        Friend Shared Function FindSubstringPosition(ByVal text As String, ByVal search As String, ByVal compare As CompareMethod) As Integer

            Return InStr(text, search, compare)
        End Function

        Friend Shared Function FindSubstringPositionAlt(ByVal text As String, ByVal search As String, ByVal compare As CompareMethod) As Integer

            Return InStr(text, search, compare)
        End Function

        Friend Shared Function ConcatStringsF(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        ''' <summary>
        ''' Blocks until the user closes the modal box, then returns the button pressed, so callers
        ''' can branch on values such as MsgBoxResult.Yes.
        ''' </summary>
        Friend Shared Function ShowMessageBox(ByVal prompt As Object, ByVal buttons As MsgBoxStyle, ByVal title As Object) As MsgBoxResult

            Return MsgBox(prompt, buttons, title)
        End Function

        Friend Shared Function FormatObjectWith(ByVal value As Object, ByVal style As String) As String

            Return Format(value, style)
        End Function

        Friend Shared Function ConcatThreeStringsA(ByVal first As String, ByVal second As String, ByVal third As String) As String

            Return first & second & third
        End Function

        Friend Shared Function FormatObjectTwo(ByVal value As Object, ByVal style As String) As String

            Return Format(value, style)
        End Function

        Friend Shared Function ConcatThreeStringsB(ByVal first As String, ByVal second As String, ByVal third As String) As String

            Return first & second & third
        End Function

        ''' <summary>
        ''' Val reads the leading number, skips spaces and stops at the first character it cannot
        ''' use. It always takes a period as the decimal point, so Val("12.5mm") is 12.5, Val(" 1
        ''' 2") is 12 and Val("abc") is 0. ParseDoubleValueAlt and ParseDoubleValueSecond to Fifth
        ''' behave the same.
        ''' </summary>
        Friend Shared Function ParseDoubleValue(ByVal text As String) As Double

            Return Val(text)
        End Function

        ''' <summary>
        ''' Each color getter returns a fixed named System.Drawing.Color, and getters with the same
        ''' color name differ only by their suffix.
        ''' </summary>
        Friend Shared Function GetLightGrayColor3() As System.Drawing.Color

            Return System.Drawing.Color.LightGray
        End Function

        Friend Shared Function ConcatStringsG(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function ConcatStringsH(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function ConcatStringsI(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function GetWhiteColor() As System.Drawing.Color

            Return System.Drawing.Color.White
        End Function

        Friend Shared Function GetBlueColor() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColor() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function GetBlueColorAlt() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColorAlt() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function FormatObjectThree(ByVal value As Object, ByVal style As String) As String

            Return Format(value, style)
        End Function

        Friend Shared Function ConcatThreeStringsC(ByVal first As String, ByVal second As String, ByVal third As String) As String

            Return first & second & third
        End Function

        Friend Shared Function ParseDoubleValueAlt(ByVal text As String) As Double

            Return Val(text)
        End Function

        Friend Shared Function GetLightGrayColorAlt() As System.Drawing.Color

            Return System.Drawing.Color.LightGray
        End Function

        Friend Shared Function ConcatStringsJ(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function ConcatStringsK(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function ConcatStringsL(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function GetWhiteColorAlt() As System.Drawing.Color

            Return System.Drawing.Color.White
        End Function

        Friend Shared Function GetBlueColorSecond() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColorSecond() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function GetBlueColorThird() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColorThird() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function FormatObjectFour(ByVal value As Object, ByVal style As String) As String

            Return Format(value, style)
        End Function

        Friend Shared Function ConcatThreeStringsD(ByVal first As String, ByVal second As String, ByVal third As String) As String

            Return first & second & third
        End Function

        Friend Shared Function ParseDoubleValueSecond(ByVal text As String) As Double

            Return Val(text)
        End Function

        Friend Shared Function GetLightGrayColorSecond() As System.Drawing.Color

            Return System.Drawing.Color.LightGray
        End Function

        Friend Shared Function ConcatStringsM(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function ConcatStringsN(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function ConcatStringsO(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function GetWhiteColorSecond() As System.Drawing.Color

            Return System.Drawing.Color.White
        End Function

        Friend Shared Function GetBlueColorFourth() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColorFourth() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function GetBlueColorFifth() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColorFifth() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function GetBlueColorSixth() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColorSixth() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function ParseDoubleValueThird(ByVal text As String) As Double

            Return Val(text)
        End Function

        Friend Shared Function GetLightGrayColorThird() As System.Drawing.Color

            Return System.Drawing.Color.LightGray
        End Function

        Friend Shared Function ConcatStringsP(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function ConcatStringsQ(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function ConcatStringsR(ByVal first As String, ByVal second As String) As String

            Return first & second
        End Function

        Friend Shared Function GetWhiteColorThird() As System.Drawing.Color

            Return System.Drawing.Color.White
        End Function

        Friend Shared Function GetBlueColorSeventh() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColorSeventh() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function GetBlueColorEighth() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColorEighth() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function GetBlueColorNinth() As System.Drawing.Color

            Return System.Drawing.Color.Blue
        End Function

        Friend Shared Function GetRedColorNinth() As System.Drawing.Color

            Return System.Drawing.Color.Red
        End Function

        Friend Shared Function ParseDoubleValueFourth(ByVal text As String) As Double

            Return Val(text)
        End Function

        Friend Shared Function ConcatThreeStringsE(ByVal first As String, ByVal second As String, ByVal third As String) As String

            Return first & second & third
        End Function

        ''' <summary>
        ''' String.Concat joins the parts in array order and treats Nothing elements as zero-length.
        ''' A Nothing array raises ArgumentNullException.
        ''' </summary>
        Friend Shared Function ConcatStringArray(ByVal parts() As String) As String

            Return String.Concat(parts)
        End Function

        Friend Shared Function ConcatThreeStringsF(ByVal first As String, ByVal second As String, ByVal third As String) As String

            Return first & second & third
        End Function

        Friend Shared Function ConcatThreeStringsG(ByVal first As String, ByVal second As String, ByVal third As String) As String

            Return first & second & third
        End Function

        Friend Shared Function GetLightGrayColorFourth() As System.Drawing.Color

            Return System.Drawing.Color.LightGray
        End Function

        Friend Shared Function ParseDoubleValueFifth(ByVal text As String) As Double

            Return Val(text)
        End Function

        Friend Shared Function GetLightGrayColorFifth() As System.Drawing.Color

            Return System.Drawing.Color.LightGray
        End Function

        ''' <summary>
        ''' CStr follows the current culture. CStr(0.5) gives "0.5" under a period-decimal culture
        ''' but "0,5" under a comma-decimal one, and Val("0,5") reads back only 0.
        ''' </summary>
        Friend Shared Function DoubleToText(ByVal value As Double) As String

            Return CStr(value)
        End Function

        ''' <summary>
        ''' CInt rounds halves to the nearest even integer, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' Nothing becomes 0, and a value outside the Integer range raises OverflowException.
        ''' </summary>
        Friend Shared Function ObjectToInteger(ByVal value As Object) As Integer

            Return CInt(value)
        End Function
        ''' <summary>
        ''' Disposes the form in two steps and touches no directory. It releases the components
        ''' container first, then disposes the form itself in Finally, so the second step runs even
        ''' when the first throws.
        ''' </summary>
        Friend Shared Sub DrainDirectoryEntries(ByVal form As Object, ByVal disposing As Boolean)

            Try
                ' The container is handed to frm横越流式_詳細入力.τ.DisposeObject only when disposing is
                ' True and the container is not Nothing. form must be a frm横越流式_結果印刷, or the cast
                ' raises InvalidCastException before anything is released.
                If disposing AndAlso CType(form, frm横越流式_結果印刷)._components IsNot Nothing Then frm横越流式_詳細入力.τ.DisposeObject(CType(form, frm横越流式_結果印刷)._components)
            Finally
                ' Reached even when releasing the components throws, so BaseDispose still runs
                ' with the same flag.
                DisposeForm(form, disposing)
            End Try
        End Sub

        'グラフの色・筆
        Friend Shared Function SolidBrushBlue03() As System.Drawing.Brush
            ' Creates a new SolidBrush on every call, so the caller owns it and must dispose it.
            ' The same holds for VolumeTitleBrush and AreaTitleBrush.
            Return New System.Drawing.SolidBrush(GetBlueColor())
        End Function

        Friend Shared Function SolidBrushGreen03() As System.Drawing.Brush
            ' Returns the shared system brush rather than a new one, so callers must not dispose
            ' it. SubLabelBrush and ExtraBrush follow the same rule.
            Return System.Drawing.Brushes.Green
        End Function

        Friend Shared Function SubLabelBrush() As System.Drawing.Brush
            Return System.Drawing.Brushes.DimGray
        End Function

        Friend Shared Function VolumeTitleBrush() As System.Drawing.Brush
            Return New System.Drawing.SolidBrush(GetBlueColor())
        End Function

        Friend Shared Function AreaTitleBrush() As System.Drawing.Brush
            Return New System.Drawing.SolidBrush(GetRedColor())
        End Function

        Friend Shared Function ExtraBrush() As System.Drawing.Brush
            Return System.Drawing.Brushes.Green
        End Function

        Friend Shared Function DashLineColor() As System.Drawing.Color
            Return System.Drawing.Color.Gray
        End Function

        ''' <summary>
        ''' Changes the pen that is passed in, so every later line drawn with that pen uses the new
        ''' dash style until it is set again.
        ''' </summary>
        Friend Shared Sub SetPenDashStyle(ByVal pen As System.Drawing.Pen, ByVal style As System.Drawing.Drawing2D.DashStyle)
            pen.DashStyle = style
        End Sub

        '全角・半角の変換
        Friend Shared Function ConvertStringWidth(ByVal text As String, ByVal conversion As VbStrConv, ByVal localeID As Integer) As String
            ' StrConv converts between full-width and half-width forms according to conversion and
            ' localeID. With a Japanese locale ID, VbStrConv.Wide turns "ABC" into "ＡＢＣ", and
            ' VbStrConv.Narrow reverses it.
            Return StrConv(text, conversion, localeID)
        End Function

        'フォーム本体の破棄
        Friend Shared Sub DisposeForm(ByVal form As Object, ByVal disposing As Boolean)
            ' Forwards the disposing flag unchanged to the form's BaseDispose. form must be a
            ' frm横越流式_結果印刷, or the cast raises InvalidCastException.
            CType(form, frm横越流式_結果印刷).BaseDispose(disposing)
        End Sub

    End Class
End Class
