Imports Microsoft.Win32

Namespace ClassBO2Data

    '池のステータス（0:未入力 1～4:修正 5～:入力済 9:計算済）
    Public Enum BO2Status
        未入力 = 0
        修正 = 1
        入力済 = 5
        計算済 = 9
    End Enum

    '計算後の池のステータス
    Public Enum CalInfoStatus
        enumPondResult_S_ZanryuSuii = 9
    End Enum

    ''' <summary>
    ''' 横越流式調節池の案件データ（.BO2 ファイル）
    ''' </summary>
    <Serializable()> Public Class ClsBo2Data
        'ファイル情報
        Public DataFilePath As String = ""
        ''' <summary>
        ''' DataPathName and DataFileName sit beside DataFilePath for the same saved file;
        ''' DateOfDataSave is left at its default until something assigns it.
        ''' </summary>
        Public DataPathName As String = ""
        Public DataFileName As String = ""
        Public DateOfDataSave As Date
        '案件情報
        Public JobName As String = ""
        Public CompanyName As String = ""
        Public prnIntervalTime As Integer = 10
        Public calIntervalTime As Integer = 1
        Public DataStatusFlag As Integer = 0   '0:未確定 1:パターン数確定
        Public PondDansu As Integer = 2
        ''' <summary>
        ''' Has six elements so that stages 1 to 5 can be indexed directly, leaving element 0 at its
        ''' initial 0. InsPondData and DelPondData change only element 1, the first stage, whichever
        ''' pond they touch.
        ''' </summary>
        Public PondDanNum() As Integer = {0, 1, 0, 0, 0, 0}  '段ごとの池数（1～5）
        Public ActivePond_I As Integer = 1
        Public ActivePond_J As Integer = 1
        '池のコピー情報
        Public CopyFromFlag As Boolean = False
        Public CopyFromJ As Integer
        Public CopyFromSname As String = ""
        ''' <summary>
        ''' PastePondData finds the source pond by this Guid rather than by pond number, so the
        ''' paste still reaches the right pond after inserts or deletes have renumbered the list; if
        ''' the source has since been deleted, the paste does nothing.
        ''' </summary>
        Public CopyFromGuid As Guid
        'その他の計算
        Public KanbenData As New ClsKanbenData
        Public KozuiBakiData As New ClsKozuibakiData
        Public EturyuSekiData As New ClsKozuibakiData
        Public KozuiTotatuData As New ClsKozuiTotatuData
        Public OrificeDanmenData As New ClsOrificeDanmenData
        Public CalIniJyoken As New ClsCalIniJyoken
        '池のデータ（池番号 j は PondData(j - 1)）
        Public PondData As New List(Of ClsPondOneData)

        ''' <summary>
        ''' ディープコピー　（複製のコピー、ClsBo2AnaData.DeepCopy による）
        ''' </summary>
        Public Function DeepCopy(Of T)(objSrc As T) As T
            ' PastePondData changes GuidValue and PondStatus on the returned object, so it relies
            ' on this giving an object separate from the source pond still stored in PondData.
            Return New ClassBO2Calc.ClsBo2AnaData().DeepCopy(objSrc)
        End Function

        '池番号 j の池（なければ空の池を追加する）
        Public Function GetPondOneData(ByVal j As Integer) As ClsPondOneData
            ' Pond numbers below 1 return Nothing without touching the list, so callers that chain
            ' a member access onto the result (SetStatus, GetPondQc) fail for j < 1.
            If j < 1 Then Return Nothing
            ' Pads the list with empty ponds up to number j, each with its own new Guid. For
            ' example, with one pond stored and j = 3, two empty ponds are appended and the new
            ' pond 3 is returned; for j within range the list is unchanged.
            Do While PondData.Count < j
                PondData.Add(New ClsPondOneData)
            Loop
            Return PondData(j - 1)
        End Function

        ''' <summary>
        ''' Read-only lookup: out-of-range numbers give Nothing, and unlike GetPondOneData no empty
        ''' ponds are added.
        ''' </summary>
        Private Function FindPond(ByVal j As Integer) As ClsPondOneData
            If j < 1 Or j > PondData.Count Then Return Nothing
            Return PondData(j - 1)
        End Function

        Public Function GetPondStatus(ByVal j As Integer) As Integer
            Dim pond As ClsPondOneData = FindPond(j)
            ' A pond that does not exist reads as 未入力 (0), the same as a freshly added empty pond.
            If pond Is Nothing Then Return BO2Status.未入力
            Return pond.PondStatus
        End Function

        Public Sub SetStatus(ByVal j As Integer, ByVal status As Integer, ByVal flag As Boolean)
            ' Goes through GetPondOneData, so setting the status of pond 4 when only two exist
            ' first appends empty ponds 3 and 4.
            GetPondOneData(j).PondStatus = status
        End Sub

        Public Function GetPondShortName(ByVal j As Integer) As String
            Dim pond As ClsPondOneData = FindPond(j)
            If pond Is Nothing Then Return ""
            Return pond.ShortName
        End Function

        Public Function GetGuidValue(ByVal j As Integer) As Guid
            Dim pond As ClsPondOneData = FindPond(j)
            If pond Is Nothing Then Return Guid.Empty
            Return pond.GuidValue
        End Function

        '池の属性（0:降雨から計算 1:ハイドロファイル）
        Public Function GetPondZokusei(ByVal j As Integer) As Integer
            Dim pond As ClsPondOneData = FindPond(j)
            If pond Is Nothing Then Return 0
            Return pond.PondZokusei
        End Function

        Public Sub GetPondZokuseiData(ByVal j As Integer, ByRef name As String, ByRef zokusei As Integer, ByRef depth As Double)
            ' Both values come through FindPond, so an absent pond yields "" and 0 and the list is
            ' not grown.
            name = GetPondShortName(j)
            zokusei = GetPondZokusei(j)
        End Sub

        Public Function GetPondQc(ByVal j As Integer) As Double
            ' Unlike the FindPond readers, this grows the list, so asking for a pond beyond the
            ' end adds empty ponds and returns their Qc of 0.
            Return GetPondOneData(j).Qc
        End Function

        'コピー元（CopyFromGuid）の池を池番号 ta に貼り付ける
        Public Sub PastePondData(ByVal ta As Integer)
            ' The first pond whose Guid matches is taken. Because every pasted copy gets a new
            ' Guid at the next step, the source remains the only match for later pastes.
            Dim src As ClsPondOneData = PondData.Find(Function(p) p.GuidValue = CopyFromGuid)
            If src Is Nothing Then Exit Sub
            Dim pond As ClsPondOneData = DeepCopy(Of ClsPondOneData)(src)
            ' A fresh Guid keeps the pasted pond distinct from its source, so both can coexist in
            ' PondData.
            pond.GuidValue = Guid.NewGuid()
            '計算結果はコピーしないので、入力済に戻す
            If pond.PondStatus > BO2Status.入力済 Then pond.PondStatus = BO2Status.入力済
            ' Padding step: ensures slot ta - 1 exists before it is overwritten. Whatever pond was
            ' at ta is replaced, including the source itself if ta points at it.
            GetPondOneData(ta)
            PondData(ta - 1) = pond
        End Sub

        '池番号 ta に空の池を挿入する
        Public Sub InsPondData(ByVal ta As Integer)
            ' Pads the list so that index ta - 1 is a valid insert position (at most Count). For
            ' ta = 1 this call returns Nothing without padding, and inserting at index 0 needs
            ' none.
            GetPondOneData(ta - 1)
            ' Ponds from ta onward shift up by one number, so any pond numbers held elsewhere
            ' (such as ActivePond_J) refer to different ponds afterwards.
            PondData.Insert(ta - 1, New ClsPondOneData)
            ' The first-stage count grows with every insert, regardless of which stage the new
            ' pond is meant for.
            PondDanNum(1) = PondDanNum(1) + 1
        End Sub

        '池番号 idx の池を削除する
        Public Sub DelPondData(ByVal idx As Integer)
            ' Out-of-range numbers are ignored, so deleting a missing pond changes neither
            ' PondData nor PondDanNum.
            If FindPond(idx) Is Nothing Then Exit Sub
            PondData.RemoveAt(idx - 1)
            ' The first-stage count is lowered but never below 1, so it can stay above the real
            ' number of ponds once the last one is removed.
            If PondDanNum(1) > 1 Then PondDanNum(1) = PondDanNum(1) - 1
        End Sub

        ''' <summary>
        ''' 池１つのデータ
        ''' </summary>
        <Serializable()> Public Class ClsPondOneData
            ''' <summary>
            ''' Every new ClsPondOneData gets a distinct Guid; this identity, not the list position,
            ''' is what the copy-and-paste logic tracks.
            ''' </summary>
            Public GuidValue As Guid = Guid.NewGuid()
            ''' <summary>
            ''' Holds BO2Status values. Values 1 to 4 all mean 修正, which is why PastePondData
            ''' compares with greater-than rather than equality.
            ''' </summary>
            Public PondStatus As Integer = 0
            Public PondZokusei As Integer = 0   '0:降雨から計算 1:ハイドロファイル
            Public ShortName As String = ""
            '計画・計算方法
            Public PondPlanZokusei As Integer
            Public PondPlan2sousiki As Integer
            Public PondPlanShoriKuiki As Integer
            Public intcalculation As Integer
            Public extcalculation As Integer
            Public permeableModel As Integer
            Public KasenKouryoFlag As Integer
            '降雨
            Public KouuKyodoSiki As Integer
            Public TiTani As Integer   '0:mm/hr, 1:分
            Public a1 As Double
            Public b1 As Double
            Public n1 As Double
            Public m1 As Double
            Public a2 As Double
            Public b2 As Double
            Public n2 As Double
            Public m2 As Double
            Public SikiNum As Integer
            Public SikiGoseiHo As Integer
            Public SikiChangeTime As Integer
            Public RainKakurituNen As Integer
            Public RainHakei As Integer
            Public RainHakeiNextPos As Integer
            Public PeakRatio As Double
            Public RainContinueFlag As Integer
            Public RainContinueTime As Integer
            Public RainR24 As Double
            Public RainR48 As Double
            Public RainR72 As Double
            Public RainR120 As Double
            Public RainFall As New List(Of Double)
            Public RainFallMagnificationRatio As Double
            Public StepTime As Integer
            Public KozuiArrivalTime As Double
            '処理区域
            Public ShoriKuiki_AllMenseki As Double
            Public ShoriKuiki_AllExtKeisu As Double
            Public ShoriKuiki_AllSinto As Double
            Public ShoriKuiki_AllKugeki As Double
            Public ShoriKuiki_AllSuitou As Double
            '貯留池の形状
            Public Qc As Double
            Public PondShapeInputMethod As Integer
            Public PondShapeHWL As Double
            Public PondShapeBWL As Double
            Public DamShapeHWL As Double
            ''' <summary>
            ''' Rows are PondShapePoint records.
            ''' </summary>
            Public PondShapeTaisa As New List(Of PondShapePoint)
            '放流・浸透施設
            Public HoryuDataNum As Integer
            Public HoryuData As New List(Of ClsHoryuInputData)
            Public SintouDataNum As Integer
            Public SintouData As New List(Of ClsSintouInputData)
            '横越流堰・河道
            Public DamHb As Double
            Public DamHc As Double
            Public DamHWL As Double
            Public DamL As Double
            Public DamFr As Double
            Public DamFlowHeadFactor As Double
            Public DamKobaiIs As Double
            Public DamFlowRatesPitch As Double
            Public DamFlowCoefficientNo As Integer
            Public DamFlowRatesFlag As Integer
            Public DamHonmaHoseiFlag As Integer
            Public DamKobaiFlag As Integer
            Public DamFlowRatesData As New List(Of ClsFlowRatesData)
            Public RiverShape As New List(Of ClsRiverShapeData)
            Public RiverShapeFlag As Integer
            Public RiverCalPitch As Double
            Public RiverSidePondPosition As Integer
            Public CaseOfoverflow As Integer
            'ハイドログラフ
            Public HdgData As New List(Of Double)
            Public HdgContinueTime As Integer
            Public HdgStepTime As Integer

            '時刻 t（分）の流入量：HdgData（0, HdgStepTime, 2*HdgStepTime … 分の値）を直線補間する
            Public Function GetHdgData(ByVal t As Long) As Double
                ' An empty series, a non-positive step, or a negative time all give 0 inflow. The
                ' step check also prevents division by zero below.
                If HdgData.Count = 0 Or HdgStepTime <= 0 Or t < 0 Then Return 0
                ' k is the index of the sample at or before t, using integer division.
                Dim k As Long = t \ HdgStepTime
                ' k at or past the last index means there is no following sample to interpolate
                ' toward.
                If k >= HdgData.Count - 1 Then
                    ' Only a time exactly on the last sample returns that sample; any later time
                    ' returns 0, so inflow stops after the series ends. For example, with step 10
                    ' and three samples, t = 20 returns the third value and t = 25 returns 0.
                    If t = (HdgData.Count - 1) * HdgStepTime Then Return HdgData(HdgData.Count - 1)
                    Return 0
                End If
                ' Linear interpolation: with step 10 and samples {0, 5, 8}, t = 15 gives k = 1 and
                ' 5 + (8 − 5) × 5 / 10 = 6.5.
                Return HdgData(k) + (HdgData(k + 1) - HdgData(k)) * (t - k * HdgStepTime) / HdgStepTime
            End Function
        End Class

        '貯留池の水位・面積・容量
        <Serializable()> Public Class PondShapePoint
            Public WaterLevel As Double
            Public WaterMenseki As Double
            Public WaterVolume As Double
            Public WaterOneSide As Double
            Public WaterInput As Boolean
            Public Sub New()
            End Sub
            ''' <summary>
            ''' Field-by-field copy; all fields are value types, so the new point is fully
            ''' independent of src.
            ''' </summary>
            Public Sub New(ByVal src As PondShapePoint)
                WaterLevel = src.WaterLevel
                WaterMenseki = src.WaterMenseki
                WaterVolume = src.WaterVolume
                WaterOneSide = src.WaterOneSide
                WaterInput = src.WaterInput
            End Sub
        End Class

        '放流施設（1:オリフィス 2:円形 3:ポンプ 6:矩形堰 7:台形堰）
        <Serializable()> Public Class ClsHoryuInputData
            Public HoryuNo As Integer
            Public HoryuLevel As Double
            Public HoryuBL As Double
            Public HoryuDL As Double
            Public HoryuC1 As Double
            Public HoryuC2 As Double
            Public HoryuC3 As Double
            Public HoryuKobaiM2 As Double
            Public HoryuLambda As Double
            Public HoryuLen As Double
            Public HoryuSodo As Double
            Public HoryuPumpQo As Double
            Public HoryuPumpUpSL As Double
            Public HoryuPumpUpEL As Double
            Public HoryuMiekenC1 As Integer
            Public HoryuDestination As Integer
            Public KasenHoryuKeisanFlag As Integer
            Public Sub New()
            End Sub
            Public Sub New(ByVal src As ClsHoryuInputData)
                ' GetFields returns the public instance fields, all value types here, so each one
                ' is copied and the result shares nothing with src. A field added later is picked
                ' up automatically.
                For Each f As Reflection.FieldInfo In GetType(ClsHoryuInputData).GetFields()
                    f.SetValue(Me, f.GetValue(src))
                Next
            End Sub
        End Class

        '浸透施設
        <Serializable()> Public Class ClsSintouInputData
            Public Property SintouNo As Integer
            Public Property SintouNum As Integer
            Public Property SintouTopLevel As Double
            Public Property SintouTopLevelText As String = ""
            Public Property SintouDepth As Double
            Public Property SintouWidth As Double
            Public Property SintouLength As Double
            Public Property SintouAbilityQ As Double
            Public Property SintouInclinationA As Double
            Public Property SintouInclinationLimitLevel As Double
            Public Property SintouBottomMensekiS1 As Double
            Public Property SintouTopMensekiS2 As Double
            Public Property SintouPermeabilityKo As Double
            Public Property SintouEffectiveFactorCw As Double
            Public Property SintouEffectiveFactorCm As Double
            Public Property SintouVoidRatio As Double
            Public Property SintouLoadWaterPressure As Integer   '1:水平方向の水圧がある, 0:ない
            Public Property SintouSurfacePosition As String = ""
        End Class

        '河道断面
        <Serializable()> Public Class ClsRiverShapeData
            Public DanmenName As String = ""
            Public DanmenType As Integer
            Public Distance As Double
            Public KasenHeight As Double
            Public KasenKobai As Double
            Public SodoKeisu As Double
            Public EturuHeight As Double
            Public EturuKobai As Double
            '低水路（底幅、左右の法勾配と高さ）と高水敷（幅、法勾配と高さ）
            Public BW1 As Double
            Public KL1 As Double
            Public KR1 As Double
            Public HL1 As Double
            Public HR1 As Double
            Public BWL2 As Double
            Public BWR2 As Double
            Public KL2 As Double
            Public KR2 As Double
            Public HL2 As Double
            Public HR2 As Double
            Public SekiSidePos As Integer
            Public CaseOverFlow As Integer

            ''' <summary>
            ''' A shallow clone is an independent copy here, because every field is a value type or
            ''' an immutable String.
            ''' </summary>
            Public Function Copy() As ClsRiverShapeData
                Return CType(MemberwiseClone(), ClsRiverShapeData)
            End Function

            '水深 h の横断面特性：流水断面積 A、潤辺 P、径深 R、水面幅 B
            Public Sub calRiverTokusei(ByVal h As Double, ByRef A As Double, ByRef P As Double, ByRef R As Double, ByRef B As Double)
                ' Only the compound-section routine exists, so this simply forwards to it with the
                ' same ByRef outputs.
                calRiverTokuseiNomal(h, A, P, R, B)
            End Sub

            '複断面（低水路＋高水敷、天端より上は鉛直）を単断面として計算する
            Public Sub calRiverTokuseiNomal(ByVal h As Double, ByRef A As Double, ByRef P As Double, ByRef R As Double, ByRef B As Double)
                Dim aL, pL, bL, aR, pR, bR As Double
                ' All four outputs are reset first, so a depth of zero or less reports an empty
                ' section.
                A = 0 : P = 0 : R = 0 : B = 0
                If h <= 0 Then Exit Sub
                ' The left and right banks are computed separately with their own slopes and
                ' heights, so an asymmetric section is handled.
                SideTokusei(h, KL1, HL1, BWL2, KL2, HL2, aL, pL, bL)
                SideTokusei(h, KR1, HR1, BWR2, KR2, HR2, aR, pR, bR)
                ' Total area is the rectangle over the bottom width plus both side parts. For
                ' example, with BW1 = 4, h = 2 and each side contributing 5.5, A = 8 + 5.5 + 5.5 =
                ' 19.
                A = BW1 * h + aL + aR
                ' The bottom width counts once toward the wetted perimeter; the free surface (B)
                ' is not part of P.
                P = BW1 + pL + pR
                B = BW1 + bL + bR
                ' R is computed only when P is positive, which avoids division by zero for a
                ' zero-width channel.
                If P > 0 Then R = A / P
            End Sub

            '片側の断面積・潤辺・水面幅（底幅より外側の分）
            Private Shared Sub SideTokusei(ByVal h As Double, ByVal k1 As Double, ByVal h1 As Double, ByVal bw2 As Double, ByVal k2 As Double, ByVal h2 As Double, ByRef a As Double, ByRef p As Double, ByRef b As Double)
                ' y1 is the depth within the low-water channel slope, capped at its height h1.
                Dim y1 As Double = Math.Min(h, h1)
                ' Triangle beside the bottom: with slope k1 = 1 and y1 = 1, the area is 0.5, the
                ' perimeter is √2 and the surface width is 1.
                a = k1 * y1 * y1 / 2
                p = Math.Sqrt(1 + k1 * k1) * y1
                b = k1 * y1
                ' Above the low-water channel, the high-water berm bw2 and its slope k2 (up to h2)
                ' are added. Beyond h1 + h2 the bank is a vertical wall.
                If h > h1 Then
                    ' y2 is the depth on the upper slope, capped at h2. y3 is the depth above the
                    ' top of that slope, where the wall is vertical.
                    Dim y2 As Double = Math.Min(h - h1, h2)
                    Dim y3 As Double = Math.Max(h - h1 - h2, 0)
                    ' The rectangle over the lower triangle and berm, plus the upper triangle,
                    ' plus the strip beside the vertical wall. For h = 2, h1 = 1, k1 = 1, bw2 = 3,
                    ' k2 = 2, h2 = 2, the extra area is (1 + 3) × 1 + 2 × 1 / 2 + 0 = 5, giving a
                    ' total of 5.5.
                    a = a + (k1 * h1 + bw2) * (h - h1) + k2 * y2 * y2 / 2 + k2 * h2 * y3
                    ' The berm and the vertical part (y3) add their lengths directly to the
                    ' perimeter; the sloped part adds √(1 + k2²) per unit of depth.
                    p = p + bw2 + Math.Sqrt(1 + k2 * k2) * y2 + y3
                    ' The surface width stops growing once the water is above h1 + h2, because the
                    ' wall above that level is vertical.
                    b = b + bw2 + k2 * y2
                End If
            End Sub
        End Class

        <Serializable()> Public Class ClsFlowRatesData
            Public WaterLevel As Double
            Public FlowRate As Double
        End Class

        '貯留池形状の近似式パラメータ
        <Serializable()> Public Class ClsChoRyuIkeKeijyoParam
            Public Index1 As Integer
            Public Index2 As Integer
            Public WaterLevel1 As Double
            Public WaterLevel2 As Double
            Public a As Double
            Public b As Double
            Public c As Double
            Public R2 As Double
        End Class

        '河川流域の降雨強度式
        <Serializable()> Public Class ClsKasenData
            Public TiTani As Integer
            Public KouuKyodoSiki As Integer
            Public a1 As Double
            Public b1 As Double
            Public n1 As Double
            Public m1 As Double
        End Class

        '越流係数
        <Serializable()> Public Class ClsEturyuSekiParam
            Public No As Integer
            Public H2H1a As Double
            Public H2H1b As Double
            Public KanzenPramA As Double
            Public KanzenPramB As Double
            Public NotKanzenPramAu As Double
            Public NotKanzenPramBu As Double
            Public ParamUu As Double
            Public MoguriPramA As Double
            Public MoguriPramB As Double
        End Class

        '簡便計算
        <Serializable()> Public Class ClsKanbenData
            Public EffectiveData As Boolean
            Public PondName As String = ""
            Public KanbenMethod As Integer   '0:概略法 1:静岡県
            Public KanbenCalNo As Integer
            Public KouuKyodoSiki As Integer
            Public KouuKyodoInpMode As Integer
            Public OnOffSite As Integer
            Public TiTani As Integer
            Public SikiNo As Integer
            Public SintoHCFlag As Integer
            Public PermeableInputMethod As Integer
            Public RainContinueTime As Integer
            Public KozuiArrivalTime As Double
            Public Qc As Double
            Public Z As Double
            Public a1 As Double
            Public b1 As Double
            Public n1 As Double
            Public m1 As Double
            Public a2 As Double
            Public b2 As Double
            Public n2 As Double
            Public m2 As Double
            Public a3 As Double
            Public b3 As Double
            Public n3 As Double
            Public m3 As Double
            Public ShoriKuiki_AllMenseki As Double
            Public ShoriKuiki_AllExtKeisu As Double
            Public SintoBottomMenseki As Double
            Public SintoFactorK As Double
            Public SintoH As Double
            Public SintoC As Double
            Public SintoShoriKuiki_AllMenseki As Double
            Public SintoShoriKuiki_AllExtKeisu As Double
            Public SintoShoriKuiki As New List(Of ClsSintoShoriKuiki)
            Public ShoriKuiki As New List(Of ClsShoriKuiki)   '直接流出域の区域（画面の表の行）
            Public Sizuoka_HoryuKanKento As Integer
            Public Sizuoka_KeizokuTime As Double
            Public ri1 As Double
            Public ri2 As Double
            Public ri3 As Double
            Public Sizuoka_A1 As Double
            Public Sizuoka_A2 As Double
            Public Sizuoka_A3 As Double
            Public Sizuoka_f1 As Double
            Public Sizuoka_f2 As Double
            Public Sizuoka_h1 As Double
            Public Sizuoka_B0 As Double
            Public Sizuoka_B1 As Double
            Public Sizuoka_SodoKeisu As Double
            Public Sizuoka_Kobai As Double
        End Class

        '簡便計算の区域（名称、面積 ha、流出係数）
        <Serializable()> Public Class ClsShoriKuiki
            Public KuikiName As String = ""
            Public Menseki As Double
            Public Keisu As Double
        End Class

        '簡便計算の浸透処理区域
        <Serializable()> Public Class ClsSintoShoriKuiki
            Inherits ClsShoriKuiki
            Public TrenchSinto As Double
            Public TrenchKibo As Double
            Public TrenchSintoVol As Double
            Public BoxSinto As Double
            Public BoxKibo As Double
            Public BoxSintoVol As Double
            Public HosoSinto As Double
            Public HosoKibo As Double
            Public HosoSintoVol As Double
        End Class

        '洪水吐・越流堰
        <Serializable()> Public Class ClsKozuibakiData
            Public EffectiveData As Boolean
            Public KozuibakiKeijyo As Integer   '0:矩形 1:台形 2:排水塔
            Public KouuKyodoInpMode As Integer   '0:計算する 1:入力する
            Public checkHiryuRyo As Integer   '0:検討しない 1:検討する
            Public KouuKyodoSiki As Integer
            Public TiTani As Integer
            Public TopAltitude As Double
            Public HWL As Double
            Public MarginHeight As Double
            Public ShoriKuiki_AllMenseki As Double
            Public ShoriKuiki_AllExtKeisu As Double
            Public KozuiArrivalTime As Double
            Public KouuKyodoBai As Double
            Public Qbai As Double
            Public KouuKyodoCal As Double
            Public KouuKyodoInp As Double
            Public a1 As Double, b1 As Double, n1 As Double, m1 As Double   '降雨強度式の係数
            Public HiryuRyoC As Double
            Public HiryuRyoA As Double
            Public FlowCoefficientC0 As Double
            Public FlowCoefficientC1 As Double
            Public FlowCoefficientC2 As Double
            Public FlowCoefficientC3 As Double
            Public KobaiM2 As Double
        End Class

        '洪水到達時間
        <Serializable()> Public Class ClsKozuiTotatuData
            Public EffectiveData As Boolean
            Public Title As String = ""          '流域名
            Public PointName As String = ""      '地点名
            Public InflowTime As Double = 10     '流入時間 t1（分）
            Public RyusokuMode As Integer        '流下区間の流速 0:入力する 1:マニング式で計算する
            Public KravenFlag As Boolean         '自然河道区間（クラーヘン式）を加える
            Public KravenW1 As Double = 3.5      'クラーヘン式の流速 W（m/s） I ≧ 1/100
            Public KravenW2 As Double = 3.0      '1/100 > I ≧ 1/200
            Public KravenW3 As Double = 2.1      'I < 1/200
            Public Kukan As New List(Of ClsKukan)         '流下区間（流速入力）
            Public ManningKukan As New List(Of ClsKukan)  '流下区間（マニング式）
            Public KravenKukan As New List(Of ClsKukan)   '自然河道区間（クラーヘン式）
            Public RyukaTime As Double           '流下時間 t2（分）
            Public TotatuTime As Double          '洪水到達時間 T = t1 + t2（分）

            '区間
            <Serializable()> Public Class ClsKukan
                Public Name As String = ""       '区間名
                Public L As Double               '延長（m）
                Public V As Double               '流速（m/s）
                Public n As Double               '粗度係数
                Public I As Double               '勾配
                Public R As Double               '径深（m）
                Public H As Double               '高低差（m）
                Public T As Double               '流下時間（秒）
            End Class
        End Class

        '呑口断面
        <Serializable()> Public Class ClsOrificeDanmenData
            Public EffectiveData As Boolean
            Public Q As Double           '許容放流量 (m3/s)
            Public H As Double           '設計水深 (m)
            Public C As Double = 0.6     '流量係数
            Public Ori_A As Double       '呑口の必要断面積 (m2)
            Public Ori_B As Double       '正方形の場合の１辺 (m)
            Public Ori_D As Double       '円形の場合の直径 (m)
            Public HoryuD As Double      '放流管の管径 (m)
            Public HoryuQ As Double      '放流管の流下能力 (m3/s)
        End Class

        '計算条件
        <Serializable()> Public Class ClsCalIniJyoken
            ''' <summary>
            ''' A multiple of the rainfall duration, not a time in minutes.
            ''' </summary>
            Public utikiriTime As Integer = 3   '計算打切り時間（降雨継続時間の倍数）
        End Class

        'モデル名
        Public Class ClsModName
        End Class
    End Class

    ''' <summary>
    ''' 初期設定（レジストリ HKCU\JalveVan\SuperBOCHO2\IniSettei）
    ''' </summary>
    Public Class ClsIniSettei
        ''' <summary>
        ''' Both reading and writing open this path under HKEY_CURRENT_USER, so the settings are
        ''' kept per Windows user.
        ''' </summary>
        Friend Const IniSetteiKey As String = "JalveVan\SuperBOCHO2\IniSettei"
        '本間公式の補正（河床勾配 1/_HoseiI 以上で cos(_HoseiDeg - _HoseiAlf・log10(1/I)) を掛ける）
        Public _HoseiI As Double = 1000
        Public _HoseiDeg As Double = 48
        Public _HoseiAlf As Double = 15
        Public _kasenHoryuMiekenFlag As Integer = 0
        ''' <summary>
        ''' Read from the registry in GetIniDataFromReg and exposed only through the getter.
        ''' SetIniDataToReg writes its argument, not this field, so the field reflects a new value
        ''' only after the next read.
        ''' </summary>
        Private kasenHoryuKeisanFlag As Integer = 0
        Private circleOrificeFlag As Integer = 0
        '越流係数（No 1～5）
        Private EturyuKeisu(5) As ClsBo2Data.ClsEturyuSekiParam

        Public Sub New()
            ' All five sets start with the same values; only set 2 differs afterwards. KanzenPramB
            ' and MoguriPramB are left at 0 unless set here or read from the registry.
            For no As Integer = 1 To 5
                EturyuKeisu(no) = New ClsBo2Data.ClsEturyuSekiParam With {.No = no, .H2H1a = 0.667, .H2H1b = 0.8,
                    .KanzenPramA = 0.35, .NotKanzenPramAu = 1.5, .NotKanzenPramBu = 2.0, .ParamUu = 2.6, .MoguriPramA = 0.91}
            Next
            'No 2 は堰高で補正する（Rehbock 型）
            EturyuKeisu(2).KanzenPramA = 0.407
            EturyuKeisu(2).KanzenPramB = 0.053
        End Sub

        'レジストリから初期設定を読込む（値がなければ既定値）
        Public Sub GetIniDataFromReg()
            ' CreateSubKey opens the key, or creates it if missing, so a first run with no stored
            ' settings still gets a key, and the defaults passed to GetValue apply.
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(IniSetteiKey)
            ' Each value is read with the current field as its fallback, so a missing value keeps
            ' the constructor default. Val parses with a period decimal separator and returns 0
            ' for non-numeric text.
            _HoseiI = Val(key.GetValue("HoseiI", _HoseiI))
            _HoseiDeg = Val(key.GetValue("HoseiDeg", _HoseiDeg))
            _HoseiAlf = Val(key.GetValue("HoseiAlf", _HoseiAlf))
            _kasenHoryuMiekenFlag = CInt(Val(key.GetValue("kasenHoryuMiekenFlag", _kasenHoryuMiekenFlag)))
            kasenHoryuKeisanFlag = CInt(Val(key.GetValue("kasenHoryuKeisanFlag", kasenHoryuKeisanFlag)))
            circleOrificeFlag = CInt(Val(key.GetValue("circleOrificeFlag", circleOrificeFlag)))
            For no As Integer = 1 To 5
                ' Settings are stored under names like EturyuKeisu2_KanzenPramA, built from the
                ' set number and the field name, so renaming a field orphans its stored value.
                For Each f As Reflection.FieldInfo In GetType(ClsBo2Data.ClsEturyuSekiParam).GetFields()
                    ' No is skipped because Val yields a Double, and reflection cannot store a
                    ' Double into the Integer field No. Every other field is a Double.
                    If f.Name <> "No" Then
                        f.SetValue(EturyuKeisu(no), Val(key.GetValue("EturyuKeisu" & no & "_" & f.Name, f.GetValue(EturyuKeisu(no)))))
                    End If
                Next
            Next
            '印刷の設定
            BochoApp.AppGlobals.OutputPageNo = CInt(Val(key.GetValue("OutputPageNo", "1")))
            BochoApp.AppGlobals.OutputA4TateOnly = CInt(Val(key.GetValue("OutputA4TateOnly", "0")))
            BochoApp.AppGlobals.OutputMaxTime = CInt(Val(key.GetValue("OutputMaxTime", "0")))
            BochoApp.AppGlobals.OutputNoDate = CInt(Val(key.GetValue("OutputNoDate", "0")))
            key.Close()
        End Sub

        '初期設定をレジストリへ書込む（GetIniDataFromReg と同じ値の名前。OutputPageNo は簡便計算と洪水吐の画面も読み書きする）
        Public Sub SetIniDataToReg(ByVal keisu() As ClsBo2Data.ClsEturyuSekiParam, ByVal kasenKeisanFlag As Integer, ByVal circleFlag As Integer)
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(IniSetteiKey)
            ' Values are written with the invariant culture so that the decimal point matches what
            ' Val expects when GetIniDataFromReg reads them back.
            Dim 書く = Sub(name As String, value As Object) key.SetValue(name, Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
            書く("HoseiI", _HoseiI)
            書く("HoseiDeg", _HoseiDeg)
            書く("HoseiAlf", _HoseiAlf)
            書く("kasenHoryuMiekenFlag", _kasenHoryuMiekenFlag)
            書く("kasenHoryuKeisanFlag", kasenKeisanFlag)
            書く("circleOrificeFlag", circleFlag)
            For no As Integer = 1 To 5
                For Each f As Reflection.FieldInfo In GetType(ClsBo2Data.ClsEturyuSekiParam).GetFields()
                    ' keisu must have elements 1 to 5 filled, laid out like EturyuKeisu. Only the
                    ' registry is updated; this object's own EturyuKeisu keeps its old values
                    ' until GetIniDataFromReg runs again.
                    If f.Name <> "No" Then 書く("EturyuKeisu" & no & "_" & f.Name, f.GetValue(keisu(no)))
                Next
            Next
            '印刷の設定
            書く("OutputA4TateOnly", BochoApp.AppGlobals.OutputA4TateOnly)
            書く("OutputMaxTime", BochoApp.AppGlobals.OutputMaxTime)
            書く("OutputNoDate", BochoApp.AppGlobals.OutputNoDate)
            書く("OutputPageNo", BochoApp.AppGlobals.OutputPageNo)
            key.Close()
        End Sub

        '越流係数 No の設定（複製を返す）
        Public Function GetEturyuKeisu(ByVal no As Integer) As ClsBo2Data.ClsEturyuSekiParam
            ' A new object is returned on each call, so the caller can change it without affecting
            ' the stored defaults.
            Dim param As New ClsBo2Data.ClsEturyuSekiParam
            For Each f As Reflection.FieldInfo In GetType(ClsBo2Data.ClsEturyuSekiParam).GetFields()
                ' Numbers outside 1 to 5 are clamped when choosing the source set; for example, 7
                ' copies set 5.
                f.SetValue(param, f.GetValue(EturyuKeisu(Math.Max(1, Math.Min(5, no)))))
            Next
            ' No is overwritten with the requested number, unclamped, so asking for 7 returns set
            ' 5's values labelled 7.
            param.No = no
            Return param
        End Function

        Public Function GetkasenHoryuKeisanFlag() As Integer
            Return kasenHoryuKeisanFlag
        End Function

        Public Function GetcircleOrificeFlag() As Integer
            Return circleOrificeFlag
        End Function
    End Class

    ''' <summary>
    ''' 実績降雨（.ARF ファイル）
    ''' </summary>
    Public Class ClsJisekiKouu
        Public StartDate As String = ""
        Public StartTime As String = ""
        Public UpdateTime As String = ""
        Public StepTime As Integer
        Public ContinueTime As Integer
        Public RainFall As New List(Of ClsRainFall)

        Public Class ClsRainFall
            Public Rain As Double
            Public TimeMM As Integer
        End Class
    End Class

    ''' <summary>
    ''' 河川水位の推移（.LVL ファイル）
    ''' </summary>
    Public Class ClsKasenSuii
    End Class

    ''' <summary>
    ''' ハイドログラフ（.HDG ファイル）
    ''' </summary>
    Public Class ClsHdgData
        Public StepTime As Integer       '時間間隔（分）
        Public ContinueTime As Integer   '継続時間（時間）
        ''' <summary>
        ''' Uses the same layout as ClsPondOneData.HdgData and HdgStepTime, which GetHdgData
        ''' interpolates.
        ''' </summary>
        Public HdgData As New List(Of Double)   '流入量（m3/s）：0, StepTime, 2*StepTime … 分の値
    End Class
End Namespace
