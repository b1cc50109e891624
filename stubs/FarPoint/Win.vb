' Stands in for the commercial FarPoint Spread grid: a working replacement with only the members this program calls.
' FarPoint.Win: borders, image render style and the XML copy of a sheet.
Imports System.Globalization
Imports System.Xml.Linq
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win

    Public Enum ComplexBorderSideStyle
        ThinLine
    End Enum

    Public Enum RenderStyle
        Normal
        Stretch
        StretchAndScale
    End Enum

    Public Class ComplexBorderSide
        Public ReadOnly Property Style As ComplexBorderSideStyle
        Public Sub New(style As ComplexBorderSideStyle)
            Me.Style = style
        End Sub
    End Class

    ' 辺が Nothing のところは線なし
    Public Class ComplexBorder
        Public ReadOnly Property Left As ComplexBorderSide
        Public ReadOnly Property Top As ComplexBorderSide
        Public ReadOnly Property Right As ComplexBorderSide
        Public ReadOnly Property Bottom As ComplexBorderSide
        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
        ' 新しい辺のあるところだけ置き換えた枠線
        Friend Function Merge(l As ComplexBorderSide, t As ComplexBorderSide, r As ComplexBorderSide, b As ComplexBorderSide) As ComplexBorder
            Return New ComplexBorder(If(l, Left), If(t, Top), If(r, Right), If(b, Bottom))
        End Function
    End Class

    ' シートを独自形式の XML に書き出し、読み戻す（シートの複製に使う）
    Public Class Serializer
        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Public Shared Function GetObjectXml(obj As Object, name As String) As String
            ' Only a SheetView is accepted here, and any other object fails this cast, whereas the
            ' library's serializer also takes other serializable Spread objects.
            Dim sh = DirectCast(obj, SheetView)
            Dim x As New XElement(name,
                New XAttribute("SheetName", If(sh.SheetName, "")), New XAttribute("RowCount", sh.RowCount),
                New XAttribute("ColumnCount", sh.ColumnCount), New XAttribute("Protect", sh.Protect),
                New XAttribute("ActiveRow", sh.ActiveRow), New XAttribute("ActiveColumn", sh.ActiveColumn),
                New XAttribute("HGrid", sh.HorizontalGridLine.Type), New XAttribute("VGrid", sh.VerticalGridLine.Type))
            Dim pi = Props("PrintInfo", sh.PrintInfo)
            If sh.PrintInfo.SmartPrintRules IsNot Nothing Then
                For Each rule In sh.PrintInfo.SmartPrintRules
                    pi.Add(Props("Rule", rule))
                Next
            End If
            x.Add(pi)
            For Each kv In sh.Heights
                x.Add(New XElement("Height", New XAttribute("i", kv.Key), New XAttribute("v", kv.Value.ToString(Inv))))
            Next
            For Each kv In sh.Widths
                x.Add(New XElement("Width", New XAttribute("i", kv.Key), New XAttribute("v", kv.Value.ToString(Inv))))
            Next
            For Each kv In sh.PageBreaks
                x.Add(New XElement("Break", New XAttribute("i", kv.Key)))
            Next
            For Each sp In sh.Spans
                x.Add(New XElement("Span", New XAttribute("r", sp.Row), New XAttribute("c", sp.Column), New XAttribute("rc", sp.RowCount), New XAttribute("cc", sp.ColumnCount)))
            Next
            For Each row In sh.Data
                For Each kv In row.Value
                    x.Add(CellXml(row.Key, kv.Key, kv.Value))
                Next
            Next
            Return x.ToString()
        End Function

        Public Shared Function LoadObjectXml(type As System.Type, xml As String, name As String) As Object
            ' Any type that is not a SheetView is refused, while the library can also load other
            ' serializable Spread objects from their XML.
            If Not GetType(SheetView).IsAssignableFrom(type) Then Throw New NotSupportedException(type.FullName)
            Dim x = XElement.Parse(xml)
            If x.Name.LocalName <> name Then Throw New ArgumentException("XML の名前が違います: " & x.Name.LocalName)
            Dim sh = DirectCast(Activator.CreateInstance(type), SheetView)
            sh.SheetName = x.@SheetName
            sh.RowCount = CInt(x.@RowCount) : sh.ColumnCount = CInt(x.@ColumnCount)
            sh.Protect = CBool(x.@Protect)
            sh.ActiveRow = CInt(x.@ActiveRow) : sh.ActiveColumn = CInt(x.@ActiveColumn)
            sh.HorizontalGridLine = New GridLine(CType([Enum].Parse(GetType(GridLineType), x.@HGrid), GridLineType))
            sh.VerticalGridLine = New GridLine(CType([Enum].Parse(GetType(GridLineType), x.@VGrid), GridLineType))
            Dim pi = x.Element("PrintInfo")
            sh.PrintInfo = DirectCast(FromProps(pi), PrintInfo)
            If pi.Elements("Rule").Any() Then
                sh.PrintInfo.SmartPrintRules = New SmartPrintRulesCollection
                For Each r In pi.Elements("Rule")
                    sh.PrintInfo.SmartPrintRules.Add(DirectCast(FromProps(r), SmartPrintRule))
                Next
            End If
            For Each e In x.Elements("Height") : sh.Heights(CInt(e.@i)) = Single.Parse(e.@v, Inv) : Next
            For Each e In x.Elements("Width") : sh.Widths(CInt(e.@i)) = Single.Parse(e.@v, Inv) : Next
            For Each e In x.Elements("Break") : sh.PageBreaks(CInt(e.@i)) = True : Next
            For Each e In x.Elements("Span")
                sh.Spans.Add(New CellRange(CInt(e.@r), CInt(e.@c), CInt(e.@rc), CInt(e.@cc)))
            Next
            For Each e In x.Elements("Cell")
                Dim d = sh.GetData(CInt(e.@r), CInt(e.@c), True)
                If e.@vt = "img" Then
                    d.Value = Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(e.@v)))
                ElseIf e.@vt IsNot Nothing Then
                    d.Value = Convert.ChangeType(e.@v, CType([Enum].Parse(GetType(TypeCode), e.@vt), TypeCode), Inv)
                End If
                If e.@back IsNot Nothing Then d.BackColor = Color.FromArgb(Integer.Parse(e.@back, NumberStyles.HexNumber))
                If e.@fore IsNot Nothing Then d.ForeColor = Color.FromArgb(Integer.Parse(e.@fore, NumberStyles.HexNumber))
                If e.@font IsNot Nothing Then
                    Dim f = e.@font.Split("|"c)
                    d.Font = New Font(f(0), Single.Parse(f(1), Inv), CType(CInt(f(2)), FontStyle), CType(CInt(f(3)), GraphicsUnit), CByte(f(4)))
                End If
                If e.@align IsNot Nothing Then d.HorizontalAlignment = CType([Enum].Parse(GetType(CellHorizontalAlignment), e.@align), CellHorizontalAlignment)
                Dim b = e.@border
                If b IsNot Nothing Then
                    Dim s(3) As ComplexBorderSide
                    For i = 0 To 3
                        If b(i) <> "-"c Then s(i) = New ComplexBorderSide(CType(CInt(b(i).ToString()), ComplexBorderSideStyle))
                    Next
                    d.Border = New ComplexBorder(s(0), s(1), s(2), s(3))
                End If
                If e.Element("Type") IsNot Nothing Then d.CellType = DirectCast(FromProps(e.Element("Type")), ICellType)
            Next
            Return sh
        End Function

        Private Shared Function CellXml(r As Integer, c As Integer, d As CellData) As XElement
            Dim e As New XElement("Cell", New XAttribute("r", r), New XAttribute("c", c))
            If TypeOf d.Value Is Image Then
                e.Add(New XAttribute("vt", "img"), New XAttribute("v", Convert.ToBase64String(SheetView.PngBytes(DirectCast(d.Value, Image)))))
            ElseIf d.Value IsNot Nothing Then
                e.Add(New XAttribute("vt", Type.GetTypeCode(d.Value.GetType()).ToString()), New XAttribute("v", Convert.ToString(d.Value, Inv)))
            End If
            If Not d.BackColor.IsEmpty Then e.Add(New XAttribute("back", d.BackColor.ToArgb().ToString("X8")))
            If Not d.ForeColor.IsEmpty Then e.Add(New XAttribute("fore", d.ForeColor.ToArgb().ToString("X8")))
            If d.Font IsNot Nothing Then
                e.Add(New XAttribute("font", String.Join("|", d.Font.Name, d.Font.Size.ToString(Inv), CInt(d.Font.Style), CInt(d.Font.Unit), d.Font.GdiCharSet)))
            End If
            If d.HorizontalAlignment <> CellHorizontalAlignment.General Then e.Add(New XAttribute("align", d.HorizontalAlignment))
            If d.Border IsNot Nothing Then
                Dim s = ""
                For Each side In {d.Border.Left, d.Border.Top, d.Border.Right, d.Border.Bottom}
                    s &= If(side Is Nothing, "-", CInt(side.Style).ToString())
                Next
                e.Add(New XAttribute("border", s))
            End If
            If d.CellType IsNot Nothing Then e.Add(Props("Type", d.CellType))
            Return e
        End Function

        ' 単純な型の読み書きできるプロパティを属性に
        Private Shared Function Props(name As String, obj As Object) As XElement
            Dim e As New XElement(name, New XAttribute("type", obj.GetType().AssemblyQualifiedName))
            For Each p In obj.GetType().GetProperties()
                ' Only read-write properties of primitive, enum or string type are written, so a
                ' cell type or smart-print rule comes back without its other properties; the
                ' library writes cell types out in full.
                If p.CanRead AndAlso p.CanWrite AndAlso Simple(p.PropertyType) Then
                    e.Add(New XAttribute(p.Name, Convert.ToString(p.GetValue(obj), Inv)))
                End If
            Next
            Return e
        End Function

        Private Shared Function FromProps(e As XElement) As Object
            Dim t = Type.GetType(e.@type, True)
            Dim obj = If(t.GetConstructor(Type.EmptyTypes) IsNot Nothing, Activator.CreateInstance(t),
                         Runtime.Serialization.FormatterServices.GetUninitializedObject(t))
            For Each p In t.GetProperties()
                Dim a = e.Attribute(p.Name)
                If a IsNot Nothing AndAlso p.CanWrite AndAlso Simple(p.PropertyType) Then
                    p.SetValue(obj, If(p.PropertyType.IsEnum, [Enum].Parse(p.PropertyType, a.Value), Convert.ChangeType(a.Value, p.PropertyType, Inv)))
                End If
            Next
            Return obj
        End Function

        Private Shared Function Simple(t As Type) As Boolean
            Return t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String)
        End Function
    End Class

End Namespace
