Imports System.IO
Imports System.Text

Public Class StartTests
    <Fact>
    Public Sub FirstStartMakesTheDataFolderAndPointsPicturesIntoIt()
        ' A fresh HOME under the temp folder gives the program a first start away from the user's
        ' own data folder.
        Dim home = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' The built program runs under mono as a separate process, started from the test's output
        ' folder.
        Dim psi As New ProcessStartInfo("mono", "KidsRegister.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        psi.EnvironmentVariables("HOME") = home
        Dim master = Path.Combine(home, "KidsRegister", "KidsRegister.txt")
        Dim text As String = ""
        Using p = Process.Start(psi)
            ' Polls up to 300 times at 100 ms, about 30 seconds, until the master names a Picture
            ' path or the process has exited.
            For i = 1 To 300
                If File.Exists(master) Then text = File.ReadAllText(master, Encoding.GetEncoding("shift_jis"))
                If text.Contains("Picture") OrElse p.HasExited Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' The program must still be running once the master is ready, and it is then killed.
            Assert.False(p.HasExited)
            p.Kill()
        End Using
        Dim apple = Path.Combine(home, "KidsRegister", "Picture", "apple.png")
        Dim lines = File.ReadAllLines(master, Encoding.GetEncoding("shift_jis"))
        Assert.Equal("4901234567894,りんご,120," & apple, lines(0))
        Assert.Equal("4909876543210,ぎゅうにゅう,150", lines(2))
        Assert.True(File.Exists(apple))
        Directory.Delete(home, True)
    End Sub

    <Fact>
    Public Sub SettingsComeBackFromTheIniFileWithThePasswordStoredEncrypted()
        ' The trailing separator is needed because paths are joined by plain concatenation; a new
        ' empty folder gives the defaults of notice on and no password.
        gblAppIniPath = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(gblAppIniPath)
        Assert.True(ReadIniFile())
        Assert.Equal(1, gblTypSetting.ShowMes)
        Assert.Equal("", gblTypSetting.SetPassword)

        gblTypSetting.ShowMes = 0
        gblTypSetting.SetPassword = "secret7"
        Assert.True(WriteIniFile())
        ' init runs between the write and the read, so the values checked below have come back
        ' through the file.
        gblTypSetting.init()
        Assert.True(ReadIniFile())
        Assert.Equal(0, gblTypSetting.ShowMes)
        Assert.Equal("secret7", gblTypSetting.SetPassword)
        Dim ini = File.ReadAllText(gblAppIniPath & INIFILE_NAME)
        Assert.Contains("SHOWMES=0", ini)
        ' The password's plain text does not appear in the file.
        Assert.DoesNotContain("secret7", ini)
    End Sub
End Class
