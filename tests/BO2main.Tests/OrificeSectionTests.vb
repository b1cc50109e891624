Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data

''' <summary>
''' 呑口断面の計算（frmその他_呑口断面計算）：オリフィス公式、放流管の断面検討、案件への保存
''' </summary>
Public Class OrificeSectionTests

    '手計算：A = Q / (C・√(2gH))、g = 9.8
    Private Shared Function AreaByHand(ByVal Q As Double, ByVal H As Double, ByVal C As Double) As Double
        ' Example: Q = 0.5, H = 2, C = 0.6 gives √39.2 ≈ 6.261, so A = 0.5 / (0.6 × 6.261) ≈
        ' 0.1331 m2.
        Return Q / (C * Math.Sqrt(2 * 9.8 * H))
    End Function

    '画面を表示して入力し、[計算] を押す
    Private Shared Function Calculate(ByVal Q As String, ByVal H As String, ByVal C As String, ByVal D As String) As frmその他_呑口断面計算
        ' An empty D means no pipe diameter is given. The form is returned still shown, and the
        ' caller must dispose of it.
        Dim frm As New frmその他_呑口断面計算
        frm.Show()
        frm.TextBox1.Text = Q
        frm.TextBox2.Text = H
        frm.TextBox3.Text = C
        frm.TextBox4.Text = D
        frm.Button1.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub 許容放流量と水深から手計算どおりの断面積と放流管の検討が出る()
        AppGlobals.Bo2data = New ClsBo2Data
        ' The change flag starts false, so finding it true later proves that the calculation
        ' marked the job as changed.
        AppGlobals.JobDataChangeFlag = False
        Dim A As Double = AreaByHand(0.5, 2, 0.6)
        Using frm = Calculate("0.5", "2", "0.6", "")
            With AppGlobals.Bo2data.OrificeDanmenData
                Assert.True(.EffectiveData)
                Assert.True(AppGlobals.JobDataChangeFlag)
                Assert.Equal(A, .Ori_A, 12)
                ' Ori_B is the side of a square of area A and Ori_D is the diameter of a circle of
                ' area A (A = πD²/4). For A ≈ 0.1331, B ≈ 0.3648 and D ≈ 0.4117.
                Assert.Equal(Math.Sqrt(A), .Ori_B, 12)
                Assert.Equal(2 * Math.Sqrt(A / Math.PI), .Ori_D, 12)
                '円形の直径の放流管はちょうど Q を流す
                Assert.Equal(0.5, .HoryuQ, 9)
                ' Label6 shows A to four decimals, and Label13 shows ≧ when the pipe carries at
                ' least the allowed discharge.
                Assert.Contains(Format(A, "#0.0000"), frm.Label6.Text)
                Assert.Contains("≧", frm.Label13.Text)
            End With

            ' 管径 0.3 m を入力すると流下能力は C・(π・0.3²/4)・√(2gH) で不足する
            frm.TextBox4.Text = "0.3"
            frm.Button1.PerformClick()
            ' Qp = 0.6 × 0.0707 × 6.261 ≈ 0.2655 m3/s, which is below Q = 0.5, so the label
            ' reports a shortfall.
            Dim Qp As Double = 0.6 * (Math.PI * 0.3 ^ 2 / 4) * Math.Sqrt(2 * 9.8 * 2)
            Assert.Equal(Qp, AppGlobals.Bo2data.OrificeDanmenData.HoryuQ, 12)
            Assert.Contains("不足", frm.Label13.Text)
        End Using
    End Sub

    <Fact>
    Public Sub 零や空欄や数値でない水深と放流量は入力欄とメッセージで断る()
        AppGlobals.Bo2data = New ClsBo2Data
        Using frm As New frmその他_呑口断面計算
            frm.Show()
            frm.TextBox1.Text = "0.5"
            frm.TextBox3.Text = "0.6"
            Dim errBox As TextBox = Nothing
            ' Zero, empty and non-numeric depths are each refused with the depth message, and
            ' errBox points at TextBox2. A zero discharge is refused the same way on TextBox1.
            For Each bad In {"0", "", "abc"}
                frm.TextBox2.Text = bad
                Assert.Contains("設計水深", frm.CheckInput(errBox))
                Assert.Same(frm.TextBox2, errBox)
            Next
            frm.TextBox2.Text = "2"
            frm.TextBox1.Text = "0"
            Assert.Contains("許容放流量", frm.CheckInput(errBox))
            Assert.Same(frm.TextBox1, errBox)
            frm.TextBox1.Text = "0.5"
            ' CheckInput only validates: with valid input it returns "" but computes nothing, so
            ' EffectiveData stays false.
            Assert.Equal("", frm.CheckInput(errBox))
            Assert.False(AppGlobals.Bo2data.OrificeDanmenData.EffectiveData)
        End Using
    End Sub

    <Fact>
    Public Sub 計算結果は案件の保存と読込のあとも残り画面に戻る()
        AppGlobals.Bo2data = New ClsBo2Data
        ' The results stay in AppGlobals.Bo2data after the form is disposed, so they can be saved.
        Calculate("0.25", "1.5", "0.62", "0.4").Dispose()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".BO2")
        ' The job is written as XML in UTF-8 without a byte order mark.
        Using sw As New IO.StreamWriter(path, False, New Text.UTF8Encoding(False))
            Call New XmlSerializer(GetType(ClsBo2Data)).Serialize(sw, AppGlobals.Bo2data)
        End Using
        Try
            AppGlobals.Bo2data = New ClsBo2Data
            ' LoadBo2data returns 0 on success. Bo2data was replaced just before, so every value
            ' checked must come from the file.
            Assert.Equal(0, AppGlobals.LoadBo2data(True, path))
            With AppGlobals.Bo2data.OrificeDanmenData
                Assert.True(.EffectiveData)
                Assert.Equal(0.25, .Q)
                Assert.Equal(1.5, .H)
                Assert.Equal(0.62, .C)
                Assert.Equal(0.4, .HoryuD)
                Assert.Equal(AreaByHand(0.25, 1.5, 0.62), .Ori_A, 12)
            End With
            ' A newly opened form fills its inputs and the area label from the stored
            ' OrificeDanmenData.
            Using frm As New frmその他_呑口断面計算
                frm.Show()
                Assert.Equal("0.25", frm.TextBox1.Text)
                Assert.Equal("1.5", frm.TextBox2.Text)
                Assert.Equal("0.62", frm.TextBox3.Text)
                Assert.Equal("0.4", frm.TextBox4.Text)
                Assert.Contains(Format(AreaByHand(0.25, 1.5, 0.62), "#0.0000"), frm.Label6.Text)
            End Using
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

End Class
