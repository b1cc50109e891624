' Keeps the application's data directory in step with the running application version, using a
' version.xml file in that directory as the marker. CheckFile reads the marker through ReadXml
' into loadedData and compares it with data2, which holds the current version string. When the
' directory or marker is missing, or the versions differ and the old directory was backed up, the
' sample data is copied in and WriteXml stores the current version.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text

Public Class SampleData
    'データがバージョンアップした場合、バージョン情報を更新する
    Private Const versionFile As String = "version.xml"
    Private loadedData As Data
    ''' <summary>
    ''' data2 is never reassigned, so it always carries the running application version that
    ''' WriteXml serializes as the new marker.
    ''' </summary>
    Private data2 As New Data

#Region "公開メソッド"
    Public Class Data
        Public Version As String = My.Application.Info.Version.ToString
    End Class

    Public Function CheckFile() As Boolean
        Dim res As Boolean
        Dim rootDirectory As String = Common.GetMe.GetAppDirectory
        Dim fileRootPath As String = Path.Combine(rootDirectory, versionFile)
        Dim createFlag As Boolean = False

        If Directory.Exists(rootDirectory) Then
            If File.Exists(fileRootPath) Then '既にある。バージョン確認する

                'ファイル読み込み
                ReadXml(fileRootPath)

                'バージョン確認
                If loadedData IsNot Nothing Then

                    If loadedData.Version <> data2.Version Then
                        'バージョンが異なる場合は、一旦フォルダを再作成する
                        If Not Directory.Exists(Common.GetMe().GetBackUpDirectoryRoot) Then
                            Directory.CreateDirectory(Common.GetMe().GetBackUpDirectoryRoot)
                        End If

                        Dim source As String = Common.GetMe().GetAppDirectory
                        ' The backup location is chosen by the old version read from the marker,
                        ' so each earlier version gets its own copy.
                        Dim backupOrginDirectory As String = Common.GetMe().GetBackUpDirectoryOrigin(loadedData.Version)
                        ' If this backup copy fails, createFlag stays False and CheckFile returns
                        ' False without touching the data.
                        If Common.GetMe().CopyFolder(source, backupOrginDirectory) Then
                            createFlag = True
                        End If
                    Else
                        res = True
                    End If
                End If
            Else
                createFlag = True
            End If
        Else
            createFlag = True
        End If

        If createFlag Then
            If Common.GetMe().CopyFolder(Common.GetMe.GetSampleDataDirectoryOrigin, Common.GetMe.GetAppDirectory) Then
                ' The marker is written only after the sample copy succeeds, so a failed copy
                ' leaves the old or missing marker and the next call tries again.
                WriteXml(fileRootPath)
                res = True
            End If
        End If

        Return res
    End Function

#End Region

    Private Sub WriteXml(ByVal filePath As String)
        Try
            Dim writer As New XmlSerializer(GetType(Data))
            Using sw As New StreamWriter(filePath, False, New UTF8Encoding(False))
                writer.Serialize(sw, data2)
                sw.Close()
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub ReadXml(ByVal filePath As String)
        Try
            If File.Exists(filePath) Then
                Dim serializer As New XmlSerializer(GetType(Data))
                Using sr As New StreamReader(filePath, New UTF8Encoding(False))
                    ' loadedData keeps its earlier value when the file is absent.
                    loadedData = CType(serializer.Deserialize(sr), Data)
                    sr.Close()
                End Using
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class
