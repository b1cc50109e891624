Partial Public Class frm横越流式_結果印刷

    '洪水吐（矩形）
    Private Sub PrintKozuiBakiKukei()
        ' The rectangle, trapezoid, drain-tower and weir printers all share the body below and
        ' differ only in the sheet name and title. The sheet name must match a sheet in fpSpread1.
        ' If it does not, ActivateNamedSheet shows a message and the writes land on whichever
        ' sheet was active before.
        PrintKozuiBakiBody("矩形形状", "洪水吐の断面検討（矩形）")
    End Sub

    '洪水吐（台形）
    Private Sub PrintKozuiBakiDaikei()
        PrintKozuiBakiBody("台形形状", "洪水吐の断面検討（台形）")
    End Sub

    '洪水吐（排水塔）
    Private Sub PrintKozuiBakiHaisuito()
        PrintKozuiBakiBody("排水塔形式", "洪水吐の断面検討（排水塔形式）")
    End Sub

    '越流堰の幅・水深
    Private Sub PrintEturyuSekiBody()
        ' The weir goes through the same body, so its flow coefficient C and slope m rows are
        ' still chosen by the KozuibakiKeijyo held in the copied weir data.
        PrintKozuiBakiBody("越流堰", "越流堰の幅・水深の検討")
    End Sub

    '設計条件と、幅ごとの越流水深・水位・余裕高の判定
    Private Sub PrintKozuiBakiBody(ByVal sheetName As String, ByVal title As String)
        ActivateNamedSheet(sheetName)
        SetCellTextAt(1, 1, "【 " & title & " 】")
        SetCellFontAt(1, 1, 12, True)
        ' Cells are 0-based, so the title sits in B2 and the first condition goes on the fourth
        ' sheet row. Each row puts the label in column 1, the value in column 5 and the unit in
        ' column 6.
        Dim row As Integer = 3
        With _kozuibakiData
            ' Rainfall intensity uses the calculated value when KouuKyodoInpMode is 0 and the
            ' entered value otherwise. C is picked by indexing a four-element array with
            ' KozuibakiKeijyo, so that value must be 0–3. Slope m is printed only for shape 1.
            For Each item As String() In New String()() {
                    New String() {"天端高", Format(.TopAltitude, "#0.000"), "(m)"},
                    New String() {"HWL", Format(.HWL, "#0.000"), "(m)"},
                    New String() {"必要余裕高", Format(.MarginHeight, "#0.000"), "(m)"},
                    New String() {"流域面積", Format(.ShoriKuiki_AllMenseki, "#0.000"), "(ha)"},
                    New String() {"流出係数", Format(.ShoriKuiki_AllExtKeisu, "#0.00"), ""},
                    New String() {"洪水到達時間", Format(.KozuiArrivalTime, "#0.0"), "(分)"},
                    New String() {"降雨強度", Format(If(.KouuKyodoInpMode = 0, .KouuKyodoCal, .KouuKyodoInp), "#0.00"), "(mm/h)"},
                    New String() {"降雨強度の割増し", Format(.KouuKyodoBai, "#0.00"), ""},
                    New String() {"流量の割増し", Format(.Qbai, "#0.00"), ""},
                    New String() {"設計流量 Q", Format(frmその他_洪水吐計算.設計流量(_kozuibakiData), "#0.000"), "(m3/s)"},
                    New String() {"流量係数 C", Format({.FlowCoefficientC0, .FlowCoefficientC1, .FlowCoefficientC2, .FlowCoefficientC3}(.KozuibakiKeijyo), "#0.000"), ""},
                    New String() {"法勾配 m", If(.KozuibakiKeijyo = 1, Format(.KobaiM2, "#0.00"), "－"), ""}}
                SetCellTextAt(row, 1, item(0))
                SetCellTextAt(row, 5, item(1), "R")
                SetCellTextAt(row, 6, item(2))
                row += 1
            Next
        End With
        ' The twelve condition rows fill rows 3–14, which leaves row at 15. This step skips one
        ' blank row, so the header goes on row 16.
        row += 1
        Dim header() As String = {"幅 L(m)", "B1(m)", "B2(m)", "越流水深 H(m)", "水位(m)", "余裕高(m)", "判定"}
        For col As Integer = 0 To header.Length - 1
            SetCellTextAt(row, col + 1, header(col), "C")
        Next
        ' Row is advanced before each write, so results start directly under the header. An empty
        ' list prints the header alone.
        For Each ana As ClassBO2Calc.ClsBo2AnaData.ClsAnaKozuiBakiData In _anaKozuiBakiList
            row += 1
            SetCellTextAt(row, 1, Format(ana.L, "#0.00"), "R")
            SetCellTextAt(row, 2, Format(ana.B1, "#0.00"), "R")
            SetCellTextAt(row, 3, Format(ana.B2, "#0.00"), "R")
            SetCellTextAt(row, 4, Format(ana.H, "#0.000"), "R")
            SetCellTextAt(row, 5, Format(ana.elH, "#0.000"), "R")
            SetCellTextAt(row, 6, Format(ana.MarginH, "#0.000"), "R")
            SetCellTextAt(row, 7, If(ana.Hantei, "OK", "NG"), "C")
        Next
        ' Row is a 0-based index, so the row count becomes row+1 to include the last line written.
        ' The count is only ever grown.
        _sheet.RowCount = Math.Max(_sheet.RowCount, row + 1)
        ' A page start of 0 clears the page-number footer. Page setup protects the sheet again, so
        ' it has to come after all writes.
        SetupPrintPage(CInt(_currentTag), 0)
    End Sub

End Class
