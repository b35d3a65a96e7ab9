Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Data

''' <summary>
''' Shared helpers for a Windows Forms app backed by SQL Server: password-keyed AES encryption of
''' strings to Base64 and back, spelling numbers in Indonesian words, normalizing amount strings,
''' key-press filters, grid and report-viewer setup, and query helpers. The key-press filters all
''' take the key code ByRef and set it to 0 to reject a key. The query helpers get connections in
''' different ways. Some open and close a passed SqlConnection around the call, some open their own
''' connection from gObjDbConString, and ExecuteReader_Tran uses the shared gObjDbConnection and
''' gObjDbTransaction. SQL_ExistData, SQL_UpdateData_Query and CekServerLogin keep their command in
''' module-level variables, and the first and last also keep their reader there, so their calls must
''' not overlap. Failures surface differently: crypto and formatting helpers return "" or "0",
''' CekServerLogin returns False, and the other query helpers let exceptions reach the caller.
''' </summary>
Module mdlFungsi

    ''' <summary>
    ''' Encrypts input with AES in ECB mode under a key derived from pass and returns Base64. Any
    ''' exception yields "" instead, so the caller cannot tell a failure from an empty result.
    ''' </summary>
    Public Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String

        Dim AES As New RijndaelManaged
        Dim Hash_AES As New MD5CryptoServiceProvider
        Dim encrypted As String = ""
        Try
            Dim Results() As Byte

            Dim Key(31) As Byte

            Dim HashByte() As Byte
            HashByte = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
            ' Key is 32 bytes, so AES-256. The 16 MD5 bytes go to positions 0–15, then again to
            ' 15–30, so byte 15 ends up as hash byte 0 and byte 31 stays zero; changing this
            ' layout makes existing ciphertext undecryptable.
            Array.Copy(HashByte, 0, Key, 0, 16)
            Array.Copy(HashByte, 0, Key, 15, 16)

            AES.Key = Key
            AES.Mode = CipherMode.ECB

            Dim DESEncrypter As ICryptoTransform = AES.CreateEncryptor

            Dim DataToEncrypt() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(input)
            ' With the default PKCS7 padding the output is rounded up to whole 16-byte blocks,
            ' e.g. 5 input bytes give 16 cipher bytes and a 24-character Base64 string.
            Results = DESEncrypter.TransformFinalBlock(DataToEncrypt, 0, DataToEncrypt.Length)
            encrypted = System.Convert.ToBase64String(Results)
            AES_Encrypt = encrypted

        Catch ex As Exception
            AES_Encrypt = ""
        End Try

    End Function

    ''' <summary>
    ''' Reverses AES_Encrypt; returns "" when input is not valid Base64 or the padding check fails,
    ''' which is the usual outcome with a different pass.
    ''' </summary>
    Public Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String

        Dim AES As New RijndaelManaged
        Dim Hash_AES As New MD5CryptoServiceProvider
        Dim decrypted As String = ""
        Try
            Dim Results() As Byte

            Dim Key(31) As Byte

            Dim HashByte() As Byte
            HashByte = Hash_AES.ComputeHash(System.Text.Encoding.ASCII.GetBytes(pass))
            ' Must mirror the key layout in AES_Encrypt byte for byte, or decryption fails.
            Array.Copy(HashByte, 0, Key, 0, 16)
            Array.Copy(HashByte, 0, Key, 15, 16)

            AES.Key = Key
            AES.Mode = CipherMode.ECB

            Dim DESDecrypter As ICryptoTransform = AES.CreateDecryptor

            Dim DataToDecrypt() As Byte = System.Convert.FromBase64String(input)
            Results = DESDecrypter.TransformFinalBlock(DataToDecrypt, 0, DataToDecrypt.Length)

            decrypted = System.Text.Encoding.ASCII.GetString(Results)

            AES_Decrypt = decrypted

        Catch ex As Exception
            AES_Decrypt = ""
        End Try

    End Function

    ''' <summary>
    ''' Spells a non-negative Integer in Indonesian words by splitting it into four three-digit
    ''' groups and appending a scale word to each non-zero group.
    ''' </summary>
    Function KonversiNilai(ByVal nNilai As Integer)

        Dim i As Byte
        Dim iPart() As String

        Dim strAngka As String
        Dim strHasil As String

        iPart = New String() {"Milyar ", "Juta ", "Ribu ", ""}

        strHasil = ""

        If Len(CStr(nNilai)) > 12 Then
            strHasil = "Melebihi Batas Maksimum!!"
        Else
            ' Zero-padding to 12 digits gives groups for billions, millions, thousands and units:
            ' 1234567 becomes "000001234567", groups "000","001","234","567", giving "Satu Juta
            ' Dua Ratus Tiga Puluh Empat Ribu Lima Ratus Enam Puluh Tujuh " with a trailing space.
            strAngka = nNilai.ToString("000000000000")

            For i = 1 To 4
                ' All-zero groups are skipped, so no scale word appears for them, and 0 itself
                ' returns "".
                If Val(Mid(strAngka, ((i - 1) * 3) + 1, 3)) > 0 Then
                    ' The group index is passed as the grade so KonversiAngka can recognise the
                    ' thousands group (3), where a lone 1 becomes "Se" and 1000 reads "Seribu ".
                    strHasil = strHasil & KonversiAngka(Mid(strAngka, ((i - 1) * 3) + 1, 3), i)
                    strHasil = strHasil + iPart(i - 1)
                End If
            Next
        End If

        KonversiNilai = strHasil

    End Function

    ''' <summary>
    ''' Converts one three-digit string (hundreds, tens, units) into words; iGrade only matters for
    ''' the "Se" prefix case.
    ''' </summary>
    Function KonversiAngka(ByVal strPart As String, ByVal iGrade As Byte)

        Dim i As Integer
        Dim iAngka As Byte
        Dim strHasil As String

        Dim iSatuan() As String
        Dim iPosisi() As String

        strHasil = ""

        iSatuan = New String() {"Satu ", "Dua ", "Tiga ", "Empat ", "Lima ", "Enam ", "Tujuh ", "Delapan ", "Sembilan "}
        iPosisi = New String() {"Ratus ", "Puluh ", ""}

        For i = 1 To 3
            iAngka = Val(Mid(strPart, i, 1))

            If iAngka = 1 Then
                If i = 1 Then
                    strHasil = "Seratus "
                ElseIf i = 2 Then
                    ' A tens digit of 1 consumes the units digit here. Raising the loop variable
                    ' to 3 makes Next end the loop, so the units digit is not spelled again: "115"
                    ' gives "Seratus Lima Belas ".
                    i = i + 1
                    iAngka = Val(Mid(strPart, i, 1))
                    'check if the 2 belasan
                    If iAngka = 0 Then
                        strHasil = strHasil + "Sepuluh "
                    ElseIf iAngka = 1 Then
                        strHasil = strHasil + "Sebelas "
                    Else
                        strHasil = strHasil + iSatuan(iAngka - 1) + "Belas "
                    End If
                Else
                    ' Only a whole group equal to 1 in the thousands position becomes "Se", which
                    ' the caller joins with "Ribu "; "001" in the millions group stays "Satu ".
                    If Val(strPart) = 1 And iGrade = 3 Then
                        strHasil = strHasil + "Se"
                    Else
                        strHasil = strHasil + "Satu "
                    End If
                End If
            ElseIf iAngka <> 0 Then
                ' Other non-zero digits take their word plus the place word: "230" gives "Dua
                ' Ratus Tiga Puluh ".
                strHasil = strHasil + iSatuan(iAngka - 1) + iPosisi(i - 1)
            End If
        Next

        KonversiAngka = strHasil

    End Function

    Public Function FormatCurrency(ByVal parNilai As String) As String
        Try
            ' These literal zero forms return "0" without parsing; a zero written another way,
            ' such as "0.000", formats as "" because every digit in the pattern is optional.
            If parNilai = "" Or parNilai = "0" Or parNilai = ",000" Or parNilai = ",00" Or parNilai = "0.00" Then
                Return "0"
            End If
            ' Parses with current-culture currency rules and re-renders with group separators and
            ' up to two decimals: in en-US "1234.5" gives "1,234.5", "1234" gives "1,234" and 0.5
            ' gives ".5".
            parNilai = CDbl(Decimal.Parse(parNilai, Globalization.NumberStyles.Currency)).ToString("###,###.##")
            Return parNilai
        Catch
            Return "0"
        End Try
    End Function

    Public Function FormatCurrency2(ByVal parNilai As String) As String
        Try
            If parNilai = "" Or parNilai = "0" Then
                Return "0.0000"
            End If
            ' Always four decimals with no group separator: "12.5" gives "12.5000"; empty, "0" or
            ' unparsable input give "0.0000".
            parNilai = CDbl(Decimal.Parse(parNilai, Globalization.NumberStyles.Currency)).ToString("0.0000")
            Return parNilai
        Catch
            Return "0.0000"
        End Try
    End Function

    ''' <summary>
    ''' Accepts digits 48–57, backspace 8 and '.' 46. VB evaluates And before Or, so the range test
    ''' counts as one term.
    ''' </summary>
    Sub HarusAngka(ByRef KeyAscii As Integer)
        'Hanya Angka 0 - 9 & backspace
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii = 8 Or KeyAscii = 46 Then

        Else
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as HarusAngka but without the decimal point: only digits and backspace pass.
    ''' </summary>
    Sub InputHarga(ByRef KeyAscii As Integer)
        '48-57 kode ascii angka 0 - 9 & backspace
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii = 8 Then

        Else
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' Like InputHarga plus '-' (45), so a leading minus sign can be typed.
    ''' </summary>
    Sub InputSaldo(ByRef KeyAscii As Integer)
        '48-57 kode ascii angka 0 - 9 & backspace
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii = 8 Or KeyAscii = 45 Then

        Else
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' Rejects ' (39), % (37) and Enter (13), and turns a comma (44) into a period (46).
    ''' Uppercasing first changes none of these codes.
    ''' </summary>
    Sub TdkBlhKutip1(ByRef KeyAscii As Integer)
        'Mencegah tanda kutip 1
        Select Case Asc(UCase(Chr(KeyAscii)))
            Case 39
                KeyAscii = 0
            Case 37
                KeyAscii = 0
            Case 13
                KeyAscii = 0
            Case 44
                KeyAscii = 46
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping as TdkBlhKutip1 without the uppercasing step.
    ''' </summary>
    Sub KetTdkBlhKutip1(ByRef KeyAscii As Integer)
        'Mencegah tanda kutip 1
        Select Case Asc(Chr(KeyAscii))
            Case 39
                KeyAscii = 0
            Case 37
                KeyAscii = 0
            Case 13
                KeyAscii = 0
            Case 44
                KeyAscii = 46
        End Select
    End Sub

    ''' <summary>
    ''' Extends TdkBlhKutip1 by also rejecting # (35), " (34) and @ (64).
    ''' </summary>
    Sub IsiMasterBrg(ByRef KeyAscii As Integer)
        'Mencegah tanda kutip 1
        Select Case Asc(UCase(Chr(KeyAscii)))
            Case 39
                KeyAscii = 0
            Case 37
                KeyAscii = 0
            Case 35
                KeyAscii = 0
            Case 34
                KeyAscii = 0
            Case 64
                KeyAscii = 0
            Case 13
                KeyAscii = 0
            Case 44
                KeyAscii = 46
        End Select
    End Sub

    ''' <summary>
    ''' Late-bound through Object, so any viewer exposing these two properties works; an object
    ''' lacking one fails only at run time.
    ''' </summary>
    Public Sub SetupReport(ByVal parObject As Object)
        parObject.ShowRefreshButton = False
        parObject.ShowParameterPanelButton = False
    End Sub

    ''' <summary>
    ''' This escapes the value for a RowFilter LIKE pattern. "*", "%" and the brackets are wrapped
    ''' in brackets, and a quote is doubled. "50%" becomes "50[%]" and "O'NEIL" becomes "O''NEIL".
    ''' </summary>
    Public Function EscapeLikeValue(value As String) As String
        Dim sb As New System.Text.StringBuilder()
        ' A Nothing value throws here. The caller still wraps the result in quotes, and any * or %
        ' it adds around it stay active as wildcards.
        For Each ch As Char In value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Shows rptBaru in the viewer and closes the report that it showed before, so the report
    ''' jobs of earlier prints do not pile up.
    ''' </summary>
    Public Sub GantiReport(ByVal CRV As CrystalDecisions.Windows.Forms.CrystalReportViewer, ByVal rptBaru As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim rptLama As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(CRV.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        CRV.ReportSource = rptBaru
        ' The identity check keeps the report alive when the same document is shown again;
        ' otherwise the viewer would be left holding a closed report.
        If rptLama IsNot Nothing AndAlso rptLama IsNot rptBaru Then
            rptLama.Close()
            rptLama.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Measures column widths once with grid autosizing, then freezes them. "H" leaves header text
    ''' out of the measurement; every other type includes it.
    ''' </summary>
    Public Sub SetupGrid(ByVal parObject As Object, _
   ByVal parType As String)

        ' Holds 51 widths, so a grid with more than 51 columns throws IndexOutOfRangeException in
        ' the loop below.
        Dim aryH(50) As Integer
        If parType = "H" Then
            parObject.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCellsExceptHeader
        Else
            parObject.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        End If
        For i As Integer = 0 To parObject.Columns().Count - 1
            aryH(i) = parObject.Columns(i).Width
        Next

        ' With autosizing off, widths stop being recomputed as rows scroll into view. Measured
        ' widths are restored for every column except 0, which keeps sizing to its displayed
        ' cells.
        parObject.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        For i As Integer = 0 To parObject.Columns.Count - 1
            If i = 0 Then
                parObject.Columns(i).AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                parObject.Columns(i).Width = aryH(i)
            End If
        Next

        parObject.RowHeadersVisible = False 'Digunaka jika ingin menghilangkan lusinan baris
        parObject.AllowUserToDeleteRows = False
        parObject.AllowUserToAddRows = False
        parObject.AllowUserToResizeRows = False
        parObject.AllowUserToResizeColumns = True
        parObject.AllowUserToOrderColumns = False
        parObject.MultiSelect = False
        parObject.ReadOnly = True
        parObject.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect

        Select Case parType
            Case "H" 'Format Header Grid
                parObject.GridColor = Color.SkyBlue
                parObject.DefaultCellStyle.ForeColor = Color.Black
                parObject.DefaultCellStyle.BackColor = Color.LightBlue
                parObject.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
            Case "D" 'Format detil
                ' Turning header visual styles off lets header cell styles take effect; the "H"
                ' branch leaves them on.
                parObject.EnableHeadersVisualStyles = False
                parObject.GridColor = Color.SkyBlue
                parObject.DefaultCellStyle.ForeColor = Color.Black
                parObject.DefaultCellStyle.BackColor = Color.LightCyan
                parObject.AlternatingRowsDefaultCellStyle.BackColor = Color.GhostWhite
            Case Else
                parObject.EnableHeadersVisualStyles = False
                parObject.GridColor = Color.SkyBlue
                parObject.DefaultCellStyle.ForeColor = Color.Black
                parObject.DefaultCellStyle.BackColor = Color.AntiqueWhite
                parObject.AlternatingRowsDefaultCellStyle.BackColor = Color.AntiqueWhite
        End Select
    End Sub

    ''' <summary>
    ''' Returns a new DataTable with the current rows of the grid's source that match parfilter
    ''' (RowFilter syntax; see EscapeLikeValue), sorted by parUrut, e.g. "ColumnName ASC".
    ''' DataSource must be a DataTable, or the late-bound constructor call fails.
    ''' </summary>
    Function GetGridFilter(ByVal parGrid As Windows.Forms.DataGridView, ByVal parfilter As String, ByVal parUrut As String) As System.Data.DataTable
        Dim dv As DataView
        dv = New DataView(parGrid.DataSource, parfilter, parUrut, DataViewRowState.CurrentRows)
        GetGridFilter = dv.ToTable()
    End Function

    ''' <summary>
    ''' Runs on the shared connection and transaction. gObjDbTransaction must belong to
    ''' gObjDbConnection, and a timeout of 0 means no limit. The caller owns the returned reader and
    ''' must close it before another command runs on that connection.
    ''' </summary>
    Public Function ExecuteReader_Tran(pStrSQL As String) As SqlClient.SqlDataReader
        Try
            Dim CMD As New SqlClient.SqlCommand
            With CMD
                .CommandText = pStrSQL
                .CommandTimeout = 0
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                ExecuteReader_Tran = .ExecuteReader
            End With
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Function

    ' buat insert, update, delete, cek sudah ada, autogenerate dengan parameter
    Public Function SQL_ExistData(ByVal strConn As SqlConnection, ByVal strQuery As String, Optional ByVal strParam1 As String = "", _
                                  Optional ByVal strParam2 As String = "", Optional ByVal strParam3 As String = "") As Boolean
        'Param1 = "" gunakan pada query yang hanya menggunakan 1 parameter
        'Param2 = "" gunakan pada query yang hanya menggunakan 2 parameter
        'Param3 = "" gunakan pada query yang menggunakan 3 parameter atau lebih
        Try
            ' Paired with KoneksiCustom_Tutup in Finally, so the close runs even when the query
            ' fails.
            KoneksiCustom_Buka(strConn)
            gObjDbCommand = New SqlCommand(strQuery, strConn)
            ' All three parameters are always added, so the query may use any of @param1..@param3;
            ' unused ones keep their "" default.
            gObjDbCommand.Parameters.AddWithValue("@param1", strParam1)
            gObjDbCommand.Parameters.AddWithValue("@param2", strParam2)
            gObjDbCommand.Parameters.AddWithValue("@param3", strParam3)

            gObjDbReader = gObjDbCommand.ExecuteReader
            ' True when the query returns at least one row, whatever its values.
            If gObjDbReader.Read() Then
                SQL_ExistData = True
            Else
                SQL_ExistData = False
            End If

            gObjDbReader.Close()
        Catch ex As Exception
            ' The reader is closed before the rethrow; the exception then reaches the caller.
            If gObjDbReader IsNot Nothing Then gObjDbReader.Close()
            SQL_ExistData = False
            Throw
        Finally
            KoneksiCustom_Tutup(strConn)
        End Try
    End Function

    ' buat insert, update, delete
    Public Function SQL_UpdateData_Query(ByVal strConn As SqlConnection, ByVal strQuery As String) As Boolean
        Dim intReturn As Integer = 0
        Try
            KoneksiCustom_Buka(strConn)
            gObjDbCommand = New SqlCommand(strQuery, strConn)

            ' ExecuteNonQuery returns the rows affected, or -1 for statements that report none,
            ' such as DDL or under SET NOCOUNT ON. Only a positive count gives True, so an UPDATE
            ' matching no rows returns False without an error.
            intReturn = gObjDbCommand.ExecuteNonQuery()

            If intReturn > 0 Then ' BERHASIL DAH NGISI DATA BARU
                SQL_UpdateData_Query = True
            ElseIf intReturn = 0 Then 'TIDAK ADA YG DIMASUKKAN 
                SQL_UpdateData_Query = False
            Else
                SQL_UpdateData_Query = False
            End If

        Catch ex As Exception
            SQL_UpdateData_Query = False
            Throw
        Finally
            KoneksiCustom_Tutup(strConn)
        End Try
    End Function

    ''' <summary>
    ''' Fill opens and closes the connection itself, and Using disposes it; a query with no rows
    ''' still returns a table carrying the result's columns.
    ''' </summary>
    Public Function SQL_GetData(strConnString As String, strQuery As String) As DataTable
        Using connection As New SqlConnection(strConnString)
            Dim command As New SqlCommand(strQuery, connection)
            Dim adapter As New SqlDataAdapter(command)
            Dim table As New DataTable()
            adapter.Fill(table)
            Return table
        End Using
    End Function

    ''' <summary>
    ''' Looks up the access string for one user and application on its own connection. Returns "NO"
    ''' when no row matches and "" when the stored value is NULL; TOP 1 makes the loop run at most
    ''' once.
    ''' </summary>
    Public Function GetAksesUser(strUser As String, strApk As String) As String
        Dim txtAkses As String = ""
        Dim strConnString As String = gObjDbConString
        GetAksesUser = "NO"
        Using connection As New SqlConnection(strConnString)
            Using command As New SqlCommand("SELECT top 1 txtAkses FROM Addition_DataKaryawan_Akses WITH(NOLOCK) " _
                                          & " WHERE intID_Karyawan = @user and txtAplikasi=@apk ", connection)
                command.Parameters.AddWithValue("@user", strUser)
                command.Parameters.AddWithValue("@apk", strApk)
                Dim reader As SqlDataReader

                connection.Open()
                'Set command dan execute reader
                reader = command.ExecuteReader
                While reader.Read()
                    GetAksesUser = reader.Item(0).ToString
                End While
            End Using
        End Using
    End Function

    Public Function CekServerLogin(ByVal strQuery As String, ByVal strParam1 As String, ByVal strParam3 As SqlConnection) As Boolean
        Try
            If strParam3.State = ConnectionState.Closed Then
                strParam3.Open()
            End If

            gObjDbCommand = New SqlCommand(strQuery, strParam3)
            gObjDbCommand.Parameters.AddWithValue("@param1", strParam1)
            gObjDbReader = gObjDbCommand.ExecuteReader

            If gObjDbReader.Read() Then
                CekServerLogin = True
            Else
                CekServerLogin = False
            End If
            gObjDbReader.Close()
        Catch ex As Exception
            gObjDbReader.Close()
            CekServerLogin = False
        Finally
            If strParam3.State = ConnectionState.Open Then
                strParam3.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Uses the executable's last-write timestamp as a version label, with month names from the
    ''' current culture; any error returns "".
    ''' </summary>
    Public Function GetVersiAplikasi() As String
        Try
            Dim F As New System.IO.FileInfo(Windows.Forms.Application.ExecutablePath)
            Dim retval As String = Format(F.LastWriteTime, "dd-MMM-yyyy HH:mm:ss")
            F = Nothing
            GetVersiAplikasi = retval
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Module
