Imports System.Xml.Serialization
Imports BochoApp
Imports BO2main.ClassBO2Data
Imports BO2main.ClassBO2Data.ClsBo2Data

''' <summary>
''' データモデル：案件ファイルの保存・読込、池の挿入・削除・コピー、河道断面、ハイドログラフ
''' </summary>
Public Class DataModelTests

    ''' <summary>
    ''' Each pond gets one holding row and one river section, so a save and load round trip also
    ''' covers nested lists.
    ''' </summary>
    Private Shared Function NewPond(ByVal name As String, ByVal status As Integer) As ClsPondOneData
        Dim pond As New ClsPondOneData With {.ShortName = name, .PondStatus = status, .Qc = 1.5, .PondZokusei = 1}
        pond.HoryuData.Add(New ClsHoryuInputData With {.HoryuNo = 1, .HoryuBL = 0.5})
        pond.RiverShape.Add(New ClsRiverShapeData With {.BW1 = 10, .KasenKobai = 500})
        Return pond
    End Function

    <Fact>
    Public Sub 保存した案件を読込むと池と値が戻る()
        Dim job As New ClsBo2Data With {.JobName = "案件A", .DataStatusFlag = 1}
        ' The pond count is kept apart from the list, so it is set to match the two ponds added
        ' below.
        job.PondDanNum(1) = 2
        job.PondData.Add(NewPond("池1", 5))
        job.PondData.Add(NewPond("池2", 3))
        job.KanbenData.EffectiveData = True
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".BO2")
        Using sw As New IO.StreamWriter(path, False, New Text.UTF8Encoding(False))
            Call New XmlSerializer(GetType(ClsBo2Data)).Serialize(sw, job)
        End Using
        Try
            ' LoadBo2data returns 0 on success and puts the job into AppGlobals.Bo2data, storing
            ' only the file name in DataFileName.
            Assert.Equal(0, AppGlobals.LoadBo2data(True, path))
            Dim loaded As ClsBo2Data = AppGlobals.Bo2data
            Assert.Equal("案件A", loaded.JobName)
            Assert.Equal(2, loaded.PondDanNum(1))
            Assert.Equal(2, loaded.PondData.Count)
            ' Pond numbers start at 1, so pond 2 is the second item in PondData.
            Assert.Equal("池2", loaded.GetPondShortName(2))
            Assert.Equal(3, loaded.GetPondStatus(2))
            ' An equal Guid after loading shows that the Guid is written to the file and not made
            ' anew on load.
            Assert.Equal(job.GetGuidValue(1), loaded.GetGuidValue(1))
            Assert.Equal(1, loaded.GetPondZokusei(1))
            Assert.Equal(1, loaded.GetPondOneData(1).HoryuData.Count)
            Assert.Equal(0.5, loaded.GetPondOneData(1).HoryuData(0).HoryuBL)
            Assert.Equal(1, loaded.GetPondOneData(2).RiverShape.Count)
            Assert.True(loaded.KanbenData.EffectiveData)
            Assert.Equal(IO.Path.GetFileName(path), loaded.DataFileName)
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub 池の挿入と削除とコピー貼付けで状態と名前とGuidが移る()
        Dim job As New ClsBo2Data
        job.PondDanNum(1) = 2
        job.PondData.Add(NewPond("池1", 5))
        job.PondData.Add(NewPond("池2", 9))
        Dim guid2 As Guid = job.GetGuidValue(2)

        ' 池２をコピーして、池２の位置に挿入貼付け（挿入→未入力→貼付け）
        job.CopyFromJ = 2
        job.CopyFromGuid = job.GetGuidValue(2)
        job.CopyFromFlag = True
        job.InsPondData(2)
        job.SetStatus(2, 0, False)
        ' Inserting at position 2 raises the count to 3 and moves the old pond 2, with its Guid,
        ' to position 3.
        Assert.Equal(3, job.PondDanNum(1))
        Assert.Equal(guid2, job.GetGuidValue(3))
        job.PastePondData(2)
        Assert.Equal("池2", job.GetPondShortName(2))
        Assert.Equal(5, job.GetPondStatus(2))   '計算結果はコピーされない
        ' The pasted pond gets its own Guid, so it is not confused with the pond it was copied
        ' from.
        Assert.NotEqual(guid2, job.GetGuidValue(2))
        Assert.Equal(9, job.GetPondStatus(3))
        ' 貼付けた池はコピー元と別のもの
        job.GetPondOneData(2).Qc = 9
        ' A different Qc on the source shows the paste copies the pond's data rather than sharing
        ' one object.
        Assert.Equal(1.5, job.GetPondOneData(3).Qc)

        ' 削除すると後ろの池が詰まる
        job.DelPondData(2)
        Assert.Equal(2, job.PondDanNum(1))
        ' Deleting position 2 brings the count back to 2 and moves the copy source back to
        ' position 2.
        Assert.Equal(guid2, job.GetGuidValue(2))
        ' 範囲外の池は既定値
        Assert.Equal(0, job.GetPondStatus(4))
        Assert.Equal("", job.GetPondShortName(0))
        Assert.Equal(Guid.Empty, job.GetGuidValue(7))
    End Sub

    <Fact>
    Public Sub 河道断面の断面積と径深()
        Dim a, p, r, b As Double
        ' 矩形：幅 4m、水深 2m → A=8, P=8, R=1
        Dim rect As New ClsRiverShapeData With {.BW1 = 4, .HL1 = 3, .HR1 = 3}
        ' The bank heights of 3 m are above the 2 m depth, so the water stays inside the
        ' rectangle: P = 4 + 2 + 2.
        rect.calRiverTokusei(2, a, p, r, b)
        Assert.Equal(8, a, 9)
        Assert.Equal(1, r, 9)
        ' 台形：底幅 2m、法勾配 1:1.5、水深 1m → A=(2+1.5)*1=3.5, P=2+2*√3.25
        Dim trap As New ClsRiverShapeData With {.BW1 = 2, .KL1 = 1.5, .KR1 = 1.5, .HL1 = 2, .HR1 = 2}
        trap.calRiverTokuseiNomal(1, a, p, r, b)
        Assert.Equal(3.5, a, 9)
        ' The wetted slopes are each √(1 + 1.5²) = √3.25 m long, so P ≈ 5.606 and R ≈ 0.624.
        Assert.Equal(3.5 / (2 + 2 * Math.Sqrt(3.25)), r, 9)
        ' The top width is 2 + 2 × 1.5 × 1 = 5 m.
        Assert.Equal(5, b, 9)
        ' 水がなければ 0
        trap.calRiverTokusei(0, a, p, r, b)
        Assert.Equal(0, a)
        Assert.Equal(0, r)
    End Sub

    <Fact>
    Public Sub ハイドログラフは直線補間し最後より後は0()
        ' A step of 10 puts the three samples at times 0, 10 and 20. A value between samples is
        ' interpolated, so 5 gives 1 and 15 gives 3. Time 20 is the last sample, and 21 is past
        ' it, which gives 0.
        Dim pond As New ClsPondOneData With {.HdgStepTime = 10}
        pond.HdgData.AddRange({0.0, 2.0, 4.0})
        Assert.Equal(1.0, pond.GetHdgData(5), 9)
        Assert.Equal(3.0, pond.GetHdgData(15), 9)
        Assert.Equal(4.0, pond.GetHdgData(20), 9)
        Assert.Equal(0.0, pond.GetHdgData(21), 9)
    End Sub
End Class
