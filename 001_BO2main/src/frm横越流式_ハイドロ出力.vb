Imports BochoApp

''' <summary>
''' Shows the active pond's inflow hydrograph and writes it to a file. The Load handler computes
''' HdgData once and the output button serialises that same object, so pond edits made while the
''' form is open are not picked up.
''' </summary>
Public Class frm横越流式_ハイドロ出力

    '出力するハイドログラフ（計算できなければ Nothing）
    Friend HdgData As ClsHdgData

    Private Sub InitializeForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.SuperBO2_32
        Me.Left = CInt(AppGlobals.FormPosX)
        Me.Top = CInt(AppGlobals.FormPosY)

        With AppGlobals.Bo2data
            Dim J As Integer = .ActivePond_J
            Label1.Text = AppGlobals.MakePondLabelName(J)
            Label2.Text = .GetPondShortName(J)
            TextBox1.Text = AppGlobals.TableFolderHDG & "\" & DefaultFileName()

            ' A pond below the entered status leaves HdgData as Nothing, so the peak and duration
            ' labels keep their designer text and WriteHdgFile refuses to write.
            If .GetPondStatus(J) >= BO2Status.入力済 Then
                HdgData = MakeHdgData(.GetPondOneData(J))
            End If
        End With

        If HdgData IsNot Nothing Then
            ' Peak flow is shown to three decimals, so a maximum of 12.3456 shows as "12.346
            ' (m3/s)".
            Label4.Text = Format(HdgData.HdgData.Max(), "#0.000") & " (m3/s)"
            Label6.Text = HdgData.ContinueTime & " (時間)　　時間間隔 " & HdgData.StepTime & " (分)"
        End If
    End Sub

    '池の流入ハイドログラフ（RunPondAnalysis が池の HdgData に入れるものと同じ）
    Private Function MakeHdgData(ByVal pond As ClsPondOneData) As ClsHdgData
        Dim hdg As New ClsHdgData
        Dim lastTime As Long

        ' A non-zero PondZokusei copies the pond's stored hydrograph as it is. Zero runs the
        ' calculation and takes Qo from AnaSintoRyuiki when PondPlanZokusei is 1, or from
        ' AnaRainHakei otherwise.
        If pond.PondZokusei <> 0 Then
            'ハイドロファイルから流入する池はそのハイドログラフ
            hdg.StepTime = pond.HdgStepTime
            hdg.ContinueTime = pond.HdgContinueTime
            hdg.HdgData.AddRange(pond.HdgData)
        Else
            Dim ana As New ClassBO2Calc.ClsBo2AnaData.ClsAnaPondOne
            ClassBO2Calc.CalSuperBocho2a(pond, ana)
            If pond.PondPlanZokusei = 1 Then
                For Each r In ana.AnaSintoRyuiki
                    hdg.HdgData.Add(r.Qo)
                    lastTime = r.Time
                Next
                ' The second row's Time is taken as the step, so rows at 0, 10 and 20 give
                ' StepTime 10.
                If hdg.HdgData.Count >= 2 Then hdg.StepTime = CInt(ana.AnaSintoRyuiki(1).Time)
            Else
                For Each r In ana.AnaRainHakei
                    hdg.HdgData.Add(r.Qo)
                    lastTime = r.Time
                Next
                If hdg.HdgData.Count >= 2 Then hdg.StepTime = CInt(ana.AnaRainHakei(1).Time)
            End If
            ' The duration is the last row's Time divided by 60 and rounded by CInt. A last Time
            ' of 1440 gives 24, and 90 gives 2 because 1.5 rounds to even.
            hdg.ContinueTime = CInt(lastTime / 60)
        End If

        '２点以上なければハイドログラフにならない
        If hdg.HdgData.Count < 2 Or hdg.StepTime <= 0 Then Return Nothing
        Return hdg
    End Function

    '既定のファイル名（池名.HDG）
    Private Function DefaultFileName() As String
        Dim name As String = AppGlobals.Bo2data.GetPondShortName(AppGlobals.Bo2data.ActivePond_J)
        ' An empty short name falls back to the case number, so pond 3 becomes "検討Case3.HDG".
        If name = "" Then name = "検討Case" & AppGlobals.Bo2data.ActivePond_J
        Return name & ".HDG"
    End Function

    '[参照...]
    Private Sub OnBrowseClick(sender As Object, e As EventArgs) Handles Button1.Click
        Using sfd As New SaveFileDialog()
            sfd.InitialDirectory = AppGlobals.TableFolderHDG
            sfd.FileName = DefaultFileName()
            sfd.Filter = "ハイドロファイル(*.HDG)|*.HDG|すべてのファイル(*.*)|*.*"
            sfd.FilterIndex = 1
            sfd.Title = "保存先のファイルを選択してください"
            sfd.OverwritePrompt = True
            If sfd.ShowDialog(Me) = DialogResult.OK Then
                TextBox1.Text = sfd.FileName
            End If
        End Using
    End Sub

    '[ファイル出力]
    Private Sub OnOutputClick(sender As Object, e As EventArgs) Handles Button2.Click
        Dim msg As String = WriteHdgFile(TextBox1.Text)
        If msg <> "" Then
            MsgBox(msg, MsgBoxStyle.Exclamation)
        Else
            MsgBox("ファイル名＝" & TextBox1.Text & vbCrLf & vbCrLf & "を書き込みました", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' ハイドロファイル（ClsHdgData の XML、UTF-8 BOM なし）を書き込む。
    ''' 誤りがあれば書き込まずにメッセージを返し、書き込めば "" を返す。
    ''' </summary>
    Friend Function WriteHdgFile(ByVal fileName As String) As String
        ' The checks run in order: status, then hydrograph, then file name. The first one that
        ' fails decides the message, and nothing is written.
        If AppGlobals.Bo2data.GetPondStatus(AppGlobals.Bo2data.ActivePond_J) < BO2Status.入力済 Then
            Return "詳細データの入力を行ってから「ハイドロファイル出力」が可能です"
        End If
        If HdgData Is Nothing Then
            Return "ハイドログラフが計算できません" & vbCrLf & "降雨データを確認してください"
        End If
        If fileName.Trim() = "" Then
            Return "ファイル名を入力してください"
        End If
        Try
            ' Passing False for append overwrites an existing file. Any exception from opening or
            ' serialising is returned as a message instead of being thrown.
            Using sw As New System.IO.StreamWriter(fileName, False, New System.Text.UTF8Encoding(False))
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(ClsHdgData))
                serializer.Serialize(sw, HdgData)
            End Using
        Catch ex As Exception
            Return "書き込み中にエラーが発生しました" & vbCrLf & ex.Message
        End Try
        Return ""
    End Function

    '[閉じる]
    Private Sub OnCloseClick(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

End Class
