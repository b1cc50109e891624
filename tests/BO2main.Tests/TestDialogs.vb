Imports System.Windows.Forms

''' <summary>
''' 試験用：操作の間に開いたモーダルの画面（メッセージボックスを含む）を answer で応答する
''' answer は画面を受け取り、押すボタンの文字列（OK、はい など）を返す。空なら画面を閉じる
''' </summary>
Friend Module TestDialogs
    ''' <summary>
    ''' This is a Windows Forms timer, so Tick runs on the UI thread, including inside modal loops
    ''' started by action. Each tick answers every modal form open at that moment.
    ''' </summary>
    Friend Function Answering(ByVal action As Action, ByVal answer As Func(Of Form, String)) As List(Of String)
        Dim seen As New List(Of String)
        Dim closer As New Timer With {.Interval = 150}
        AddHandler closer.Tick, Sub()
                                    ' ToList takes a copy first, because clicking or closing
                                    ' changes OpenForms during the loop.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal).ToList()
                                        seen.Add(AllText(f))
                                        Dim press As String = answer(f)
                                        ' An empty answer matches no button and closes the form.
                                        ' Otherwise the first button whose text starts with press
                                        ' is clicked, so "OK" also matches longer captions.
                                        Dim button As Button = AllControls(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Text.StartsWith(press) And press <> "")
                                        If button IsNot Nothing Then button.PerformClick() Else f.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            action()
        Finally
            ' Disposing stops the timer even when action throws.
            closer.Dispose()
        End Try
        Return seen
    End Function

    Friend Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        ' Controls are listed depth first, each before its own children, through every nesting
        ' level.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ' 画面の文字（Mono のメッセージボックスは本文を msgbox_text に持つ）
    Friend Function AllText(ByVal f As Form) As String
        ' On forms without this field, GetField gives Nothing, ?. passes Nothing on, and CStr
        ' turns that into an empty string.
        Dim boxText = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' All texts are joined with "|" so a single Contains check can match the title, body or
        ' any control.
        Return String.Join("|", {f.Text, CStr(boxText?.GetValue(f))}.Concat(AllControls(f).Select(Function(c) c.Text)))
    End Function
End Module
