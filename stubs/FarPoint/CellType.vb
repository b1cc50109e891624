' Stands in for the commercial FarPoint Spread grid: a working replacement with only the members this program calls.
' FarPoint.Win.Spread.CellType: how a cell's value is shown (text, number, image). The grid paints every cell
' through its cell type's PaintCell.
Imports FarPoint.Win

Namespace FarPoint.Win.Spread.CellType

    Public Enum CharacterSet
        AllCharacters
        Ascii
        Numeric
    End Enum

    Public Interface ICellType
        Sub PaintCell(g As Graphics, r As Rectangle, appearance As Appearance, value As Object, isSelected As Boolean, isLocked As Boolean, zoomFactor As Single)
    End Interface

    Public Class TextCellType
        Implements ICellType
        ''' <summary>
        ''' CharacterSet is only stored and limits nothing here, while FarPoint's TextCellType
        ''' restricts what the cell editor accepts to the chosen set.
        ''' </summary>
        Public Property CharacterSet As CharacterSet
        Public Property ShrinkToFit As Boolean
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean

        Public Overridable Sub PaintCell(g As Graphics, r As Rectangle, appearance As Appearance, value As Object, isSelected As Boolean, isLocked As Boolean, zoomFactor As Single) Implements ICellType.PaintCell
            DrawText(g, r, appearance, FormatValue(Me, value), IsNumber(value), WordWrap OrElse Multiline, ShrinkToFit)
        End Sub

        ' 値の表示文字列（セルの Text）
        Friend Shared Function FormatValue(ct As ICellType, value As Object) As String
            If value Is Nothing OrElse TypeOf value Is Image Then Return ""
            If TypeOf ct Is NumberCellType Then Return DirectCast(ct, NumberCellType).Format(value)
            Return Convert.ToString(value)
        End Function

        Friend Shared Function IsNumber(value As Object) As Boolean
            Return value IsNot Nothing AndAlso Not TypeOf value Is String AndAlso Not TypeOf value Is Boolean AndAlso IsNumeric(value)
        End Function

        Friend Shared Sub DrawText(g As Graphics, r As Rectangle, ap As Appearance, text As String, numeric As Boolean, wrap As Boolean, shrink As Boolean)
            If text = "" Then Return
            Dim align = ap.HorizontalAlignment
            If align = CellHorizontalAlignment.General Then align = If(numeric, CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
            Using sf As New StringFormat
                sf.Alignment = If(align = CellHorizontalAlignment.Center, StringAlignment.Center, If(align = CellHorizontalAlignment.Right, StringAlignment.Far, StringAlignment.Near))
                sf.LineAlignment = StringAlignment.Center
                If Not wrap Then sf.FormatFlags = StringFormatFlags.NoWrap
                Dim f = ap.Font
                Dim w = g.MeasureString(text, f).Width
                If shrink AndAlso w > r.Width - 2 AndAlso r.Width > 4 Then f = New Font(f.FontFamily, Math.Max(1.0F, f.Size * (r.Width - 2) / w), f.Style, f.Unit)
                Using b As New SolidBrush(ap.ForeColor)
                    g.DrawString(text, f, b, New RectangleF(r.X + 1, r.Y, r.Width - 2, r.Height), sf)
                End Using
                If f IsNot ap.Font Then f.Dispose()
            End Using
        End Sub
    End Class

    Public Class NumberCellType
        Implements ICellType
        Public Property DecimalPlaces As Integer = 2
        Public Property ShowSeparator As Boolean

        Public Overridable Sub PaintCell(g As Graphics, r As Rectangle, appearance As Appearance, value As Object, isSelected As Boolean, isLocked As Boolean, zoomFactor As Single) Implements ICellType.PaintCell
            Dim d As Double
            TextCellType.DrawText(g, r, appearance, Format(value), TryNumber(value, d), False, False)
        End Sub

        ' 数値（または数値の文字列）を小数桁・桁区切りに従って表示する
        Friend Function Format(value As Object) As String
            Dim d As Double
            If Not TryNumber(value, d) Then Return If(TypeOf value Is Image, "", Convert.ToString(value))
            Return d.ToString(If(ShowSeparator, "N", "F") & Math.Max(0, DecimalPlaces).ToString())
        End Function

        Friend Shared Function TryNumber(value As Object, ByRef d As Double) As Boolean
            If TypeOf value Is String Then Return Double.TryParse(CStr(value), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d)
            If Not TextCellType.IsNumber(value) Then Return False
            d = Convert.ToDouble(value)
            Return True
        End Function
    End Class

    Public Class ImageCellType
        Implements ICellType
        Public Property Style As RenderStyle

        ' Normal: 原寸で左上から, Stretch: セルいっぱいに, StretchAndScale: 縦横比を保ってセルに収め中央に
        Public Overridable Sub PaintCell(ByVal g As Graphics, ByVal r As Rectangle, ByVal appearance As FarPoint.Win.Spread.Appearance, ByVal value As Object, ByVal isSelected As Boolean, ByVal isLocked As Boolean, ByVal zoomFactor As Single) Implements ICellType.PaintCell
            Dim img = TryCast(value, Image)
            If img Is Nothing OrElse img.Width <= 0 OrElse img.Height <= 0 Then Return
            Select Case Style
                Case RenderStyle.Normal
                    g.DrawImage(img, New Rectangle(r.X, r.Y, CInt(img.Width * zoomFactor), CInt(img.Height * zoomFactor)))
                Case RenderStyle.Stretch
                    g.DrawImage(img, r)
                Case Else
                    Dim k = Math.Min(r.Width / img.Width, r.Height / img.Height)
                    Dim w = CInt(img.Width * k), h = CInt(img.Height * k)
                    g.DrawImage(img, New Rectangle(r.X + (r.Width - w) \ 2, r.Y + (r.Height - h) \ 2, w, h))
            End Select
        End Sub
    End Class

End Namespace
