Partial Public Class frm横越流式_結果印刷

    '静岡県土地利用事業の計算書（簡便計算・静岡県方式）
    Private Sub PrintKanbenDetail()
        ' In PrintKanbenReport this is reached only for method 1, which keeps this sheet and
        ' removes the others.
        ActivateNamedSheet("静岡県土地利用事業")
        SetCellTextAt(1, 1, "【 静岡県土地利用事業に伴う調節池の容量計算 】")
        SetCellFontAt(1, 1, 12, True)
        ' This uses the same label/value/unit layout as the spillway conditions, in columns 1, 5
        ' and 6. The eighteen items fill rows 3–20.
        Dim row As Integer = 3
        With _anaKanbenShizuoka
            ' The value text is right-aligned explicitly. A blank unit such as the one for α is
            ' passed with no alignment, and empty text leaves the cell's existing alignment. For
            ' example, "#0.0000" turns 0.12345 into "0.1235".
            For Each item As String() In New String()() {
                    New String() {"降雨強度 r1", Format(.r1, "#0.00"), "(mm/hr)"},
                    New String() {"降雨強度 r50", Format(.r50, "#0.00"), "(mm/hr)"},
                    New String() {"降雨強度 r100", Format(.r100, "#0.00"), "(mm/hr)"},
                    New String() {"開発前の流量 Q1", Format(.Q1, "#0.0000"), "(m3/s)"},
                    New String() {"開発後の流量 Q2", Format(.Q2, "#0.0000"), "(m3/s)"},
                    New String() {"許容放流量 Qc", Format(.Qc, "#0.0000"), "(m3/s)"},
                    New String() {"許容放流量の降雨強度 rc", Format(.rc, "#0.00"), "(mm/hr)"},
                    New String() {"係数 α", Format(.af, "#0.00"), ""},
                    New String() {"容量 V1", Format(.V1, "#0.000"), "(m3)"},
                    New String() {"容量 V2", Format(.V2, "#0.000"), "(m3)"},
                    New String() {"必要調節容量 V", Format(.V, "#0.000"), "(m3)"},
                    New String() {"オリフィス断面 A", Format(.Ori_A, "#0.0000"), "(m2)"},
                    New String() {"オリフィス幅 B", Format(.Ori_B, "#0.000"), "(m)"},
                    New String() {"オリフィス径 D", Format(.Ori_D, "#0.000"), "(m)"},
                    New String() {"洪水吐の流量 Q", Format(.Dam_Q, "#0.0000"), "(m3/s)"},
                    New String() {"洪水吐の越流水深 h", Format(.Dam_h, "#0.000"), "(m)"},
                    New String() {"放流管の管径", Format(.Dam_HoryuD, "#0.000"), "(m)"},
                    New String() {"排水時間", Format(.Pond_Time, "#0.0"), "(hr)"}}
                SetCellTextAt(row, 1, item(0))
                SetCellTextAt(row, 5, item(1), "R")
                SetCellTextAt(row, 6, item(2))
                row += 1
            Next
        End With
        ' Unlike the spillway body, the sheet's RowCount is not adjusted here. This call protects
        ' the sheet again, so it must stay last.
        SetupPrintPage(CInt(_currentTag), 0)
    End Sub

End Class
