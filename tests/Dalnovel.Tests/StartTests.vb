Imports System.Data.SqlClient

''' <summary>The start up to the main menu, the login's refusal, and Change Password.</summary>
Public Class StartTests

    Public Sub New()
        LoadModulStart()
    End Sub

    <Fact>
    Public Sub StartReachesMainMenuForSeedLogin()
        ' The login ID is cleared first, so the check below shows that the start-up itself stored
        ' "888".
        gStrLoginID = Nothing
        ' The start runs the connection check and the splash screen, and the login dialog that
        ' follows is answered with the seed login; an empty message list means no step complained
        ' on the way to the main menu.
        Dim msgs = Drive(Sub()
                             CheckConDB()
                             Call New frmSplashScreen().Show()
                         End Sub, Sub(f) LogIn(f, "888", "admin"))
        Assert.Empty(msgs)
        Assert.Equal("888", gStrLoginID)
        Using menu As New frmMainMenu
            menu.Show()
            ' The status label joins the login ID with the login's name, so this checks that the
            ' seed login's name and role were read as well as its ID.
            Assert.Equal("Login : 888 - Administrator(IT)", menu.TSLoginName.Text)
            Assert.Equal("DataBase : " & Global.Dalnovel.My.MySettings.Default.Database, menu.TSDBName.Text)
            Assert.True(menu.SetupToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        ' "0" is set beforehand so that the last assertion shows a refused login leaves the stored
        ' ID untouched.
        gStrLoginID = "0"
        Using loginForm As New frmLogin
            loginForm.Show()
            Dim msgs = Drive(Sub() LogIn(loginForm, "888", "wrong"))
            Assert.Equal({"Login ID atau Password Salah!"}, msgs)
            Assert.NotEqual(DialogResult.OK, loginForm.DialogResult)
            Assert.Equal("0", gStrLoginID)
        End Using
    End Sub

    <Fact>
    Public Sub ChangePasswordChecksOldOneAndNewOneLogsIn()
        gStrLoginID = "888"
        Try
            Using menu As New frmMainMenu
                menu.Show()
                ' One dialog gets four clicks: a new password that is too long, then a wrong old
                ' password, then the right old one with "rahasia". The last click gives both the
                ' confirmation and the success message, so four messages come from three refusals
                ' and one save.
                Dim msgs = Drive(Sub() menu.ChangePasswordToolStripMenuItem.PerformClick(),
                                 Sub(f)
                                     Dim dlg As frmGantiPass = f
                                     ' A password of 32 characters would be stored cut short.
                                     dlg.txtOld.Text = "admin"
                                     dlg.txtNew.Text = New String("x"c, 32)
                                     dlg.txtNewRetype.Text = dlg.txtNew.Text
                                     dlg.Button1.PerformClick()
                                     dlg.txtOld.Text = "wrong"
                                     dlg.txtNew.Text = "rahasia"
                                     dlg.txtNewRetype.Text = "rahasia"
                                     dlg.Button1.PerformClick()
                                     dlg.txtOld.Text = "admin"
                                     dlg.Button1.PerformClick()
                                 End Sub)
                Assert.Equal({"Password Baru Terlalu Panjang!", "Password Lama Salah!", "Yakin Password akan diubah...?", "Password berhasil diubah"}, msgs)
            End Using
            ' A fresh login form with the new password must close with OK, which shows the change
            ' was stored and not just accepted by the dialog.
            Using loginForm As New frmLogin
                loginForm.Show()
                Assert.Empty(Drive(Sub() LogIn(loginForm, "888", "rahasia")))
                Assert.Equal(DialogResult.OK, loginForm.DialogResult)
            End Using
        Finally
            ' The Finally block puts the encrypted "admin" back even when an assertion failed,
            ' because the other tests still log in as 888 with "admin".
            Using con As New SqlConnection(gObjDbConString), cmd As New SqlCommand("update Addition_PassKaryawan set PasswordEncrypt = @pass where ID_Karyawan = 888", con)
                cmd.Parameters.AddWithValue("@pass", AES_Encrypt("admin", Global.Dalnovel.My.MySettings.Default.KeyLogin))
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Try
    End Sub
    <Fact>
    Public Sub ConnectionSettingRefusesWrongPasswordAndSavesRightOne()
        Dim settings = Global.Dalnovel.My.MySettings.Default
        Using setup As New frmSetup
            setup.Show()
            setup.txtPassword.Text = "wrong"
            ' A wrong database password is refused by the connection test before anything is
            ' saved.
            Assert.Equal({"Connection Not Valid, Please Setup!"}, Drive(Sub() setup.btnSave.PerformClick()))
            ' The password kept in the settings restores a connection that works, so the save
            ' succeeds and the test leaves the settings usable.
            setup.txtPassword.Text = settings.DBPass
            Assert.Equal({"Connection Setting berhasil disimpan"}, Drive(Sub() setup.btnSave.PerformClick()))
        End Using
        ' Reloading the settings and running the start module again builds the connection from
        ' what was just saved, and the login that follows proves the saved setting connects.
        settings.Reload()
        LoadModulStart()
        Using loginForm As New frmLogin
            loginForm.Show()
            Assert.Empty(Drive(Sub() LogIn(loginForm, "888", "admin")))
        End Using
    End Sub

    <Fact>
    Public Sub LogOutClosesTheScreensAndLogsInAgain()
        gStrLoginID = "888"
        Using menu As New frmMainMenu
            menu.Show()
            ' Opening one MDI child first gives the log-out something to close.
            menu.KartuStockToolStripMenuItem.PerformClick()
            Assert.Single(menu.MdiChildren)
            ' Logging out brings up the login dialog, which is answered with the seed login;
            ' afterwards the child screen is gone but the menu stays visible.
            Drive(Sub() menu.LogOutToolStripMenuItem.PerformClick(), Sub(f) LogIn(f, "888", "admin"))
            Assert.Empty(menu.MdiChildren)
            Assert.True(menu.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndExitClosesTheMenu()
        Using menu As New frmMainMenu
            menu.Show()
            ' The About item must give exactly one message; only its start is checked.
            Assert.StartsWith("Dalnovel HO" & vbCrLf & "Version 1.0", Drive(Sub() menu.AboutToolStripMenuItem.PerformClick()).Single())
            menu.ExitToolStripMenuItem.PerformClick()
            Assert.False(menu.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AccessCheckPassesSeedLoginOnly()
        ' spCekAkses takes the login ID and the form name. Login 888 has access to frmPO and login
        ' 777 does not.
        Assert.True(SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", "888", "frmPO", ""))
        Assert.False(SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", "777", "frmPO", ""))
    End Sub
End Class
