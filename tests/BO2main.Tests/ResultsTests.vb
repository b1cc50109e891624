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
        Dim pond As New ClsPondOneData With {.ShortName = "上流池", .PondStatus = 5, .PondZokusei = 1, .RainContinueTime = 2,
            .DamHb = 0, .DamHc = 1, .DamHWL = 3, .DamL = 50, .DamFr = 1, .DamFlowHeadFactor = 1,
            .DamFlowRatesPitch = 0.1, .DamFlowCoefficientNo = 1, .RiverCalPitch = 10, .HoryuDataNum = 1, .HdgStepTime = 10}
        pond.HdgData.AddRange({0, 5, 10, 15, 20, 20, 20, 20, 15, 10, 5, 0})
        For Each dist As Double In {0, 50}
            pond.RiverShape.Add(New ClsRiverShapeData With {.Distance = dist, .BW1 = 10, .HL1 = 5, .HR1 = 5, .KasenKobai = 1000, .SodoKeisu = 0.03})
        Next
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = -3, .WaterMenseki = 10000, .WaterVolume = 0})
        pond.PondShapeTaisa.Add(New PondShapePoint With {.WaterLevel = 1, .WaterMenseki = 10000, .WaterVolume = 40000})
        pond.HoryuData.Add(New ClsHoryuInputData With {.HoryuNo = 1, .HoryuLevel = -3, .HoryuBL = 0.5, .HoryuDL = 0.5, .HoryuC1 = 0.6, .HoryuC2 = 1.8})
        Dim job As New ClsBo2Data With {.JobName = "結果の案件", .CompanyName = "試験会社", .DataStatusFlag = 1, .ActivePond_J = 1}
        job.PondData.Add(pond)
        Return job
    End Function

    Private Shared Function SheetText(ByVal form As frm横越流式_結果印刷, ByVal sheetName As String) As String
        Dim sheet As FarPoint.Win.Spread.SheetView = Nothing
        For i As Integer = 0 To form.fpSpread1.Sheets.Count - 1
            If form.fpSpread1.Sheets(i).SheetName = sheetName Then sheet = form.fpSpread1.Sheets(i)
        Next
        Dim text As New Text.StringBuilder
        For r As Integer = 0 To sheet.RowCount - 1
            For c As Integer = 0 To sheet.ColumnCount - 1
                text.Append(sheet.Cells(r, c).Text).Append("|")
            Next
        Next
        Return text.ToString()
    End Function

    <Fact>
    Public Sub 計算結果の出力は池を計算して帳票に結果を書く()
        AppGlobals.Bo2data = NewJob()
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.Bo2solve = New ClassBO2Calc.ClsBo2AnaData
        AppGlobals.TempFolder = IO.Path.GetTempPath()
        Dim form As New frm横越流式_結果印刷
        Try
            form.Show()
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
            IO.File.Delete(xls)
            form.Button1.PerformClick()
            Using stream As New IO.FileStream(xls, IO.FileMode.Open, IO.FileAccess.Read)
                Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook(stream)
                Assert.Equal({"計算根拠", "流出抑制評価"}, Enumerable.Range(0, book.NumberOfSheets).Select(Function(i) book.GetSheetName(i)).ToArray())
            End Using
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 入力の済んでいない池の計算結果の出力は断る()
        Using frm = PondWindowTests.OpenWindow()
            Dim refused = Answering(Sub() PondWindowTests.ChooseOnPond(frm, 1, frm.計算結果の出力), Function(f) "OK")
            Assert.Contains("詳細データの入力を行ってから", refused.Single())
            Assert.Empty(Application.OpenForms.OfType(Of frm横越流式_結果印刷)())
        End Using
    End Sub
End Class
