' Lets the logged-in employee change their password. Button1 checks the three boxes and encrypts
' the old and new passwords with AES_Encrypt under the configured login key. It then confirms the
' old password against the stored record through SQL_ExistData and, after a Yes answer, calls
' SaveData. SaveData runs spGantiPass inside a transaction on the shared global connection and
' command, rolls back and rethrows on error, and always closes the connection. ShowWith records
' the parent menu form before showing this form modally.
Imports System.Data.SqlClient
Public Class frmGantiPass
    Private mobjParentForm As frmMainMenu
    ''' <summary>
    ''' Set to True only by ShowWith, marking that the form was opened with a parent menu form.
    ''' </summary>
    Private bolParent As Boolean = False

    Public Sub ShowWith(ByVal pobjParentForm As frmMainMenu)
        mobjParentForm = pobjParentForm
        bolParent = True
        ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Or, not OrElse, so all three checks are evaluated; any empty box sends focus back to the
        ' old-password field.
        If txtOld.Text = "" Or txtNew.Text = "" Or txtNewRetype.Text = "" Then
            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtOld.Focus()
            Exit Sub
        End If

        ' The retype check runs before any encryption or database access, so a mismatch costs no
        ' query.
        If txtNew.Text <> txtNewRetype.Text Then
            MessageBox.Show("Password Re-Type Berbeda!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            Dim voldPass As String = AES_Encrypt(txtOld.Text, My.Settings.KeyLogin)
            ' Encrypted before the check; the procedure takes at most 50 characters, so a longer
            ' result (a new password of 32 characters or more) is refused.
            Dim vnewPass As String = AES_Encrypt(txtNew.Text, My.Settings.KeyLogin)
            If vnewPass.Length > 50 Then
                MessageBox.Show("Password Baru Terlalu Panjang!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNew.Focus()
                Exit Sub
            End If
            ' Matches only when the employee exists and has a stored row whose encrypted value
            ' equals the encrypted old password, so the check depends on AES_Encrypt giving the
            ' same output for the same text and key.
            Dim vcekoldPass As String = "select distinct a.ID_Karyawan from Data_Karyawan a with(nolock)
inner join Addition_PassKaryawan b with(nolock) on a.ID_Karyawan=b.ID_Karyawan
where a.ID_Karyawan = @param1 and b.PasswordEncrypt = @param2"
            If Not SQL_ExistData(gObjDbConnection, vcekoldPass, gStrLoginID, voldPass, "") Then
                MessageBox.Show("Password Lama Salah!", "Pesan", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtOld.Focus()
                Exit Sub
            End If

            ' Nothing is written unless the user answers Yes; No leaves the form open with its
            ' entries intact.
            If MessageBox.Show("Yakin Password akan diubah...?", "Konfirmasi", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Try
                    Cursor = Cursors.WaitCursor
                    SaveData(vnewPass)
                    MessageBox.Show("Password berhasil diubah", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Reached only if SaveData returns without throwing; on any exception the
                    ' message is shown and the form stays open for another try.
                    Close()
                Catch ex As SqlException
                    MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub

    Private Sub SaveData(ByVal strPasswordNew As String)
        Try
            ' Cleared so no earlier transaction object stays assigned before the new one begins.
            gObjDbTransaction = Nothing
            '----- Open Connection ---
            Call ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            '----- Begin Transaction -----
            gObjDbTransaction = gObjDbConnection.BeginTransaction()

            '----------------header-------------
            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spGantiPass"
                With .Parameters
                    'Menghapus seluruh parameter
                    .Clear()

                    ' gStrLoginID is a string bound to an Int parameter, so a non-numeric ID fails
                    ' when the command executes.
                    .Add("@ID_karyawan", SqlDbType.Int).Value = gStrLoginID
                    .Add("@NewPass", SqlDbType.VarChar, 50).Value = strPasswordNew
                End With
                .ExecuteNonQuery()
            End With

            '----- Commit Transaction -----
            gObjDbTransaction.Commit()
        Catch ex As SqlException
            ConnectionRollback()
            Throw ex
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            '----- Close Connection -----
            gObjDbConnection.Close()
        End Try
    End Sub
End Class
