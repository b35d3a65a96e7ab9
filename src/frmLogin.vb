Imports System.Data.SqlClient
''' <summary>
''' Modal login: checks the login ID and password against the users of the database (password
''' compared encrypted, as frmGantiPass compares the old one) and sets the login globals.
''' DialogResult OK means a user is logged in.
''' </summary>
Public Class frmLogin

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtLoginID.Text = ""
        txtPassword.Text = ""
        txtLoginID.Focus()
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        ' Or evaluates both sides, which is harmless here. A blank ID or password never reaches
        ' the database.
        If txtLoginID.Text = "" Or txtPassword.Text = "" Then
            MessageBox.Show("Login ID dan Password harus diisi!", "Failed Login", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLoginID.Focus()
            Exit Sub
        End If

        Try
            Cursor = Cursors.WaitCursor
            ' The inner join drops users with no row in Addition_PassKaryawan, so they cannot log
            ' in. The left join keeps users whose department is missing; their Nama_Dept comes
            ' back null.
            Dim strCekLogin As String = "select a.ID_Karyawan, a.Nama_Karyawan, d.Nama_Dept from Data_Karyawan a with(nolock)
inner join Addition_PassKaryawan b with(nolock) on a.ID_Karyawan=b.ID_Karyawan
left join Department d with(nolock) on a.Kd_Dept=d.Kd_Dept
where a.ID_Karyawan = @param1 and b.PasswordEncrypt = @param2"
            Dim dt As New DataTable
            ' A separate connection is built from gObjDbConnString instead of reusing
            ' gObjDbConnection, and the Using block disposes it after the read.
            Using connection As New SqlConnection(gObjDbConString), adapter As New SqlDataAdapter(strCekLogin, connection)
                adapter.SelectCommand.Parameters.AddWithValue("@param1", txtLoginID.Text)
                ' The stored value is compared with a freshly encrypted copy, so AES_Encrypt must
                ' give the same output for the same password and key, or no login can match.
                adapter.SelectCommand.Parameters.AddWithValue("@param2", AES_Encrypt(txtPassword.Text, My.Settings.KeyLogin))
                adapter.Fill(dt)
            End Using

            ' One message covers an unknown ID and a wrong password alike.
            If dt.Rows.Count = 0 Then
                MessageBox.Show("Login ID atau Password Salah!", "Failed Login", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Sub
            End If

            ' Columns are read by position in select order: ID, name, department. If several rows
            ' match, only the first is used. A null department becomes an empty string through
            ' ToString.
            gStrLoginID = dt.Rows(0).Item(0).ToString
            gStrLoginName = dt.Rows(0).Item(1).ToString
            gStrLoginDept = dt.Rows(0).Item(2).ToString
            txtPassword.Text = ""
            ' Setting DialogResult closes the modal form, and ShowDialog returns OK.
            ' LogOutToolStripMenuItem_Click then reloads the main menu for the new user.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            ' DialogResult stays unset here, so the form stays open for another try.
            MessageBox.Show(ex.Message, "Failed Login", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
