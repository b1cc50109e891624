' Excel（表計算ソフト）の代わり：このプログラムが CreateObject("Excel.Application") で呼ぶメンバーだけを持つ、
' 何も表示・印刷しない簡単な代用品。ブックを開いて閉じるだけで、印刷プレビューと PDF 出力は行わない。
Imports System.Runtime.InteropServices

Namespace Excel
    <ProgId("Excel.Application"), ComVisible(True)>
    Public Class Application
        Public Property DisplayAlerts As Boolean = True
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public Sub Quit()
            Workbooks.Opened.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Opened As New List(Of Workbook)

        Public Function Open(ByVal Filename As String) As Workbook
            If Not IO.File.Exists(Filename) Then Throw New IO.FileNotFoundException(Filename)
            Dim book As New Workbook With {.FullName = Filename}
            Opened.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Public Property FullName As String
        Public ReadOnly Property Sheets As New Sheets

        Public Sub ExportAsFixedFormat(ByVal Type As Integer, ByVal Filename As String, ByVal Quality As Integer, ByVal IncludeDocProperties As Boolean, ByVal IgnorePrintAreas As Boolean, ByVal OpenAfterPublish As Boolean)
        End Sub

        ''' <summary>
        ''' Nothing is saved here, while Excel's Save writes the workbook to its file.
        ''' </summary>
        Public Sub Save()
        End Sub

        ''' <summary>
        ''' The book stays in Opened here; Excel removes a closed book from Workbooks.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Public Sub PrintPreview()
        End Sub
    End Class
End Namespace
