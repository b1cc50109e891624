Partial Public Class frm横越流式_結果印刷

    '洪水到達時間 T = 流入時間 t1 + 流下時間 t2（区間ごとの L / V の和）
    Private Sub PrintKozuiTotatuBody()
        ' Writes on the named sheet. The title is on row 1, the basin and point names on rows 3
        ' and 4, and t1 on row 6. Each later section moves row down from there.
        ActivateNamedSheet("洪水到達時間")
        SetCellTextAt(1, 1, "【 洪水到達時間の計算 】")
        SetCellFontAt(1, 1, 12, True)
        Dim row As Integer = 3
        With _kozuiTotatuData
            SetCellTextAt(row, 1, "流域名")
            SetCellTextAt(row, 3, .Title)
            SetCellTextAt(row + 1, 1, "地点名")
            SetCellTextAt(row + 1, 3, .PointName)
            row += 3
            SetCellTextAt(row, 1, "流入時間 t1")
            SetCellTextAt(row, 5, Format(.InflowTime, "#0.00"), "R")
            SetCellTextAt(row, 6, "(分)")
            row += 2
            If .RyusokuMode = 1 Then
                SetCellTextAt(row, 1, "流下区間（マニング式　V = 1/n・R^(2/3)・I^(1/2)）")
                row = PrintKozuiTotatuKukan(row + 1, .ManningKukan, {"n", "I", "R(m)"}, Function(k) New String() {Format(k.n, "0.000"), Format(k.I, "0.00000"), Format(k.R, "#0.000")})
            Else
                SetCellTextAt(row, 1, "流下区間（流速は入力値）")
                row = PrintKozuiTotatuKukan(row + 1, .Kukan, {}, Function(k) New String() {})
            End If
            ' The Kraven section prints W for three slope bands on one row, then its own reach
            ' table with H and I.
            If .KravenFlag Then
                SetCellTextAt(row + 1, 1, "自然河道区間（クラーヘン式　I = H / L）")
                SetCellTextAt(row + 2, 1, "W (m/s)")
                Dim w() As String = {"I≧1/100", Format(.KravenW1, "#0.00"), "≧1/200", Format(.KravenW2, "#0.00"), "<1/200", Format(.KravenW3, "#0.00")}
                For c As Integer = 0 To w.Length - 1
                    SetCellTextAt(row + 2, c + 2, w(c), "R")
                Next
                row = PrintKozuiTotatuKukan(row + 3, .KravenKukan, {"H(m)", "I"}, Function(k) New String() {Format(k.H, "#0.00"), Format(k.I, "0.00000")})
            End If
            row += 1
            SetCellTextAt(row, 1, "流下時間 t2 = Σt / 60")
            SetCellTextAt(row, 5, Format(.RyukaTime, "#0.00"), "R")
            SetCellTextAt(row, 6, "(分)")
            row += 2
            SetCellTextAt(row, 1, "洪水到達時間 T = t1 + t2")
            SetCellTextAt(row, 5, Format(.TotatuTime, "#0.00"), "R")
            SetCellTextAt(row, 6, "(分)")
            SetCellFontAt(row, 1, 11, True)
            SetCellFontAt(row, 5, 11, True)
        End With
        ' RowCount only grows, so that every row written is part of the sheet.
        _sheet.RowCount = Math.Max(_sheet.RowCount, row + 1)
        SetupPrintPage(CInt(_currentTag), 0)
    End Sub

    '区間の表（区間名, L, 方法ごとの項目 items とその値 itemValues, V, t）を row 行から書き、次の行を返す
    Private Function PrintKozuiTotatuKukan(ByVal row As Integer, ByVal kukan As List(Of ClassBO2Data.ClsBo2Data.ClsKozuiTotatuData.ClsKukan), ByVal items() As String, ByVal itemValues As Func(Of ClassBO2Data.ClsBo2Data.ClsKozuiTotatuData.ClsKukan, String())) As Integer
        ' The columns start at column 1. For example, the Manning table has 7 headers in columns 1
        ' to 7: 区間名, L(m), n, I, R(m), V(m/s) and t(秒).
        Dim header As New List(Of String) From {"区間名", "L(m)"}
        header.AddRange(items)
        header.AddRange({"V(m/s)", "t(秒)"})
        For col As Integer = 0 To header.Count - 1
            SetCellTextAt(row, col + 1, header(col), "C")
        Next
        For Each k As ClassBO2Data.ClsBo2Data.ClsKozuiTotatuData.ClsKukan In kukan
            row += 1
            Dim values As New List(Of String) From {k.Name, Format(k.L, "#0.0")}
            values.AddRange(itemValues(k))
            values.AddRange({Format(k.V, "#0.00"), Format(k.T, "#0.0")})
            For col As Integer = 0 To values.Count - 1
                ' Reach names are left-aligned and all numbers are right-aligned.
                SetCellTextAt(row, col + 1, values(col), If(col = 0, "L", "R"))
            Next
        Next
        ' The row after the last reach is returned. An empty list gives the row just below the
        ' header.
        Return row + 1
    End Function

End Class
