Option Strict On
Option Explicit On

Partial Public Class classGraMod

    ''' <summary>
    ''' 文字の描画（clsPicture と clsMetafile 共通）
    ''' Pos は基準点に対する文字の位置：列 Pos Mod 3（0:左寄せ 1:中央 2:右寄せ）、行 Pos \ 3（0:下へ 1:中央 2:上へ）
    ''' </summary>
    Friend Class TextDrawer
        Friend Shared Sub Draw(ByVal g As Graphics, ByVal phX As Single, ByVal phY As Single, ByVal txt As String, ByVal fnt As Font, ByVal color As Brush, ByVal Pos As Integer, ByVal Rot As Single, Optional ByVal vertical As Boolean = False)
            Dim fmt As New StringFormat()
            If vertical Then fmt.FormatFlags = StringFormatFlags.DirectionVertical
            Dim size As SizeF = g.MeasureString(txt, fnt, PointF.Empty, fmt)
            ' Pos Mod 3 shifts the text left by 0, half, or all of its width. For example, Pos = 5
            ' gives column 2 (right-aligned) and row 1 (vertically centred).
            Dim dx As Single = -size.Width * (Pos Mod 3) / 2
            ' Pos \ 3 shifts the text up by 0, half, or all of its height. Row 0 leaves the text
            ' hanging below the point, because y grows downward in GDI+.
            Dim dy As Single = -size.Height * (Pos \ 3) / 2
            ' Saving and restoring the graphics state keeps the translate and rotate from
            ' affecting later drawing on the same Graphics.
            Dim state As Drawing2D.GraphicsState = g.Save()
            g.TranslateTransform(phX, phY)
            ' GDI+ rotates clockwise on a y-down surface, so negating Rot makes a positive angle
            ' turn the text counter-clockwise. The alignment offsets are applied after the
            ' rotation, so they turn with the text.
            g.RotateTransform(-Rot)
            g.DrawString(txt, fnt, color, dx, dy, fmt)
            g.Restore(state)
        End Sub

        '単位の m2, m3 を上付きにする
        Friend Shared Function UnitText(ByVal txt As String) As String
            ' Every occurrence is replaced, so "m3/s" becomes "m³/s", and so does any "m2" or "m3"
            ' inside other text.
            Return txt.Replace("m2", "m²").Replace("m3", "m³")
        End Function
    End Class

    Friend Class PictureCanvasHelper
        Friend Shared Sub DrawText(ByVal pic As clsPicture, ByVal x1 As Double, ByVal y1 As Double, ByVal txt As String, ByVal High As Single, ByVal Pos As Integer, ByVal Rot As Single)
            With pic
                Dim fnt As New Font(._Font.FontFamily, High)
                ' World coordinates become pixels: x is offset by _Xmin and divided by _Xscale,
                ' and y is flipped so it grows upward. For example, with _Ymin = 0, _Yscale = 0.5
                ' and _Height = 200, y1 = 20 maps to 160.
                TextDrawer.Draw(._Graph, CSng((x1 - ._Xmin) / ._Xscale), CSng(._Height - (y1 - ._Ymin) / ._Yscale), txt, fnt, ._Color, Pos, Rot)
            End With
        End Sub

        Friend Shared Sub DrawUnitText(ByVal pic As clsPicture, ByVal x1 As Double, ByVal y1 As Double, ByVal txt As String, ByVal High As Single, ByVal Pos As Integer)
            DrawText(pic, x1, y1, TextDrawer.UnitText(txt), High, Pos, 0)
        End Sub
    End Class

    Friend Class MetafileCanvasHelper
        Friend Shared Sub DrawText(ByVal meta As clsMetafile, ByVal x1 As Double, ByVal y1 As Double, ByVal txt As String, ByVal High As Single, ByVal Pos As Integer, ByVal Rot As Single, Optional ByVal vertical As Boolean = False)
            With meta
                ' Unlike the picture version, the metafile version multiplies the point size by
                ' FontScale.
                Dim fnt As New Font(._Font.FontFamily, High * .FontScale)
                TextDrawer.Draw(._Graph, CSng((x1 - ._Xmin) / ._Xscale), CSng(._Height - (y1 - ._Ymin) / ._Yscale), txt, fnt, ._Color, Pos, Rot, vertical)
            End With
        End Sub

        '縦書き
        Friend Shared Sub DrawRotatedText(ByVal meta As clsMetafile, ByVal x1 As Double, ByVal y1 As Double, ByVal txt As String, ByVal High As Single, ByVal Pos As Integer, ByVal Rot As Single)
            DrawText(meta, x1, y1, txt, High, Pos, Rot, True)
        End Sub

        Friend Shared Sub DrawUnitText(ByVal meta As clsMetafile, ByVal x1 As Double, ByVal y1 As Double, ByVal txt As String, ByVal High As Single, ByVal Pos As Integer)
            DrawText(meta, x1, y1, TextDrawer.UnitText(txt), High, Pos, 0)
        End Sub
    End Class

    Friend Class ImageHelper
        ''' <summary>
        ''' 降雨強度式を図（MetaFileName）に描く：TypeNo は式の形（0:a/(t^n+b) 1:a/(t+b)^n 2:a/(√t+b)^n 3:a(b/t)^n）、SikiNo は 1 式目か 2 式目か
        ''' </summary>
        Friend Shared Sub DrawRainfallIntensityFormula(ByVal gra As classGraMod, ByVal pond As BO2main.ClassBO2Data.ClsBo2Data.ClsPondOneData, ByVal TypeNo As Integer, ByVal SikiNo As Integer)
            Dim a, b, n, m As Double
            If SikiNo = 2 Then
                a = pond.a2 : b = pond.b2 : n = pond.n2 : m = pond.m2
            Else
                a = pond.a1 : b = pond.b1 : n = pond.n1 : m = pond.m1
            End If
            ' The exponent shows n alone when m is 0 or 1, otherwise as n/m. For example, n = 0.5
            ' and m = 2 give "0.5/2". Values are formatted to at most three decimals.
            Dim k As String = Format(n, "0.###") & If(m = 0 OrElse m = 1, "", "/" & Format(m, "0.###"))
            Dim formula As String
            ' TypeNo 0 and any unlisted value fall through to the a/(t^k + b) form.
            Select Case TypeNo
                Case 1
                    formula = "r = " & Format(a, "0.###") & " / (t + " & Format(b, "0.###") & ")^(" & k & ")"
                Case 2
                    formula = "r = " & Format(a, "0.###") & " / (√t + " & Format(b, "0.###") & ")^(" & k & ")"
                Case 3
                    formula = "r = " & Format(a, "0.###") & " × (" & Format(b, "0.###") & " / t)^(" & k & ")"
                Case Else
                    formula = "r = " & Format(a, "0.###") & " / (t^(" & k & ") + " & Format(b, "0.###") & ")"
            End Select
            Dim meta As New clsMetafile
            meta.SetPicture(300, 30)
            ' Pos 3 is row 1, column 0, so the formula is left-aligned and vertically centred on
            ' the point.
            meta.Text(10, meta._Height / 2, formula, 10.5, 3)
            meta.DisposePicture()
        End Sub
    End Class
End Class
