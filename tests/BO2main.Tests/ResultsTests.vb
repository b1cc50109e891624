Imports System.Windows.Forms
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data
Imports BO2main.ClassBO2Data.ClsBo2Data

''' <summary>
''' 計算結果の出力：frm横越流式_結果印刷 の読込みで池を計算し、帳票のシートを作る
''' </summary>
Public Class ResultsTests

    ' 入力の済んだ池（ハイドロファイルの池：最大 20m3/s の流入、幅 10m の河道、越流堰 50m、池 1 万 m2、オリフィス１つ）
    Private Shared Function NewJob() As ClsBo2Data
        ' The pond is marked fully entered, with attribute 1, so its inflow is the HdgData series
        ' at a step of 10. Showing the report calculates the pond and raises its status to 9.
        Dim pond As New ClsPondOneData With {.ShortName = "上流池", .PondStatus = 5, .PondZokusei = 1, .RainContinueTime = 2,
            .DamHb = 0, .DamHc = 1, .DamHWL = 3, .DamL = 50, .DamFr = 1, .DamFlowHeadFactor = 1,
            .DamFlowRatesPitch = 0.1, .DamFlowCoefficientNo = 1, .RiverCalPitch = 10, .HoryuDataNum = 1, .HdgStepTime = 10}
        ' Twelve values rise to a plateau of 20 and fall back to 0.
        pond.HdgData.AddRange({0, 5, 10, 15, 20, 20, 20, 20, 15, 10, 5, 0})
        For Each dist As Double In {0, 50}
            pond.RiverShape.Add(New ClsRiverShapeData With {.Distance = dist, .BW1 = 10, .HL1 = 5, .HR1 = 5, .KasenKobai = 1000, .SodoKeisu = 0.03})
        Next
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = -3, .WaterMenseki = 10000, .WaterVolume = 0})
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = 1, .WaterMenseki = 10000, .WaterVolume = 40000})
        pond.HoryuData.Add(New ClsHoryuInputData With {.HoryuNo = 1, .HoryuLevel = -3, .HoryuBL = 0.5, .HoryuDL = 0.5, .HoryuC1 = 0.6, .HoryuC2 = 1.8})
        ' DataStatusFlag 1 and ActivePond_J 1 let the report open pond 1.
        Dim job As New ClsBo2Data With {.JobName = "結果の案件", .CompanyName = "試験会社", .DataStatusFlag = 1, .ActivePond_J = 1}
        job.PondData.Add(pond)
        Return job
    End Function

    Private Shared Function SheetText(ByVal form As frm横越流式_結果印刷, ByVal sheetName As String) As String
        ' The sheet is matched by name, and the last match wins. An unknown name leaves it Nothing
        ' and fails on RowCount.
        Dim sheet As FarPoint.Win.Spread.SheetView = Nothing
        For i As Integer = 0 To form.fpSpread1.Sheets.Count - 1
            If form.fpSpread1.Sheets(i).SheetName = sheetName Then sheet = form.fpSpread1.Sheets(i)
        Next
        Dim text As New Text.StringBuilder
        ' Cell texts are joined row by row with "|". So "label||||value" means a label, three
        ' empty cells and then the value in the same row.
        For r As Integer = 0 To sheet.RowCount - 1
            For c As Integer = 0 To sheet.ColumnCount - 1
                text.Append(sheet.Cells(r, c).Text).Append("|")
            Next
        Next
        Return text.ToString()
    End Function

    ' 池の窓が開くのと同じく、計算結果の出力の画面を開く（計算書出力間隔 interval 分）
    Private Shared Function ShowReport(Optional ByVal interval As Integer = 30, Optional ByVal job As ClsBo2Data = Nothing) As frm横越流式_結果印刷
        ' Showing the form runs the calculation for the active pond. TempFolder is set because the
        ' preview writes its file there.
        AppGlobals.Bo2data = If(job, NewJob())
        AppGlobals.Bo2data.prnIntervalTime = interval
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.Bo2solve = New ClassBO2Calc.ClsBo2AnaData
        AppGlobals.TempFolder = IO.Path.GetTempPath()
        Dim form As New frm横越流式_結果印刷
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub 計算結果の出力は池を計算して帳票に結果を書く()
        Dim form = ShowReport()
        Try
            ' Status 9 shows the pond was calculated, and GetAnaPond returns that run.
            Assert.Equal(9, AppGlobals.Bo2data.GetPondStatus(1))
            Dim ana As ClassBO2Calc.ClsBo2AnaData.ClsAnaPondOne = ClassBO2Calc.GetAnaPond()
            Dim basis As String = SheetText(form, "計算根拠")
            Assert.Contains("結果の案件", basis)
            Assert.Contains(Format(ana.QiMax, "#0.0000"), basis)
            Assert.Contains(Format(ana.QoMax, "#0.0000"), basis)
            Assert.Contains(Format(ana.pHMax, "#0.000"), basis)
            Assert.Contains("流出抑制評価", SheetText(form, "流出抑制評価"))
            ' 印刷プレビュー：帳票を xls に書いて Excel（代用品）に渡す
            Dim xls As String = IO.Path.Combine(AppGlobals.TempFolder, "Temp$$$$.xls")
            ' The old file is deleted so that opening it below proves Button1 wrote it.
            ' FileMode.Open fails if it is missing.
            IO.File.Delete(xls)
            form.Button1.PerformClick()
            Using stream As New IO.FileStream(xls, IO.FileMode.Open, IO.FileAccess.Read)
                ' NPOI reads the xls, and the five sheet names must appear in this order.
                Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook(stream)
                Assert.Equal({"計算根拠", "流出抑制評価", "洪水調節計算結果", "水位・貯留量", "雨量・水位・流量"}, Enumerable.Range(0, book.NumberOfSheets).Select(Function(i) book.GetSheetName(i)).ToArray())
            End Using
        Finally
            form.Close()
        End Try
    End Sub

    ' 洪水調節計算結果の表：計算書出力間隔ごとの時刻、最大貯留量の前後５つと最後の時刻
    <Fact>
    Public Sub 洪水調節計算結果は出力間隔の時刻と最大貯留量の前後を並べる()
        Dim counts As New List(Of Integer)
        ' Each interval's data-row count is kept to compare them at the end.
        For Each interval As Integer In {10, 30}
            Dim form = ShowReport(interval)
            Try
                Dim records = ClassBO2Calc.GetAnaPond().AnaYokoBosaiCyosetu
                ' peak is the first record with the largest PondV.
                Dim peak As Integer = records.FindIndex(Function(r) r.PondV = records.Max(Function(m) m.PondV))
                Dim sheet = form.fpSpread1.Sheets(2)
                ' Only rows whose column 1 is numeric are data rows, and each maps to a record by
                ' its Time.
                Dim rows = Enumerable.Range(0, sheet.RowCount).Where(Function(r) IsNumeric(sheet.Cells(r, 1).Text)).ToList()
                For Each r As Integer In rows
                    Dim idx As Integer = records.FindIndex(Function(x) x.Time = CLng(sheet.Cells(r, 1).Text))
                    ' Each listed time is a multiple of the interval, lies within five records of
                    ' the peak, or is the last record.
                    Assert.True(records(idx).Time Mod interval = 0 Or Math.Abs(idx - peak) <= 5 Or idx = records.Count - 1)
                Next
                Dim peakRow As Integer = rows.Single(Function(r) CLng(sheet.Cells(r, 1).Text) = records(peak).Time)
                ' Column 9 of the peak row holds pVMax to three decimals. The same text follows
                ' 最大貯留量 and three empty cells in 計算根拠.
                Assert.Equal(Format(ClassBO2Calc.GetAnaPond().pVMax, "#0.000"), sheet.Cells(peakRow, 9).Text)
                Assert.Contains("最大貯留量||||" & sheet.Cells(peakRow, 9).Text, SheetText(form, "計算根拠"))
                Assert.Contains("洪水調節計算結果（雨量・水位・流量）グラフ", SheetText(form, "雨量・水位・流量"))
                Assert.Contains("水位・面積・貯留量", SheetText(form, "水位・貯留量"))
                counts.Add(rows.Count)
            Finally
                form.Close()
            End Try
        Next
        ' A 10-minute interval must list more rows than a 30-minute one.
        Assert.True(counts(0) > counts(1))
    End Sub

    ' 段の二つ目の池：その池だけの図（DrawPondGraph）と、その池の計算根拠
    <Fact>
    Public Sub 段の二つ目の池の計算結果の出力はその池の結果と図を出す()
        Dim job As ClsBo2Data = NewJob()
        ' The second pond comes from a separate NewJob, so it shares no lists with the first. Its
        ' series peaks at 10.
        Dim second As ClsPondOneData = NewJob().PondData(0)
        second.ShortName = "下流池"
        second.HdgData.Clear()
        second.HdgData.AddRange({0, 5, 10, 10, 5, 0})
        job.PondData.Add(second)
        ' Two ponds with ActivePond_J 2 make the report calculate and show the second pond.
        job.PondDanNum(1) = 2
        job.ActivePond_J = 2
        Dim form = ShowReport(30, job)
        Try
            Dim basis As String = SheetText(form, "計算根拠")
            Assert.Contains("下流池", basis)
            Assert.Contains("最大貯留量||||" & Format(ClassBO2Calc.GetAnaPond().pVMax, "#0.000"), basis)
            Dim graph = form.fpSpread1.Sheets.Cast(Of FarPoint.Win.Spread.SheetView)().Single(Function(s) s.SheetName = "雨量・水位・流量")
            ' Cell (3, 2) of the graph sheet must hold an Image, the drawing of this pond alone.
            Assert.IsAssignableFrom(Of Drawing.Image)(graph.Cells(3, 2).Value)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 入力の済んでいない池の計算結果の出力は断る()
        Using frm = PondWindowTests.OpenWindow()
            ' Pond 1 of a new window has not been entered. The menu item is refused with one
            ' message and no report form opens.
            Dim refused = Answering(Sub() PondWindowTests.ChooseOnPond(frm, 1, frm.計算結果の出力), Function(f) "OK")
            Assert.Contains("詳細データの入力を行ってから", refused.Single())
            Assert.Empty(Application.OpenForms.OfType(Of frm横越流式_結果印刷)())
        End Using
    End Sub
End Class
