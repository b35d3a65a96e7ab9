''' <summary>
''' Connection settings dialog: the new values are tried first, then saved in My.Settings, and
''' LoadModulStart rebuilds the program's connection from them. DialogResult OK means saved.
''' </summary>
Public Class frmSetup

    Private Sub frmSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtServer.Text = My.Settings.Server
        txtDatabase.Text = My.Settings.Database
        txtUser.Text = My.Settings.DBUser
        txtPassword.Text = My.Settings.DBPass
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Cursor = Cursors.WaitCursor
        Dim boolValid As Boolean = CekKoneksi(KoneksiCustom_Create(txtServer.Text, txtDatabase.Text, txtUser.Text, txtPassword.Text))
        Cursor = Cursors.Default
        If Not boolValid Then
            MessageBox.Show("Connection Not Valid, Please Setup!", "Pesan", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        My.Settings.Server = txtServer.Text
        My.Settings.Database = txtDatabase.Text
        My.Settings.DBUser = txtUser.Text
        My.Settings.DBPass = txtPassword.Text
        My.Settings.Save()
        LoadModulStart()
        MessageBox.Show("Connection Setting berhasil disimpan", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        DialogResult = DialogResult.OK
    End Sub
End Class
