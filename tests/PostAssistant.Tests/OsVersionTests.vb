Public Class OsVersionTests

    ' The tests run under Mono on Linux, where Environment.OSVersion is neither Win32 platform.
    <Fact>
    Public Sub OsVersionIsNothingOffWindows()
        Assert.Equal(PlatformID.Unix, Environment.OSVersion.Platform)
        Assert.Null(VistaDHMLInstallerHelper.modMain.OS_Version())
    End Sub

End Class
