' Checks the application license through LicenseGuard, choosing a hasp-based or file-version-based
' initialisation, and forwards verification and info lookups to it.
Namespace ExecEVVAVO
Public Class Main
    Dim LicHasLoad As Dictionary(Of String, String) = New Dictionary(Of String, String)

    ''' <summary>
    ''' Returns 0 when initialisation succeeds, 1 when it returns False, and -1 when any exception
    ''' is thrown.
    ''' </summary>
    Public Function GetLicense(fileVersionInfo As FileVersionInfo) As Integer
        Dim Result As Integer = 0
        Try
            ' The hasp path is taken only if the file is found in the current working directory.
            If App.Licensing.LicenseGuard.HaspFileExist(System.Environment.CurrentDirectory) Then
                If Not App.Licensing.LicenseGuard.InitFromHasp(fileVersionInfo, False) Then
                    Result = 1
                End If
            Else
                If Not App.Licensing.LicenseGuard.InitFromFileVersion(fileVersionInfo, False) Then
                    Result = 1
                End If
            End If
        Catch ex As Exception
            Result = -1
        End Try

        Return Result
    End Function
    
    Public Sub ReleaceLIcense()
        App.Licensing.LicenseGuard.VerifyLicenseByMode(False)
    End Sub
    Public Function GetUserName()
        Return App.Licensing.LicenseGuard.GetLicenseInfo()
    End Function


End Class
End Namespace
