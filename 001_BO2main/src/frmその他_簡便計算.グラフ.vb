Imports BO2main.ClassBO2Calc.ClsBo2AnaData
Imports BO2main.ClassBO2Calc
Imports BO2main.classGraMod


Partial Public Class frmその他_簡便計算
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 管理型調節池(容量図グラフ作成)用（近畿法）
    ''' </summary>
    Private Sub DrawPondGraph(ByVal Time As Long, ByVal V As List(Of ClsAnaKanbenData), ByRef Time1 As Long)

        ' Draws one volume-over-time curve from V into PictureBox2 and marks its highest point
        ' with two lines and a Vmax label. The time of that peak is returned through Time1. Time
        ' sets the right end of the horizontal axis, and GetMemoriInfo sets the vertical scale
        ' from the peak volume. The steps run in a fixed order: picture, Window, axes, ticks and
        ' numbers, then LimitWindow, the curve and the markers, and DisposePicture last.
        Dim i As Integer

        Dim cGra As New clsPicture
        Dim X1 As Double = 0
        Dim Y1 As Double = 0
        Dim X2 As Double = 0
        Dim Y2 As Double = 0

        Dim xx1(1) As Double
        Dim yy1(1) As Double
        Dim xx2(1) As Double
        Dim yy2(1) As Double

        Dim X_Max As Double
        Dim TimeM As Double
        Dim Y_Start As Double
        Dim Y_Max As Double
        Dim Y_Min As Double
        Dim Y_Plus As Double
        Dim X_Min As Double
        Dim X_Plus As Double
        Dim Xx As Double
        Dim Yy As Double
        Dim Yy_P As Double
        Dim Xx_P As Double
        Dim MemoriKankaku As Double
        Dim _DansuuKizame As Double
        Dim Tani As String = ""


        Dim Pen_BaseL As New Pen(GetPen(), 1)
        Dim Pen_BaseL2 As New Pen(GetPen(), 2)
        Dim Pen_BlackDash As New Pen(GetPen(), 1)
        Pen_BlackDash.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Dim Pen_LL2 As New Pen(GetPen_Blue(), 1)
        Dim Pen_LBlack As New Pen(GetPen_Blue(), 1)

        Dim Pen_V1L As New Pen(GetPen_Red(), 1)  'ブラシの作成(赤色）
        Dim Pen_V2L As New Pen(GetPen_Blue(), 1)

        Dim Pen_V1 As New Pen(GetPen_Red(), 2)  'ブラシの作成(赤色）
        Dim Pen_V2 As New Pen(GetPen_Blue(), 2)

        Dim BlackBrush As System.Drawing.Brush = SetBrushBlack()
        Dim BlueBrush As System.Drawing.Brush = SetBrush()
        Dim RedBrush As System.Drawing.Brush = SetBrushRed()
        Dim BlueBrush2 As System.Drawing.Brush = SetBrushBlue()
        Dim YellowBrush As System.Drawing.Brush = SetBrushYellow()

        ' TimeM is the interval between hour numbers and long ticks. A duration up to 5 gives 60,
        ' over 5 up to 10 gives 120, and anything larger gives 300. The x units are minutes,
        ' because the labels divide by 60 and carry "(hr)". A duration of 8 therefore numbers the
        ' axis 0, 2, 4 and so on.
        Select Case _kanbenData.RainContinueTime

            Case Is <= 5
                TimeM = 60

            Case Is <= 10
                TimeM = 120

            Case Else
                TimeM = 300

        End Select

        ' ピクチャボックスのセット
        Call cGra.SetPicture(Me.PictureBox2, 0)

        Dim V_MIN As Double = 0

        ' Ｙ軸の大きさを設定

        Dim V1_MAX As Double = 0

        Dim YMax As Double

        ' Scans every point for the largest V. The strict > keeps the first time at which the
        ' maximum occurs. If the list is empty or no V is above 0, both V1_MAX and YMax stay 0.
        For i = 0 To V.Count - 1
            If V(i).V > V1_MAX Then
                V1_MAX = V(i).V
                YMax = V(i).Time
            End If
        Next

        ' Time1 is a Long, so the Double peak time is rounded to the nearest whole number, with
        ' halves going to even. For example, 36.5 becomes 36 and 37.5 becomes 38.
        Time1 = YMax

        ' Turns the range 0..V1_MAX into the values used below: the first tick Y_Start, the top
        ' Y_Max, the numbered interval MemoriKankaku, the tick step _DansuuKizame and the format
        ' pattern Tani for the numbers.
        Call BochoApp.AppGlobals.GetMemoriInfo(V_MIN, V1_MAX, Y_Start, Y_Max, MemoriKankaku, _DansuuKizame, Tani)

        X_Max = Time

        ' Pads the drawing range by 10% at each end, which leaves room left of and below the
        ' origin for ticks and numbers. With Time 600 and Y_Max 50, x runs from -60 to 660 and y
        ' from -5 to 55. X_Min and Y_Min hold the upper ends.
        X_Plus = -X_Max * 0.1
        X_Min = X_Max * 1.1
        Y_Plus = -Y_Max * 0.1
        Y_Min = Y_Max * 1.1


        Call cGra.Window(X_Plus, X_Min, Y_Plus, Y_Min)

        cGra.SetPen(New System.Drawing.Pen(GetPen(), 1))
        cGra.SetColor(BlackBrush)

        Call cGra.SetPen(Pen_BaseL2)

        Call cGra.Line(0, 0, X_Max, 0)

        '横軸目盛り
        Call cGra.SetPen(Pen_BaseL)

        ' Ticks run every 60 minutes. The bound X_Max+20 is converted to Integer, so with X_Max
        ' 590 the bound is 610 and a tick at 600 lands just past the axis end. Ticks for which
        ' ChkMod0 returns True against TimeM are 6 scale units long and the others 3. Each length
        ' is converted through GetScakeFactorY and drawn downward from the axis.
        For i = 0 To (X_Max + 20) Step 60
            Xx = i
            Xx_P = i

            If BochoApp.AppGlobals.ChkMod0(Xx, TimeM) = True Then
                Yy = -6 * cGra.GetScakeFactorY
            Else
                Yy = -3 * cGra.GetScakeFactorY
            End If

            Yy_P = 0

            Call cGra.Line(Xx, Yy, Xx_P, Yy_P)
        Next


        ' At each TimeM step, i/60 + 0.1 is converted to Integer for the label. For example, i =
        ' 300 gives 5.1, which becomes 5. Because TimeM is always a multiple of 60, i/60 is
        ' already whole.
        For i = 0 To X_Max Step TimeM
            Xx = i
            Yy = -8 * cGra.GetScakeFactorY
            Dim hour As Integer = i / 60 + 0.1
            Call cGra.Text(Xx, Yy, hour & "", 8, 1, 0)
        Next
        ' Yy still holds the baseline from the number loop, so "(hr)" lines up with the hour
        ' numbers, 5 scale units past the axis end.
        Xx = X_Max + 5 * cGra.GetScakeFactorX
        Call cGra.Text(Xx, Yy, "(hr)", 8, 0, 0)

        Call cGra.SetPen(Pen_BaseL2)

        ' The vertical axis line stops at the data peak V1_MAX, not at the rounded Y_Max used for
        ' the ticks.
        Call cGra.Line(0, V_MIN, 0, V1_MAX)

        '縦軸目盛り

        Call cGra.SetPen(Pen_BaseL)

        ' The bound gets an extra third of a step so that a tick meant to land on Y_Max still runs
        ' when repeated Double additions overshoot it slightly. With a step of 10 and Y_Max 50,
        ' the limit is 53.33. Positions where ChkMod0 is True against MemoriKankaku get 6-unit
        ' ticks and the others 3-unit ticks.
        For Yy = Y_Start To Y_Max + _DansuuKizame / 3 Step _DansuuKizame

            If BochoApp.AppGlobals.ChkMod0(Yy, MemoriKankaku) = True Then
                Xx = -6 * cGra.GetScakeFactorX
            Else
                Xx = -3 * cGra.GetScakeFactorX
            End If
            Xx_P = 0
            Call cGra.Line(Xx, Yy, Xx_P, Yy)

        Next

        '縦軸目盛り数字、単位
        cGra.SetColor(BlackBrush)

        ' Walks the same positions as the tick loop, but only the long-tick positions get a
        ' number. Each number is formatted with the pattern Tani and placed 8 scale units left of
        ' the axis.
        For Yy = Y_Start To Y_Max + _DansuuKizame / 3 Step _DansuuKizame

            If BochoApp.AppGlobals.ChkMod0(Yy, MemoriKankaku) = True Then
                Xx = -8 * cGra.GetScakeFactorX
                Call cGra.Text(Xx, Yy, Format(Yy, Tani), 8, 5, 0)
            End If

        Next


        Xx = 0

        ' The axis title sits 5 scale units above the peak of the curve.
        Yy = V1_MAX + 5 * cGra.GetScakeFactorY

        Call cGra.Text(Xx, Yy, "容量V(m3)", 8, 7, 0)


        ' Called after all axis parts and before the curve and markers, with the plotting box
        ' 0..X_Max by 0..V1_MAX.
        Call cGra.LimitWindow(0, X_Max, 0, V1_MAX)

        cGra.SetPen(New System.Drawing.Pen(GetPen(), 1))

        ' Joins consecutive points in list order with straight segments, so V must already be
        ' ordered by Time. With fewer than two points the loop body never runs.
        For i = 0 To V.Count - 2

            X1 = V(i).Time
            Y1 = V(i).V
            X2 = V(i + 1).Time
            Y2 = V(i + 1).V
            Call cGra.Line(X1, Y1, X2, Y2)
        Next


        cGra.SetPen(New System.Drawing.Pen(GetPen_Red(), 1))

        Call cGra.SetPen(Pen_LBlack)


        cGra.SetColor(RedBrush)

        ' The two marker lines meet at the peak. A peak of 120 m3 at 90 gives lines from (90,0) to
        ' (90,120) and from (0,120) to (90,120).
        X1 = YMax
        Y1 = 0
        X2 = YMax
        Y2 = V1_MAX

        Call cGra.Line(X1, Y1, X2, Y2)

        X1 = 0
        Y1 = V1_MAX
        X2 = YMax
        Y2 = V1_MAX
        Call cGra.Line(X1, Y1, X2, Y2)

        Xx = YMax
        Yy = V1_MAX + 8 * cGra.GetScakeFactorY

        ' The label sits 8 scale units above the peak with three decimals. A peak of 123.4567
        ' shows as "Vmax=123.457(m3)".
        Call cGra.Text(Xx, Yy, "Vmax=" & Format(V1_MAX, "#0.000") & "(m3)", 10, 7, 0)

        ' Ends the drawing once all lines and text for this graph are done.
        Call cGra.DisposePicture()

    End Sub
    ''' <summary>
    ''' 管理型調節池(容量図グラフ作成)用（浜松方式）
    ''' </summary>
    Private Sub DrawInfiltrationGraph(ByVal Time As Long, ByVal V As List(Of ClsAnaKanbenData), ByRef Time1 As Long)

        ' Uses the same layout as DrawPondGraph but plots two curves from one list, V1 (浸透処理区域)
        ' and V2 (直接流出区域). Each curve gets its own peak lines and a coloured Vmax label. The
        ' vertical scale covers the larger peak, and Time1 returns the later of the two peak
        ' times.
        Dim i As Integer

        Dim cGra As New clsPicture
        Dim X1 As Double = 0
        Dim Y1 As Double = 0
        Dim X2 As Double = 0
        Dim Y2 As Double = 0

        Dim xx1(1) As Double
        Dim yy1(1) As Double
        Dim xx2(1) As Double
        Dim yy2(1) As Double

        Dim X_Max As Double
        Dim TimeM As Double
        Dim Y_Start As Double
        Dim Y_Max As Double
        Dim Y_Min As Double
        Dim Y_Plus As Double
        Dim X_Min As Double
        Dim X_Plus As Double
        Dim Xx As Double
        Dim Yy As Double
        Dim Yy_P As Double
        Dim Xx_P As Double
        Dim MemoriKankaku As Double
        Dim _DansuuKizame As Double
        Dim Tani As String = ""

        Dim Pen_BaseL As New Pen(GetPen(), 1)
        Dim Pen_BaseL2 As New Pen(GetPen(), 2)
        Dim Pen_BlackDash As New Pen(GetPen(), 1)
        Pen_BlackDash.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Dim Pen_LL2 As New Pen(GetPen_Blue(), 1)
        Dim Pen_LBlack As New Pen(GetPen_Blue(), 1)

        Dim Pen_V1L As New Pen(GetPen_Red(), 1)  'ブラシの作成(赤色）
        Dim Pen_V2L As New Pen(GetPen_Blue(), 1)

        Dim Pen_V1 As New Pen(GetPen_Red(), 2)  'ブラシの作成(赤色）
        Dim Pen_V2 As New Pen(GetPen_Blue(), 2)

        Dim BlackBrush As System.Drawing.Brush = SetBrushBlack()
        Dim BlueBrush As System.Drawing.Brush = SetBrush()
        Dim RedBrush As System.Drawing.Brush = SetBrushRed()
        Dim BlueBrush2 As System.Drawing.Brush = SetBrushBlue()
        Dim YellowBrush As System.Drawing.Brush = SetBrushYellow()

        Select Case _kanbenData.RainContinueTime

            Case Is <= 5
                TimeM = 60

            Case Is <= 10
                TimeM = 120

            Case Else
                TimeM = 300

        End Select

        ' ピクチャボックスのセット
        Call cGra.SetPicture(Me.PictureBox2, 0)

        Dim V_MIN As Double = 0

        ' Ｙ軸の大きさを設定

        Dim V_MAX As Double
        Dim V1_MAX As Double = 0
        Dim V2_MAX As Double = 0

        Dim YMax As Double
        Dim Y2Max As Double

        ' Finds both peaks in one pass. Each keeps the first time its maximum occurs, and each
        ' stays at 0 for an empty list.
        For i = 0 To V.Count - 1
            If V(i).V1 > V1_MAX Then
                V1_MAX = V(i).V1
                YMax = V(i).Time
            End If
            If V(i).V2 > V2_MAX Then
                V2_MAX = V(i).V2
                Y2Max = V(i).Time
            End If

        Next

        ' Time1 and V_MAX take the larger of the two values each. If V1 peaks at 120 at time 90
        ' and V2 peaks at 80 at time 150, then Time1 is 150 and V_MAX is 120, so both curves fit
        ' one scale.
        Time1 = YMax

        If Y2Max > Time1 Then
            Time1 = Y2Max
        End If

        V_MAX = V1_MAX

        If V2_MAX > V_MAX Then
            V_MAX = V2_MAX
        End If

        Call BochoApp.AppGlobals.GetMemoriInfo(V_MIN, V_MAX, Y_Start, Y_Max, MemoriKankaku, _DansuuKizame, Tani)

        X_Max = Time

        X_Plus = -X_Max * 0.1
        X_Min = X_Max * 1.1
        Y_Plus = -Y_Max * 0.1
        Y_Min = Y_Max * 1.1


        Call cGra.Window(X_Plus, X_Min, Y_Plus, Y_Min)

        cGra.SetPen(New System.Drawing.Pen(GetPen(), 1))

        cGra.SetColor(BlackBrush)

        Call cGra.SetPen(Pen_BaseL2)

        Call cGra.Line(0, 0, X_Max, 0)

        '横軸目盛り
        Call cGra.SetPen(Pen_BaseL)

        For i = 0 To (X_Max + 20) Step 60
            Xx = i
            Xx_P = i

            If BochoApp.AppGlobals.ChkMod0(Xx, TimeM) = True Then
                Yy = -6 * cGra.GetScakeFactorY
            Else
                Yy = -3 * cGra.GetScakeFactorY
            End If

            Yy_P = 0

            Call cGra.Line(Xx, Yy, Xx_P, Yy_P)
        Next


        For i = 0 To X_Max Step TimeM
            Xx = i
            Yy = -8 * cGra.GetScakeFactorY
            Dim hour As Integer = i / 60 + 0.1
            Call cGra.Text(Xx, Yy, hour & "", 8, 1, 0)
        Next
        Xx = X_Max + 5 * cGra.GetScakeFactorX
        Call cGra.Text(Xx, Yy, "(hr)", 8, 0, 0)

        Call cGra.SetPen(Pen_BaseL2)

        ' The axis line reaches the larger of the two peaks.
        Call cGra.Line(0, V_MIN, 0, V_MAX)

        '縦軸目盛り
        Call cGra.SetPen(Pen_BaseL)

        For Yy = Y_Start To Y_Max + _DansuuKizame / 3 Step _DansuuKizame

            If BochoApp.AppGlobals.ChkMod0(Yy, MemoriKankaku) = True Then
                Xx = -6 * cGra.GetScakeFactorX
            Else
                Xx = -3 * cGra.GetScakeFactorX
            End If
            Xx_P = 0
            Call cGra.Line(Xx, Yy, Xx_P, Yy)

        Next

        '縦軸目盛り数字、単位
        cGra.SetColor(BlackBrush)

        For Yy = Y_Start To Y_Max + _DansuuKizame / 3 Step _DansuuKizame

            If BochoApp.AppGlobals.ChkMod0(Yy, MemoriKankaku) = True Then
                Xx = -8 * cGra.GetScakeFactorX
                Call cGra.Text(Xx, Yy, Format(Yy, Tani), 8, 5, 0)
            End If

        Next


        Xx = 0

        Yy = V_MAX + 5 * cGra.GetScakeFactorY

        Call cGra.Text(Xx, Yy, "容量V(m3)", 8, 7, 0)


        ' Both curves are drawn after a call with the same box 0..X_Max by 0..V_MAX, so they share
        ' one scale. The second call before the V2 curve passes identical values.
        Call cGra.LimitWindow(0, X_Max, 0, V_MAX)

        cGra.SetPen(New System.Drawing.Pen(GetPen(), 1))

        For i = 0 To V.Count - 2

            X1 = V(i).Time
            Y1 = V(i).V1
            X2 = V(i + 1).Time
            Y2 = V(i + 1).V1
            Call cGra.Line(X1, Y1, X2, Y2)
        Next


        Call cGra.SetPen(Pen_LBlack)

        X1 = YMax
        Y1 = 0
        X2 = YMax
        Y2 = V1_MAX

        Call cGra.Line(X1, Y1, X2, Y2)

        X1 = 0
        Y1 = V1_MAX
        X2 = YMax
        Y2 = V1_MAX
        Call cGra.Line(X1, Y1, X2, Y2)

        Xx = YMax
        Yy = V1_MAX + 8 * cGra.GetScakeFactorY

        cGra.SetColor(RedBrush)

        ' X_Min is 1.1 × X_Max, so the test compares the peak time with 0.55 × X_Max. With Time
        ' 600, a peak before 330 uses 6 as the fifth Text argument and a later peak uses 8. The
        ' same rule is applied to the V2 label.
        If Xx < X_Min / 2 Then
            cGra.Text(Xx, Yy, "浸透処理区域 Vmax=" & Format(V1_MAX, "#0.000") & "(m3)", 10, 6, 0)
        Else
            cGra.Text(Xx, Yy, "浸透処理区域 Vmax=" & Format(V1_MAX, "#0.000") & "(m3)", 10, 8, 0)
        End If


        Call cGra.LimitWindow(0, X_Max, 0, V_MAX)

        cGra.SetPen(New System.Drawing.Pen(GetPen(), 1))

        For i = 0 To V.Count - 2

            X1 = V(i).Time
            Y1 = V(i).V2
            X2 = V(i + 1).Time
            Y2 = V(i + 1).V2
            Call cGra.Line(X1, Y1, X2, Y2)
        Next

        Call cGra.SetPen(Pen_LBlack)

        ' The V2 peak lines follow the same pattern as V1, meeting at (Y2Max, V2_MAX).
        X1 = Y2Max
        Y1 = 0
        X2 = Y2Max
        Y2 = V2_MAX
        Call cGra.Line(X1, Y1, X2, Y2)

        X1 = 0
        Y1 = V2_MAX
        X2 = Y2Max
        Y2 = V2_MAX
        Call cGra.Line(X1, Y1, X2, Y2)

        Xx = Y2Max
        Yy = V2_MAX + 8 * cGra.GetScakeFactorY
        '直接流出域 Vmax
        cGra.SetColor(YellowBrush)

        If Xx < X_Min / 2 Then
            cGra.Text(Xx, Yy, "直接流出区域 Vmax=" & Format(V2_MAX, "#0.000") & "(m3)", 10, 6, 0)
        Else
            cGra.Text(Xx, Yy, "直接流出区域 Vmax=" & Format(V2_MAX, "#0.000") & "(m3)", 10, 8, 0)
        End If


        Call cGra.DisposePicture()

    End Sub

    ''' <summary>
    ''' Fills Label100 to Label107 with results read from the shared ClassBO2Calc.AnaKanbenShizuoka,
    ''' so the calculation must have stored them first. Nothing is recomputed here. Each equation
    ''' line prints stored operands and stored results side by side.
    ''' </summary>
    Private Sub ShowResultLabels()

        Dim S As ClsBo2AnaData.ClsAnaKanbenSizuoka = ClassBO2Calc.AnaKanbenShizuoka

        Dim Label As String
        Dim Q1 As Double = S.Q1
        Dim Q2 As Double = S.Q2
        Dim Qc As Double = S.Qc
        Dim rc As Double = S.rc
        Dim V1 As Double = S.V1
        Dim V2 As Double = S.V2
        Dim V As Double = S.V
        Dim Ori_A As Double = S.Ori_A
        Dim Ori_B As Double = S.Ori_B
        Dim Dam_Q As Double = S.Dam_Q
        Dim Dam_h As Double = S.Dam_h
        Dim Dam_HoryuD As Double = S.Dam_HoryuD
        Dim Pond_Time As Double = S.Pond_Time


        ' Flows use four decimals. Q1 0.5, Q2 0.12 and Qc 0.38 print as "Q1 = Q-Q2 =
        ' 0.5000-0.1200=0.3800(m3/s)".
        Label = "Q1 = Q-Q2 = " & Format(Q1, "#0.0000") & "-" & Format(Q2, "#0.0000") & "=" & Format(Qc, "#0.0000") & "(m3/s)"
        Label100.Text = Label
        Label = "rc = 360・Q1/(f2・A') = " & Format(rc, "#0.00") & "(mm/h)"
        Label101.Text = Label
        ' Volumes use three decimals. V1 100.5, V2 20.25 and V 120.75 print as "V = V1+V2 =
        ' 100.500+20.250=120.750(m3)".
        Label = "V = V1+V2 = " & Format(V1, "#0.000") & "+" & Format(V2, "#0.000") & "=" & Format(V, "#0.000") & "(m3)"
        Label102.Text = Label
        Label = "放流口の必要断面積　a = " & Format(Ori_A, "#0.0000") & "(m2)"
        Label103.Text = Label
        Label = "正方形の場合の１辺    = " & Format(Ori_B, "#0.000") & "(m)"
        Label104.Text = Label
        Label = "越流水深は、h = " & Format(Dam_h, "#0.000") & "(m)以上必要である"
        Label105.Text = Label


        ' Label106 follows the pipe option: 0 shows なし, and 1 shows the required pipe diameter
        ' with three decimals.
        Select Case _kanbenData.Sizuoka_HoryuKanKento

            Case 0
                Label = "なし"

            Case 1
                Label = "放流管は、管径 = " & Format(Dam_HoryuD, "#0.000") & "(m)以上の放流管が必要である"
            Case 2

        End Select

        Label106.Text = Label

        ' Pond_Time is shown with two decimals followed by a space.
        Label = "t = " & Format(Pond_Time, "#0.00") & "(時間) "

        If Pond_Time <= 24 Then
            Label = Label & ""
        Else
            Label = Label & ""
        End If

        Label107.Text = Label

        ' All eight result labels are given the same blue text colour.
        Dim LabelColor As Color = Color.Blue

        With Label100
            .ForeColor = LabelColor
        End With

        With Label101
            .ForeColor = LabelColor
        End With
        With Label102
            .ForeColor = LabelColor
        End With

        With Label103
            .ForeColor = LabelColor
        End With
        With Label104
            .ForeColor = LabelColor
        End With
        With Label105
            .ForeColor = LabelColor
        End With

        With Label106
            .ForeColor = LabelColor
        End With
        With Label107
            .ForeColor = LabelColor
        End With


    End Sub

    ''' <summary>
    ''' Checks the inputs the current calculation mode needs and stops at the first one missing. It
    ''' shows a message and sets TabTag, and where given TabIndex, ObjName or ObjName2, so the
    ''' caller can bring the matching tab and control forward. It then returns False. True means
    ''' every check in the chosen list passed or was accepted.
    ''' </summary>
    Private Function ValidateInputs(ByRef TabTag As String, _
                           ByRef TabIndex As Integer, _
                           ByRef ObjName As TextBox, _
                           ByRef ObjName2 As FarPoint.Win.Spread.FpSpread) As Boolean


        Dim i As Integer
        Dim j As Integer
        Dim kbn As Integer
        Dim Cal_kbn_Flag As Integer
        Dim PrtFlag As Integer

        Dim CalStr As String = ""
        Dim CalStr2(20) As String

        ' These mode fields choose a comma-separated list of check codes. The checks run in list
        ' order, so the first failing code decides the message. With method 0, calculation 2 and
        ' OnOffSite 0, the list "1,2,8,3,…" reports a missing Tc before a missing Qc.
        Cal_kbn_Flag = _kanbenData.KanbenMethod
        kbn = _kanbenData.KouuKyodoInpMode
        j = _kanbenData.KanbenCalNo
        PrtFlag = _kanbenData.OnOffSite

        ' Set before the loop so the function returns True when the loop finishes without an early
        ' Return False.
        ValidateInputs = True

        Select Case Cal_kbn_Flag

            Case 0
                Select Case j
                    Case 0
                        CalStr = "1,2,3,4,5,10"
                    Case 1
                        CalStr = "1,2,5,6,7,10,36,37"
                    Case 2
                        If PrtFlag = 0 Then        '0-1(表A-1に表記があるもの）
                            CalStr = "1,2,8,3,4,5,9,10,11"            '0-2  (表A－1に表記がないもの）
                        Else
                            CalStr = "1,2,3,4,5,9,10,11"
                        End If
                End Select

            Case 1
                Select Case kbn
                    Case 0
                        CalStr = "12,13,14,8,15,16,17,18,19,20,22,23"    '開発区域、開発後、開発前
                    Case 1
                        CalStr = "32,33,34,8,15,16,17,18,19,20,22,23"    '開発区域、開発後、開発前
                End Select
            ' For a method other than 0 or 1, or a sub-value with no matching Case, no list is
            ' chosen and CalStr stays empty.
            Case Else
                Exit Select
        End Select


        ' CutCSVline fills CalStr2 from CalStr, and its return value sets the loop count. CalStr2
        ' has 21 slots, and the longest list here has 12 codes. Val followed by CInt turns each
        ' text token into the Case number.
        For i = 0 To BochoApp.AppGlobals.CutCSVline(CalStr, CalStr2) - 1

            Select Case CInt(Val(CalStr2(i)))

                ' Codes 1, 12, 13 and 14 fail when either coefficient is zero. When both are zero,
                ' the second If overwrites ObjName, so the focus goes to the m box, for example
                ' TextBox13 for code 1.
                Case 1
                    If _kanbenData.a1 = 0 Or _kanbenData.m1 = 0 Then
                        MsgBox("調節池検討用の降雨強度式データが未入力です")
                        TabTag = "TabPage1"
                        If _kanbenData.a1 = 0 Then
                            ObjName = TextBox10
                        End If

                        If _kanbenData.m1 = 0 Then
                            ObjName = TextBox13
                        End If
                        Return False
                    End If

                ' Codes 1, 2, 8, 12 to 20, 22, 23 and 32 to 34 leave TabIndex as the caller passed
                ' it. Only the other codes set it.
                Case 2
                    If _kanbenData.RainContinueTime <= 0 Then
                        MsgBox("降雨継続時間 T が未入力です")
                        TabTag = "TabPage1"
                        ObjName = TextBox2
                        Return False
                    End If

                Case 3
                    If _kanbenData.Qc <= 0 Then
                        MsgBox("許容放流量 Qc が未入力です")
                        TabTag = "TabPage1"
                        TabIndex = 0
                        ObjName = TextBox4
                        Return False
                    End If

                Case 4
                    If _kanbenData.Z <= 0 Then
                        MsgBox("定数 Z が未入力です")
                        TabTag = "TabPage1"
                        TabIndex = 0
                        ObjName = TextBox5
                        Return False
                    End If

                ' Checks on area tables return the spread in ObjName2 instead of ObjName, with
                ' TabIndex 1. This covers codes 5 and 9 and prompts 10 and 11.
                Case 5
                    If _kanbenData.ShoriKuiki_AllMenseki <= 0 Then
                        MsgBox("直接流出域情報が未入力です")
                        TabTag = "TabPage2"
                        TabIndex = 1
                        ObjName2 = Fs1
                        Return False
                    End If


                Case 6
                    If _kanbenData.SintoBottomMenseki <= 0 Then
                        MsgBox("浸透池：底面堰が未入力です")
                        TabTag = "TabPage2"
                        TabIndex = 0
                        ObjName = TextBox6
                        Return False
                    End If


                Case 7
                    If _kanbenData.SintoFactorK <= 0 Then
                        MsgBox("浸透池：浸透係数 K が未入力です")
                        TabTag = "TabPage2"
                        TabIndex = 0
                        ObjName = TextBox7
                        Return False
                    End If


                ' Codes 36 and 37 fail only when SintoHCFlag is 1. With any other flag value, H
                ' and C are not required.
                Case 36
                    If _kanbenData.SintoHCFlag = 1 And _kanbenData.SintoH <= 0 Then
                        MsgBox("浸透池：設計水頭(Ｈ)が未入力です")
                        TabTag = "TabPage2"
                        TabIndex = 0
                        ObjName = TextBox14
                        Return False
                    End If


                Case 37
                    If _kanbenData.SintoHCFlag = 1 And _kanbenData.SintoC <= 0 Then
                        MsgBox("浸透池：影響係数(Ｃ)が未入力です")
                        TabTag = "TabPage2"
                        TabIndex = 0
                        ObjName = TextBox9
                        Return False
                    End If



                Case 8

                    If _kanbenData.KozuiArrivalTime <= 0 Then
                        MsgBox("洪水到達時間 Tc が未入力です")
                        TabTag = "TabPage1"
                        ObjName = TextBox3
                        Return False
                    End If

                Case 9

                    If _kanbenData.SintoShoriKuiki_AllMenseki <= 0 Then
                        MsgBox("浸透処理区域情報が未入力です")
                        TabTag = "TabPage2"
                        TabIndex = 1
                        ObjName2 = Fs2
                        Return False
                    End If
                Case 10

                    ' The stored area is multiplied by 10000 before it is compared with the 100 ㎡
                    ' in the message, so 0.005 becomes 50 and triggers the question. Answering Yes
                    ' lets the loop go on to the next code. No returns False with the focus on
                    ' Fs1. Code 11 works the same way on Fs2.
                    If _kanbenData.ShoriKuiki_AllMenseki * 10000 <= 100 Then
                        If MsgBox("直接流出域面積が100㎡以下ですが正しいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            TabTag = "TabPage2"
                            TabIndex = 1
                            ObjName2 = Fs1
                            Return False
                        End If
                    End If
                Case 11

                    If _kanbenData.SintoShoriKuiki_AllMenseki * 10000 <= 100 Then
                        If MsgBox("浸透処理区域面積が100㎡以下ですが正しいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            TabTag = "TabPage2"
                            TabIndex = 1
                            ObjName2 = Fs2
                            Return False
                        End If
                    End If

                Case 12
                    If _kanbenData.a1 = 0 Or _kanbenData.m1 = 0 Then
                        MsgBox("調節池検討用の降雨強度式(1/50)データが未入力です")
                        TabTag = "TabPage1"
                        If _kanbenData.a1 = 0 Then
                            ObjName = TextBox10
                        End If

                        If _kanbenData.m1 = 0 Then
                            ObjName = TextBox13
                        End If
                        Return False
                    End If

                Case 13
                    If _kanbenData.a2 = 0 Or _kanbenData.m2 = 0 Then
                        MsgBox("下流流下能力検討用の降雨強度式データが未入力です")
                        TabTag = "TabPage1"
                        If _kanbenData.a2 = 0 Then
                            ObjName = TextBox20
                        End If

                        If _kanbenData.m2 = 0 Then
                            ObjName = TextBox23
                        End If
                        Return False
                    End If

                Case 14
                    If _kanbenData.a3 = 0 Or _kanbenData.m3 = 0 Then
                        MsgBox("余水吐検討用の降雨強度式（1/100）データが未入力です")
                        TabTag = "TabPage1"
                        If _kanbenData.a3 = 0 Then
                            ObjName = TextBox30
                        End If

                        If _kanbenData.m3 = 0 Then
                            ObjName = TextBox33
                        End If
                        Return False
                    End If

                ' Codes 15 to 23 each require a positive value and fail on zero or a negative
                ' value.
                Case 15
                    If _kanbenData.Sizuoka_A1 <= 0 Then
                        MsgBox("調節池流入域　開発区域内面積 A1データが未入力です")
                        TabTag = "TabPage2"
                        ObjName = TextBox51
                        Return False
                    End If

                Case 16
                    If _kanbenData.Sizuoka_A2 <= 0 Then
                        MsgBox("調節池流入域　開発区域外面積 A2データが未入力です")
                        TabTag = "TabPage2"
                        ObjName = TextBox52
                        Return False
                    End If

                Case 17
                    If _kanbenData.Sizuoka_A3 <= 0 Then
                        MsgBox("開発区域内　直接流出域面積 A3データが未入力です")
                        TabTag = "TabPage2"
                        ObjName = TextBox53
                        Return False
                    End If

                Case 18
                    If _kanbenData.Sizuoka_f1 <= 0 Then
                        MsgBox("流出係数　開発後 ｆ１データが未入力です")
                        TabTag = "TabPage2"
                        ObjName = TextBox54
                        Return False
                    End If

                Case 19
                    If _kanbenData.Sizuoka_f2 <= 0 Then
                        MsgBox("流出係数　開発前 ｆ2データが未入力です")
                        TabTag = "TabPage2"
                        ObjName = TextBox55
                        Return False
                    End If

                Case 20
                    If _kanbenData.Sizuoka_h1 <= 0 Then
                        MsgBox("調節池高さ　ＨＷＬと放流口中心の高低差が未入力です")
                        TabTag = "TabPage2"
                        ObjName = TextBox56
                        Return False
                    End If


                Case 22
                    If _kanbenData.Sizuoka_B0 <= 0 Then
                        MsgBox("洪水吐の幅　水通長　底幅　Ｂ０データが未入力です")
                        TabTag = "TabPage2"
                        ObjName = TextBox58
                        Return False
                    End If

                Case 23
                    If _kanbenData.Sizuoka_B1 <= 0 Then
                        MsgBox("洪水吐の幅　水通長　上幅　Ｂ１データが未入力です")
                        TabTag = "TabPage2"
                        ObjName = TextBox59

                        Return False

                    End If

                ' Codes 32 to 34 replace 12 to 14 when KouuKyodoInpMode is 1. They check single
                ' intensity values ri1 to ri3 instead of the a and m coefficient pairs.
                Case 32
                    If _kanbenData.ri1 <= 0 Then
                        MsgBox("1/50 確率降雨強度データが未入力です")
                        TabTag = "TabPage1"
                        ObjName = TextBox41
                        Return False
                    End If
                Case 33
                    If _kanbenData.ri2 <= 0 Then
                        MsgBox("下流無害降雨強度データが未入力です")
                        TabTag = "TabPage1"
                        ObjName = TextBox42
                        Return False
                    End If
                Case 34
                    If _kanbenData.ri3 <= 0 Then
                        MsgBox("1/100 確率降雨強度データが未入力です")
                        TabTag = "TabPage1"
                        ObjName = TextBox43
                        Return False
                    End If

            End Select

        Next

    End Function

End Class
