Imports System.Windows.Forms
Imports Microsoft.Win32
Imports BochoApp
Imports BO2main
Imports BO2main.ClassBO2Data

''' <summary>
''' 初期設定（frm初期設定）：レジストリへの保存と読直し、キャンセル、数値でない入力
''' </summary>
Public Class InitialSettingsTests

    ''' <summary>
    ''' The settings live under this subkey of HKEY_CURRENT_USER. Each test snapshots it first and
    ''' restores it in Finally, so the real settings survive the test.
    ''' </summary>
    Private Const IniSetteiKey As String = "JalveVan\SuperBOCHO2\IniSettei"

    'レジストリの初期設定の値を控える
    Private Shared Function ReadValues() As Dictionary(Of String, Object)
        Dim values As New Dictionary(Of String, Object)
        ' CreateSubKey opens the key or creates it, so on a machine without settings the snapshot
        ' is simply an empty dictionary.
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(IniSetteiKey)
            For Each name As String In key.GetValueNames()
                values(name) = key.GetValue(name)
            Next
        End Using
        Return values
    End Function

    '控えた値に戻す（テストが足した値は消す）
    Private Shared Sub RestoreValues(ByVal saved As Dictionary(Of String, Object))
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(IniSetteiKey)
            ' Values the test added are deleted first; the SetValue loop then writes back every
            ' saved value, recreating any that were removed.
            For Each name As String In key.GetValueNames()
                If Not saved.ContainsKey(name) Then key.DeleteValue(name)
            Next
            For Each pair In saved
                key.SetValue(pair.Key, pair.Value)
            Next
        End Using
    End Sub

    '起動時と同じく初期設定を読んでから画面を表示する
    Private Shared Function ShowForm() As frm初期設定
        ' The form shows whatever the ClsIniSettei holds, so the registry is read before showing
        ' it.
        AppGlobals.modCommon = New ClsIniSettei
        AppGlobals.modCommon.GetIniDataFromReg()
        Dim frm As New frm初期設定
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub 越流係数を変えて設定するとレジストリから読み直した値になる()
        Dim saved = ReadValues()
        Try
            Dim frm = ShowForm()
            Dim before As Double = AppGlobals.modCommon.GetEturyuKeisu(1).KanzenPramA
            ' No.3・No.4 の頁の 2 行目（No.4）の A
            frm.ComboBox1.SelectedIndex = 1
            Assert.Equal("No.4", frm.Label29.Text)
            frm.TextBox13.Text = "0.456"
            ' Button1 saves and closes the form. The in-memory value for No.4 must change while
            ' No.1 keeps its value.
            frm.Button1.PerformClick()
            Assert.True(frm.IsDisposed)
            Assert.Equal(0.456, AppGlobals.modCommon.GetEturyuKeisu(4).KanzenPramA, 12)

            ' 次の起動でも同じ値
            AppGlobals.modCommon = New ClsIniSettei
            AppGlobals.modCommon.GetIniDataFromReg()
            Assert.Equal(0.456, AppGlobals.modCommon.GetEturyuKeisu(4).KanzenPramA, 12)
            Assert.Equal(before, AppGlobals.modCommon.GetEturyuKeisu(1).KanzenPramA, 12)
            Assert.Equal("0.456", ReadValues()("EturyuKeisu4_KanzenPramA"))
        Finally
            RestoreValues(saved)
        End Try
    End Sub

    <Fact>
    Public Sub キャンセルは何も保存しない()
        Dim saved = ReadValues()
        Try
            Dim frm = ShowForm()
            Dim before As Double = AppGlobals.modCommon.GetEturyuKeisu(1).KanzenPramA
            frm.TextBox3.Text = "0.999"
            frm.TextBox21.Text = "500"
            ' Button2 closes without saving. The registry must equal the snapshot entry for entry,
            ' even though two text boxes were edited.
            frm.Button2.PerformClick()
            Assert.True(frm.IsDisposed)
            Assert.Equal(saved, ReadValues())
            AppGlobals.modCommon.GetIniDataFromReg()
            Assert.Equal(before, AppGlobals.modCommon.GetEturyuKeisu(1).KanzenPramA, 12)
        Finally
            RestoreValues(saved)
        End Try
    End Sub

    <Fact>
    Public Sub 数値でない越流係数はその欄とメッセージで断る()
        Using frm = ShowForm()
            Dim errBox As TextBox = Nothing
            ' 入力を確かめる returns "" when every field is valid. Otherwise it returns a message and
            ' sets errBox to the offending TextBox.
            Assert.Equal("", frm.入力を確かめる(errBox))
            frm.TextBox3.Text = "abc"
            Assert.Equal("越流係数 No.1 の A は数値で入力してください。", frm.入力を確かめる(errBox))
            Assert.Same(frm.TextBox3, errBox)
        End Using
    End Sub
End Class
