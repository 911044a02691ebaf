Imports System.IO

Public Class ParentTests
    <Fact>
    Public Sub NoticeStaysUntilItsBoxIsTickedThenTheNextStartSkipsIt()
        ' The notice gets OK with its box unticked, and the first start shows it before the
        ' new-password dialog.
        StartRegister(tick:=False).Dispose()
        Assert.Equal({"frmAlarm", "frmPassword"}, Seen)
        ' Answers are cleared at the end of every Run, so the next Open needs this one given
        ' again.
        Answer(Of frmAlarm)(Sub(a)
                                a.chkMessage.Checked = True
                                Click(a.btnOK)
                            End Sub)
        ' A password is already stored, so only the notice appears, and ticking its box writes
        ' SHOWMES=0 to the ini file.
        Open().Dispose()
        Assert.Equal({"frmAlarm"}, Seen)
        Assert.Contains("SHOWMES=0", File.ReadAllText(gblAppIniPath & INIFILE_NAME))
        ' With SHOWMES=0 and no answers given, the third start shows no dialog at all.
        Open().Dispose()
        Assert.Empty(Seen)
    End Sub

    <Fact>
    Public Sub FirstPasswordNeedsBothBoxesFilledAndMatching()
        ' Without a data folder there is no stored password; the notice has no answer, so Ui
        ' closes it, and the first-password dialog follows.
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        Answer(Of frmPassword)(Sub(p)
                                   Click(p.btnOK)
                                   p.txtNewPassword.Text = "abc"
                                   Click(p.btnOK)
                                   p.txtConfirmPassword.Text = "abd"
                                   ' Each refused OK raises a message, which Ui records and closes
                                   ' while the password dialog stays open.
                                   Click(p.btnOK)
                                   Assert.True(p.Visible)
                                   p.txtConfirmPassword.Text = "abc"
                                   Click(p.btnOK)
                               End Sub)
        Open().Dispose()
        Assert.Equal({"frmAlarm", "frmPassword", "新しいパスワードを入力してください。", "パスワードの確認を入力してください。",
                      "新しいパスワードとパスワードの確認が異なります。"}, Seen)
        ' Reading the ini file again shows that the password reached the disk, not only the global
        ' setting.
        ReadIniFile()
        Assert.Equal("abc", gblTypSetting.SetPassword)
    End Sub

    <Fact>
    Public Sub SettingsOpenOnlyForTheStoredPassword()
        Using main = StartRegister()
            Answer(Of frmPassword)(Sub(p)
                                       ' An empty and then a wrong password each get a message,
                                       ' and Cancel then closes the dialog without opening
                                       ' frmMaster.
                                       Click(p.btnOK)
                                       p.txtPassword.Text = "wrong"
                                       Click(p.btnOK)
                                       Click(p.btnCancel)
                                   End Sub)
            Run(Sub() Click(main.btnSetting))
            Assert.Equal({"frmPassword", "パスワードを入力してください。", "パスワードが違います。"}, Seen)
            Settings(main, Sub(m) Assert.True(m.Visible))
            Assert.Equal({"frmPassword", "frmMaster"}, Seen)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordChangeNeedsTheOldOneAndStoresTheNewOne()
        Using main = StartRegister()
            Answer(Of frmPassword)(Sub(p)
                                       Click(p.btnChange)
                                       p.txtPassword.Text = "wrong"
                                       p.txtNewPassword.Text = "new2"
                                       p.txtConfirmPassword.Text = "new2"
                                       Click(p.btnOK)
                                       ' A wrong old password leaves the stored one unchanged.
                                       Assert.Equal(PASS, gblTypSetting.SetPassword)
                                       p.txtPassword.Text = PASS
                                       p.txtNewPassword.Text = "new2"
                                       p.txtConfirmPassword.Text = "new2"
                                       Click(p.btnOK)
                                   End Sub)
            ' Both answers are given before the Run: the master screen follows the password dialog
            ' and is closed at once.
            Answer(Of frmMaster)(Sub(m) Click(m.btnClose))
            Run(Sub() Click(main.btnSetting))
            Assert.Equal({"frmPassword", "変更前パスワードが違います。", "frmMaster"}, Seen)
            ' The new password is read back from the ini file.
            ReadIniFile()
            Assert.Equal("new2", gblTypSetting.SetPassword)
        End Using
    End Sub
End Class
