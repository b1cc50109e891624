''' <summary>
''' 画面共通の入力補助
''' </summary>
Module mdlGlobal

    'テキストボックスの文字をすべて選択する（フォーカスを受けたとき、打鍵で置き換えられるように）
    Public Sub Tbx_全選択(ByVal t As TextBox)
        t.SelectAll()
    End Sub

End Module
