Imports App.Licensing

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' ライセンス確認：ドングルも Genuine.dll もないこの環境では、どの作業フォルダからでも拒否される
''' </summary>
Public Class LicenseTests

    Private Shared Function ProgramVersion() As FileVersionInfo
        ' The version passed to the license checks is read from the file of the assembly that
        ' contains BO2main.Common.
        Return FileVersionInfo.GetVersionInfo(GetType(BO2main.Common).Assembly.Location)
    End Function

    <Fact>
    Public Sub ライセンス確認はどの作業フォルダからでも拒否される()
        ' The checks look for Genuine.dll in the working folder, so the current directory is saved
        ' here and restored in Finally. The temp folder is then removed recursively.
        Dim saved As String = Environment.CurrentDirectory
        Dim work As String = Path.Combine(Path.GetTempPath(), "BO2lic" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(work)
        Try
            ' Genuine.dll がないフォルダ：ユーザーライセンス管理ツールの確認（メッセージなし）で拒否
            Environment.CurrentDirectory = work
            Assert.False(LicenseGuard.HaspFileExist(work))
            ' With no Genuine.dll, GetLicense returns 1, no user name is found and
            ' VerifyLicenseByMode(True) fails.
            Assert.Equal(1, New ExecEVVAVO.Main().GetLicense(ProgramVersion()))
            Assert.Equal("", New ExecEVVAVO.Main().GetUserName())
            Assert.False(LicenseGuard.VerifyLicenseByMode(True))

            ' Genuine.dll（読めないもの）があるフォルダ：HASPプロテクトの確認で拒否
            File.WriteAllBytes(Path.Combine(work, "Genuine.dll"), New Byte() {})
            ' Even an empty Genuine.dll makes HaspFileExist true and switches to the other check.
            ' InitFromHasp fails on the unreadable file, and GetLicenseInfo stays empty.
            Assert.True(LicenseGuard.HaspFileExist(work))
            Assert.False(LicenseGuard.InitFromHasp(ProgramVersion(), True))
            Assert.False(LicenseGuard.VerifyLicenseByMode(True))
            Assert.Equal("", LicenseGuard.GetLicenseInfo())
        Finally
            Environment.CurrentDirectory = saved
            Directory.Delete(work, True)
        End Try
    End Sub
End Class
