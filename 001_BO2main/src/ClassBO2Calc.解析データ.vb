' Holds the working data for the pond analysis: per-time-step records for the lateral calculation,
' a per-pond container that collects those records with running maxima, and result records for the
' output tables. ClsAnaPondOne is the only class with logic. MakeHVtable or MakeHVtable_New fills
' AnaFlowRates with a water-level to flow-rate table from a Manning-type formula, and GetHoFromQo
' then interpolates in that table. CalHaisuiTime reads the AnaBosaiCyosetu time series to find
' when rainfall ends and when the pond empties. One of the table builders has to run before
' GetHoFromQo, because it reads AnaFlowRates without checking that the table is filled.
Imports System.Xml.Serialization
Imports BO2main.ClassBO2Data.ClsBo2Data
Imports FarPoint.Win.SpreadJ
Imports FarPoint.Win.Spread

Partial Public Class ClassBO2Calc
    ''' <summary>
    ''' 解析用データクラス
    ''' </summary>
    ''' <remarks></remarks>
    Partial Public Class ClsBo2AnaData
        ''' <summary>
        ''' 横間計算用の時間ステップ毎のデータ
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()>
        Public Class ClsAnaYokoBosaiCyosetu
            ''' <summary>
            ''' One record per time step. The List fields are created at declaration, so each
            ''' instance owns separate empty lists.
            ''' </summary>
            Public No As Int64 '時間ステップ番号(最初のステップNoにあわせる必要あり)
            Public Time As Int64 '経過時間(秒)
            Public Qi As Double '流入量
            Public Qo As Double '流出量（ここまで雨水調書→解析用データクラス作成）
            Public Ho As Double '増加量（tとt-1の合計の半分）
            Public Hm As Double '平均増加量
            Public Hp As New List(Of Double) '推定増加量（ベクトル）
            Public Fr As New List(Of Double) 'フルード数（ベクトル）
            Public Sq As Double 'S/(qm)
            Public WaterLevelList As New List(Of Double) '部分流入量
            Public PondH As Double '任意地点における水深
            Public PondS As Double '隣接格子点ボリューム
            Public PondV As Double '格子点体積
            Public QoutSintou As New List(Of Double) '格子点から隣接格子点への流下量
            Public QoutOrifice As New List(Of Double)
            Public QoutOrificeC1 As New List(Of Double)
            Public Qout As Double '格子点から隣接格子点への総流下量
            Public QoutSin As Double '格子点からの浸透量
            Public RiverLevel As Double '河川水位

            ''' <summary>
            ''' New does not set this, so it starts False until a calculation sets it.
            ''' </summary>
            Public ConvergenceDecision As Boolean '収束計算

            '変数の初期化処理
            Public Sub New()
                ' New only resets the scalar fields. The lists are already new and empty, and
                ' RiverLevel and ConvergenceDecision keep their defaults of 0 and False.
                No = 0
                Time = 0
                Qi = 0.0#
                Qo = 0.0#
                Ho = 0.0#
                Hm = 0.0#
                Sq = 0.0#
                PondH = 0.0#
                PondS = 0.0#
                PondV = 0.0#
                Qout = 0.0#
                QoutSin = 0.0#
            End Sub
        End Class


        ''' <summary>
        ''' 横間配置制限の断面垂位
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()>
        Public Class ClsAnaYokoBosaiCyosetuDanmenSuii
            ''' <summary>
            ''' These records are stored in ClsAnaPondOne.AnaYokoBosaiHmax. The empty New leaves
            ''' every field at 0.
            ''' </summary>
            Public No As Integer 'PondNoと同じ
            Public Distance As Double '距離
            Public Hmax As Double '断面の垂位
            Public Time As Int64 '断面が決まった時の時間 10秒単位
            Public Sub New()
            End Sub
        End Class

        ''' <summary>
        ''' 調節池一つ一つの計算用データ
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()>
        Public Class ClsAnaPondOne
            ''' <summary>
            ''' Starts as Guid.Empty until a caller assigns it.
            ''' </summary>
            Public GuidValue As Guid
            Public AnaHWL As Double '調節池の設計水深
            Public AnaRainKyodo As New List(Of ClsAnaRainKyodo) '調節池へ流入する流域面積情報
            Public AnaRainHakei As New List(Of ClsAnaRainHakei) '各流域面積への降雨の入力情報
            Public AnaSintoRyuiki As New List(Of ClsAnaSintoRyuiki) '浸透計算用雨水調書結果
            Public AnaAllRyusyutuiki As New List(Of ClsAnaAllRyusyutuiki) '全体調節池用雨水調書結果
            Public PeekCutValue As Double '調節池毎のピークカット量
            ''' <summary>
            ''' Water-level to flow table, with rows in rising water level. MakeHVtable or
            ''' MakeHVtable_New clears and rebuilds it, and GetHoFromQo searches it.
            ''' </summary>
            Public AnaFlowRates As New List(Of ClassBO2Data.ClsBo2Data.ClsFlowRatesData)
            Public AnaRiverStartPos As Integer '流域上流端から調査地点までの位置(m)
            Public AnaRiverShape As New List(Of ClassBO2Data.ClsBo2Data.ClsRiverShapeData)
            ''' <summary>
            ''' This is the time series that CalHaisuiTime walks backwards over, reading WaterLevel,
            ''' Qin and Time.
            ''' </summary>
            Public AnaBosaiCyosetu As New List(Of ClsAnaBosaiCyosetu) '貯留関数計算用雨水調書結果
            Public AnaYokoBosaiCyosetu As New List(Of ClsAnaYokoBosaiCyosetu) '横間計算用雨水調書結果
            Public AnaYokoBosaiHmax As New List(Of ClsAnaYokoBosaiCyosetuDanmenSuii)
            Public AnaBosaiEndFlag As Integer '貯留関数の終端フラグ
            ''' <summary>
            ''' New starts every maximum at 0.0, so a running maximum stays 0 when every step value
            ''' is zero or negative.
            ''' </summary>
            Public QiMax As Double '総流入量Qiの最大値
            Public QoMax As Double '総流出量Qoの最大値
            Public SqMax As Double
            Public HoMax As Double '増加量Hoの最大値
            Public HmMax As Double '平均増加量Hmの最大値
            Public QoutMax As Double
            Public QsinMax As Double
            Public QQoutmax As Double
            Public pHMax As Double
            Public pFMax As Double
            Public pVMax As Double
            Public FrLimit As Double
            Public FrMax As Double
            Public FrNum As Double

            '変数の初期化処理
            Public Sub New()
                GuidValue = Guid.Empty
                QiMax = 0.0#
                QoMax = 0.0#
                SqMax = 0.0#
                HoMax = 0.0#
                HmMax = 0.0#
                QoutMax = 0.0#
                QsinMax = 0.0#
                QQoutmax = 0.0#
                pHMax = 0.0#
                pFMax = 0.0#
                pVMax = 0.0#
                ' FrLimit is the only numeric field here that New starts at 1.0 instead of zero.
                FrLimit = 1.0#
                FrMax = 0.0#
                FrNum = 0.0#
            End Sub

            ''' <summary>
            ''' 排水開始時間・排水終了時間を求めて調節池に代入する
            ''' </summary>
            ''' <param name="EndTimeOfRainFall">降雨終了時刻（秒）</param>
            ''' <param name="EmptyTimeOfPond">調節池が排水を行っている時間（秒）</param>
            ''' <remarks></remarks>
            Public Sub CalHaisuiTime(ByRef EndTimeOfRainFall As Int64, ByRef EmptyTimeOfPond As Int64, ByVal PondShapeBottomCalLevel As String)
                ' Both outputs are zeroed first, so an empty series returns 0 for each.
                EndTimeOfRainFall = 0
                EmptyTimeOfPond = 0
                '最後に流入量が計算された時間を求め、降雨終了時間とする
                If Me.AnaBosaiCyosetu.Count = 0 Then Return
                ' The threshold defaults to the first step's water level. A non-empty
                ' PondShapeBottomCalLevel replaces it through Val, which reads the leading number
                ' in the string and gives 0 when there is none.
                Dim WL As Double = Me.AnaBosaiCyosetu(0).WaterLevel
                If PondShapeBottomCalLevel <> "" Then WL = Val(PondShapeBottomCalLevel)
                Dim i As Int64
                ' Walks back from the second-to-last step to the last step still at least 0.001
                ' above the threshold. The step after it is taken as the empty time, and stopping
                ' at Count-2 keeps i+1 inside the list. Time is divided by 10 and stored in an
                ' Int64, so a Time of 1205 gives 120.5, which the conversion rounds to even as
                ' 120.
                For i = Me.AnaBosaiCyosetu.Count - 2 To 0 Step -1
                    If Me.AnaBosaiCyosetu(i).WaterLevel >= WL + 0.001 Then
                        EmptyTimeOfPond = Me.AnaBosaiCyosetu(i + 1).Time / 10
                        Exit For
                    End If
                Next
                ' Used when no step rose above the threshold, or when the found time came out as
                ' 0. The last step's time then serves as the empty time.
                If EmptyTimeOfPond = 0 Then EmptyTimeOfPond = Me.AnaBosaiCyosetu(Me.AnaBosaiCyosetu.Count - 1).Time / 10
                Dim ii As Int64
                ' Starts at the step found above and walks back to the last step with non-zero
                ' Qin, reporting the following step's time. If the first loop found nothing, i
                ' ends at -1, this loop does not run, and EndTimeOfRainFall stays 0.
                For ii = i To 0 Step -1
                    If Me.AnaBosaiCyosetu(ii).Qin <> 0 Then
                        EndTimeOfRainFall = Me.AnaBosaiCyosetu(ii + 1).Time / 10
                        Exit For
                    End If
                Next
            End Sub

            ''' <summary>
            ''' 水深～貯留量を求めるテーブルを作成する
            ''' </summary>
            ''' <remarks></remarks>
            Public Sub MakeHVtable_New(ByVal RiverShape As ClassBO2Data.ClsBo2Data.ClsRiverShapeData)
                'テーブルの初期化
                Me.AnaFlowRates.Clear()
                ' The table height h is the smaller of the two side sums, HL1+HL2 and HR1+HR2. It
                ' is raised to the design depth above KasenHeight when that is higher, then
                ' extended by one step.
                Dim h1, h2, h As Double
                h1 = RiverShape.HL1 + RiverShape.HL2
                h2 = RiverShape.HR1 + RiverShape.HR2
                h = h1
                If h2 < h1 Then h = h2

                If h < Me.AnaHWL - RiverShape.KasenHeight Then
                    h = Me.AnaHWL - RiverShape.KasenHeight
                End If
                Dim wlevel As Double = 0
                'khは水深の間隔
                Dim kh As Double = 1
                h = h + kh
                Dim i As Double = 0
                Dim FlowRatesData As ClassBO2Data.ClsBo2Data.ClsFlowRatesData

                Dim Q As Double
                ' Depth i steps by kh, and the last row is clamped to exactly h. With h = 3.4 the
                ' rows sit at depths 0, 1, 2, 3 and 3.4. With h = 3 they stop at 3, because
                ' reaching i = h exits. A negative h gives a single row at depth 0.
                Do While (1)
                    FlowRatesData = New ClassBO2Data.ClsBo2Data.ClsFlowRatesData
                    wlevel = RiverShape.KasenHeight + i
                    Dim wlevel_dai As Double = wlevel - RiverShape.KasenHeight
                    Dim A, P, R, B As Double
                    A = 0 : P = 0 : R = 0 : B = 0
                    RiverShape.calRiverTokusei(wlevel_dai, A, P, R, B)

                    ' Manning form: A·R^(2/3)·(1/KasenKobai)^(1/2)/SodoKeisu, so KasenKobai acts
                    ' as the reciprocal of the slope and SodoKeisu as the roughness. When
                    ' KasenKobai is 0, Q is not recomputed for that row.
                    If RiverShape.KasenKobai <> 0 Then Q = A * Math.Pow(R, 2 / 3) * Math.Pow(1.0 / RiverShape.KasenKobai, 0.5) / RiverShape.SodoKeisu
                    ' The stored level is absolute: KasenHeight plus the depth. Only the depth
                    ' goes to the section calculation.
                    FlowRatesData.WaterLevel = wlevel
                    FlowRatesData.FlowRate = Q

                    Me.AnaFlowRates.Add(FlowRatesData)
                    If i + kh > h Then
                        If i + kh = h Then
                            i = i + kh
                        ElseIf h > i Then
                            i = h
                        Else
                            Exit Do
                        End If
                    Else
                        If i = h Then
                            Exit Do
                        Else
                            i = i + kh
                        End If
                    End If
                Loop
            End Sub
            Public Sub MakeHVtable(ByVal RiverShape As ClassBO2Data.ClsBo2Data.ClsRiverShapeData)
                'テーブルの初期化
                Me.AnaFlowRates.Clear()
                Dim i As Integer
                Dim WaterLevel As Double
                Dim Q As Double

                Dim flevel As Double = RiverShape.KasenHeight
                ' The pitch comes from the shared wrkInpPond settings. Values below 0.1 or above 2
                ' fall back to 1.
                Dim kh As Double = ClassBO2Calc.wrkInpPond.DamFlowRatesPitch
                If kh < 0.1 Or kh > 2 Then kh = 1
                Dim FlowRatesData As ClassBO2Data.ClsBo2Data.ClsFlowRatesData

                ' The row count rounds up to cover AnaHWL + 0.6, with a 0.0009 tolerance, plus one
                ' extra row. Example: AnaHWL 3.0, KasenHeight 1.0 and kh 0.5 give Int(5.2 +
                ' 0.9991) + 1 = 7 rows, at levels 1.0 to 4.0. If AnaHWL + 0.6 is far enough below
                ' KasenHeight, the count drops below 1 and the table stays empty.
                For i = 1 To Int((Me.AnaHWL + 0.6 - flevel) / kh + 0.9991) + 1
                    FlowRatesData = New ClassBO2Data.ClsBo2Data.ClsFlowRatesData

                    WaterLevel = flevel + (i - 1) * kh
                    Dim wlevel_dai As Double = WaterLevel - flevel
                    Dim A, P, R, B As Double
                    A = 0 : P = 0 : R = 0 : B = 0
                    RiverShape.calRiverTokuseiNomal(wlevel_dai, A, P, R, B)

                    ' Q is reset for each row, so a zero KasenKobai gives a flow of 0 in that row.
                    Q = 0
                    If RiverShape.KasenKobai <> 0 Then Q = A * Math.Pow(R, 2 / 3) * Math.Pow(1.0 / RiverShape.KasenKobai, 0.5) / RiverShape.SodoKeisu
                    FlowRatesData.WaterLevel = WaterLevel
                    FlowRatesData.FlowRate = Q

                    Me.AnaFlowRates.Add(FlowRatesData)
                Next i

            End Sub


            ''' <summary>
            ''' 流量に対する水深を求める
            ''' </summary>
            ''' <param name="Qo"></param>
            ''' <returns></returns>
            ''' <remarks></remarks>
            Public Function GetHoFromQo(ByVal Qo As Double) As Double
                ' The default answer is the top row's level. It is returned whenever no adjacent
                ' pair brackets Qo, such as a flow above the table's largest value. An empty table
                ' makes this index fail.
                Dim WL As Double = Me.AnaFlowRates(Me.AnaFlowRates.Count - 1).WaterLevel
                ' The sign is dropped, so a negative flow looks up the same level as its positive
                ' value.
                Qo = Math.Abs(Qo)


                Dim i As Integer
                ' The search expects FlowRate to rise with row order, and the first bracketing
                ' pair wins.
                For i = 0 To Me.AnaFlowRates.Count - 2
                    Dim q1 As Double = Me.AnaFlowRates(i).FlowRate
                    Dim q2 As Double = Me.AnaFlowRates(i + 1).FlowRate
                    If q1 <= Qo And Qo <= q2 Then
                        ' Exact matches return the row's level directly. This also avoids dividing
                        ' by zero when q1 = q2 = Qo.
                        If q1 = Qo Then
                            WL = Me.AnaFlowRates(i).WaterLevel
                        ElseIf Qo = q2 Then
                            WL = Me.AnaFlowRates(i + 1).WaterLevel
                        Else
                            Dim wl0 As Double = Me.AnaFlowRates(i).WaterLevel
                            ' Linear interpolation between the two rows. Rows (1.0, 2.0) and (1.5,
                            ' 5.0) with Qo = 3.5 give 0.5 / 3 × 1.5 + 1.0 = 1.25. The result is
                            ' the absolute WaterLevel column, not a depth.
                            WL = (Me.AnaFlowRates(i + 1).WaterLevel - wl0) / (q2 - q1) * (Qo - q1) + wl0
                        End If
                        Exit For
                    End If
                Next i
                Return WL
            End Function

        End Class

        ''' <summary>
        ''' 調節池毎の流出量結果表示に使用するデータ
        ''' </summary>
        ''' <remarks></remarks>
        Public Class ClsAnaPondQo
            ''' <summary>
            ''' Unlike the classes above, this class and those below are not marked Serializable.
            ''' They have no constructor, so fields start at 0 and the Qo list starts empty.
            ''' </summary>
            Public Time As Int64 '秒単位
            Public TotalQo As Double
            Public Qo As New List(Of Double)
        End Class

        ''' <summary>
        ''' 2009年度に追加されたもの（一時間の最大値を求める）
        ''' </summary>
        ''' <remarks></remarks>
        Public Class ClsAnaOneStepData
            '<アイテム比較による結果表示> の流出量をLauQoの先頭から必要な時間分取り出してくる
            Public OneStep As New List(Of ClsAnaPondQo)
        End Class


        '2009年度に追加されたもの（一時間の最大値を求める）
        ''' <summary>
        ''' 出力制御調節池表へ出力する値
        ''' </summary>
        ''' <remarks></remarks>
        Public Class ClsOutflowControlEvaluation
            ''' <summary>
            ''' Starts as Guid.Empty, like ClsAnaPondOne.GuidValue, until a caller assigns it.
            ''' </summary>
            Public GuidValue As Guid
            Public PondPlanZokusei As Integer
            Public RyuikiQinMax As Double '流域からの最大流入量
            Public RyuikiYukoRiMax As Double
            Public RyuikiSintoYukoRiMax As Double
            Public RyuikiSintoMax As Double
            Public RyuikiQoutMax As Double
            Public QinMax As Double '流入量
            Public QinInOfMax As Double
            Public QinUpOfMax As Double
            Public Qc As Double '放流量
            Public QoutMax As Double '流出量
            Public QsinMax As Double '浸透量
            Public HWL As Double '計画水深
            Public Vmax As Double '貯留量
            Public Hmax As Double '水深
            Public Smax As Double '流水量
            Public Vmax2 As Double
            Public Hmax2 As Double
            Public Smax2 As Double
            '2009年に値が追加された。
            '1時間の値が0だった時は、それを含んだ2時間の平均値
            Public TimeOfFinalPond As Int64 '排水最終時刻
            Public RyuikiQinOfTime As Double '流域からの流入量(1時間平均)
            Public FromQinOfTime As Double '流入量(1時間平均)
            Public QoutOfTime As Double '流出量(1時間平均)
            Public QsinOfTime As Double '浸透量(1時間平均)
            Public TimeOfQinMax As Int64 '流入量最大時刻
            Public TimeOfQoutMax As Int64 '流出量最大時刻
            Public TimeOfVmMax As Int64 '容量最大時刻

            Public TotalTimeOfCalc As Int64 '降雨終了時刻から調節池の空の時刻までの10秒単位の時間

            ''' <summary>
            ''' New does not touch this field, so it starts at its default of 0.
            ''' </summary>
            Public TotalTimeHantei As Integer
            ''' <summary>
            ''' Resets every other field to zero or Guid.Empty. These values equal the runtime
            ''' defaults, so a new instance matches one that skips these lines.
            ''' </summary>
            Public Sub New()
                GuidValue = Guid.Empty
                PondPlanZokusei = 0
                RyuikiQinMax = 0.0#
                RyuikiYukoRiMax = 0.0#
                RyuikiSintoYukoRiMax = 0.0#
                RyuikiSintoMax = 0.0#
                RyuikiQoutMax = 0.0#
                QinMax = 0.0#
                QinInOfMax = 0.0#
                QinUpOfMax = 0.0#
                QoutMax = 0.0#
                QsinMax = 0.0#
                Vmax = 0.0#
                Hmax = 0.0#
                Smax = 0.0#
                Vmax2 = 0.0#
                Hmax2 = 0.0#
                Smax2 = 0.0#
                Qc = 0.0#
                HWL = 0.0#
                TimeOfFinalPond = 0
                RyuikiQinOfTime = 0.0#
                FromQinOfTime = 0.0#
                QoutOfTime = 0.0#
                QsinOfTime = 0.0#
                TimeOfQinMax = 0
                TimeOfQoutMax = 0
                TimeOfVmMax = 0
                TotalTimeOfCalc = 0
            End Sub
        End Class
        '2009年度に追加されたもの
        ''' <summary>
        ''' 完了ボタン押すと作成される雨水調書結果
        ''' </summary>
        ''' <remarks></remarks>
        Public Class ClsAnaKanbenData
            ''' <summary>
            ''' Has no constructor, so every numeric field starts at 0 until the result is filled.
            ''' </summary>
            Public No As Int64 '時間ステップ番号(最初のステップNoにあわせる必要あり)
            Public Time As Int64
            Public ri As Double

            Public rc As Double
            Public Qi As Double '流入量
            Public Qs As Double '浸透量
            Public qo As Double '流出量（ここまで雨水調書→解析用データクラス作成）

            Public rcc As Double '出力制御量
            Public Fc As Double '浸透能
            Public V As Double '容量
            Public V1 As Double
            Public V2 As Double
        End Class

        ''' <summary>
        ''' 静岡県雨水調書処理用データ
        ''' </summary>
        ''' <remarks></remarks>
        Public Class ClsAnaKanbenSizuoka
            ''' <summary>
            ''' The empty New leaves every Double at 0.
            ''' </summary>
            Public r1 As Double
            Public r50 As Double
            Public r100 As Double
            Public Q1 As Double
            Public Q2 As Double
            Public Qc As Double
            Public rc As Double
            Public af As Double
            Public V1 As Double
            Public V2 As Double
            Public V As Double
            Public Ori_A As Double ' A
            Public Ori_B As Double ' B
            Public Ori_D As Double ' D
            Public Dam_Q As Double
            Public Dam_h As Double
            Public Dam_HoryuD As Double
            Public Pond_Time As Double
            Public Sub New()
            End Sub
        End Class

        ''' <summary>
        ''' Hantei starts False and the Doubles start at 0 until a caller sets them.
        ''' </summary>
        Public Class ClsAnaKozuiBakiData
            Public L As Double
            Public B As Double
            Public B1 As Double
            Public B2 As Double
            Public H As Double
            Public elH As Double
            Public MarginH As Double
            Public Hantei As Boolean
            Public Sub New()
            End Sub
        End Class
    End Class


End Class
