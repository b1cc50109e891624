' Builds the flow-rate report sheet: it writes a title and a legend line, draws either one pond
' graph or all pond graphs, places a logo span cell sized for that choice, then sets up the print
' page. It also defines an image cell type that stretches its value to the cell, and a Kobai/Hosei
' value pair.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ClassBO2Calc.ClsBo2AnaData
Imports BochoApp.AppGlobals

Partial Public Class frm横越流式_結果印刷
    Inherits System.Windows.Forms.Form

#Region "定数"

#End Region

#Region "PrintFlowReport"
    Private Sub PrintFlowReport(ByVal title As String)


        Dim Sheet As String
        Dim Wk As String
        Dim sx As Integer, sy As Integer

        Sheet = ""
        Wk = ""

        Call ActivateNamedSheet(title)

        sx = 1
        sy = 1
        Wk = "流出抑制評価"
        Sheet = セル位置(sx, sy)
        Call SetCellFont(Sheet, 13.0F, True)
        Call SetCellText(Sheet, Wk, "")

        ' sx steps by 2 and sy by 1, so the title, legend and graph anchors fall at (1,1), (3,2)
        ' and (5,3).
        sx = sx + 2
        sy = 2
        Wk = "【 数値：流量(m3/s) 、" & "(数値)：各池最大の放流量 、" & "｛数値}：施設無し流量 、" & " 数値=Time：Time時の流量(m3/s) 】"
        Sheet = セル位置(sx, sy)
        Call SetCellText(Sheet, Wk, "")

        sx = sx + 2

        sy = 3

        ' A single pond, or a selected pond with _activePondJ above 1, gets one graph and a
        ' 40-wide span; otherwise all ponds are drawn with a 59-wide span.
        If Bo2data.PondDansu = 1 Then
            Call DrawPondGraph()
            Sheet = セル位置(sx, sy)
            Call AddLogoSpanCell(Sheet, 40, 10)
        Else
            If _activePondJ > 1 Then
                Call DrawPondGraph()
                Sheet = セル位置(sx, sy)
                Call AddLogoSpanCell(Sheet, 40, 10)
            Else
                Call DrawAllPondGraphs()
                Sheet = セル位置(sx, sy)
                Call AddLogoSpanCell(Sheet, 59, 10)
            End If
        End If

        Call SetupPrintPage(CInt(_currentTag), 0, False)

    End Sub
#End Region

#Region "画像セル"
    Public Class CustomImageCellType
        Inherits FarPoint.Win.Spread.CellType.ImageCellType
        Public Overloads Overrides Sub PaintCell(g As Graphics, r As System.Drawing.Rectangle, appearance As FarPoint.Win.Spread.Appearance, value As Object, isSelected As Boolean, isLocked As Boolean, zoomFactor As Single)
            ' The value is cast to Image and stretched to fill r; appearance, selection and zoom
            ' are ignored.
            g.DrawImage(CType(value, Image), r)
        End Sub
    End Class
#End Region

#Region "本間式補正係数変換テーブル設定"
    Public Class ClsHonmaHosei
        Public Kobai As Integer
        Public Hosei As Double
    End Class
#End Region
End Class
