' Pastes tab- and line-separated text into a spread sheet from a start cell, and reads the output
' page number from the current user's registry. PasteTextToSheet takes one token at a time from
' GetNextToken, which shortens the shared rest string by reference and reports the separator that
' ended the token.
Imports Microsoft.Win32
Imports FarPoint.Win.Spread

Partial Public Class frmその他_簡便計算
    Inherits Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose; the Finally block still
            ' disposes the base if that fails.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'タブ区切り・改行区切りのテキストを指定セルから順に貼り付ける
    Private Sub PasteTextToSheet(ByVal spread As FpSpread, ByVal startRow As Integer, ByVal startCol As Integer, ByVal pasteText As String)
        Dim row As Integer
        Dim col As Integer
        Dim maxRow As Integer = spread.ActiveSheet.RowCount
        Dim maxCol As Integer = spread.ActiveSheet.ColumnCount
        Dim delimiter As String = ""
        Dim value As String = ""
        Dim rest As String = pasteText
        row = startRow
        col = startCol
        Do While rest <> ""
            value = GetNextToken(rest, delimiter)
            ' Cells outside the sheet are skipped but parsing continues, so oversized text is
            ' clipped. Example: "a<tab>b<CRLF>c" at (2,1) fills (2,1), (2,2) and (3,1).
            If row < maxRow And col < maxCol Then
                spread.ActiveSheet.Cells(row, col).Text = value
            End If
            If delimiter = vbTab Then
                col += 1
            ElseIf delimiter = vbCrLf Then
                row += 1
                col = startCol
            Else
                ' An empty delimiter means the final token was just handled.
                Exit Sub
            End If
        Loop
    End Sub

    '次の区切り（タブ・改行）までの文字列を返す。rest は区切りの後ろ、delimiter は vbTab か vbCrLf（最後の文字列では ""）
    Private Function GetNextToken(ByRef rest As String, ByRef delimiter As String) As String
        Dim pos As Integer = rest.IndexOfAny(New Char() {ControlChars.Tab, ControlChars.Cr, ControlChars.Lf})
        Dim token As String
        If pos < 0 Then
            token = rest
            rest = ""
            delimiter = ""
            Return token
        End If
        token = rest.Substring(0, pos)
        If rest(pos) = ControlChars.Tab Then
            delimiter = vbTab
            rest = rest.Substring(pos + 1)
        Else
            ' CR LF、LF、CR のどれも行の区切り
            delimiter = vbCrLf
            ' A CR directly followed by LF is one break, so it advances only one row.
            rest = rest.Substring(If(String.CompareOrdinal(rest, pos, vbCrLf, 0, 2) = 0, pos + 2, pos + 1))
        End If
        Return token
    End Function

    '出力ページ番号をレジストリから読込む
    Private Sub LoadOutputPageSetting()
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("JalveVan\SuperBOCHO2\IniSettei")
        ' CreateSubKey creates the key if it is missing; the value defaults to "1", and Val yields
        ' 0 for non-numeric text.
        BochoApp.AppGlobals.OutputPageNo = CInt(Val(key.GetValue("OutputPageNo", "1")))
        key.Close()
    End Sub

End Class
