' Opens, closes and tests SQL Server connections. Most routines work on the shared
' gObjDbConnection and the shared string gObjDbConString. The open routines assign a new
' connection object to gObjDbConnection before opening it, and the close routines act only when
' the state is Open. ConnectionChecking opens the shared connection only when needed and tells the
' caller through pBoolLocalOpen whether it did, so the caller knows whether to close it. The
' KoneksiCustom routines and CekKoneksi work on a connection object the caller supplies and owns.
Imports System.Data.SqlClient

Module mdlConnection

    Public Sub ConnectionTrusted(ByVal strServer As String, ByVal strDB As String)
        ' The string uses Windows integrated authentication (Trusted_Connection=True), so no user
        ' name or password is part of it.
        Dim myConString As String = "Data Source = " & _
         strServer & ";Initial Catalog=" & strDB & ";Trusted_Connection=True;"

        gObjDbConnection = New SqlClient.SqlConnection(myConString)

        ' A freshly constructed connection is always Closed, so Open runs on every call.
        If gObjDbConnection.State = ConnectionState.Closed Then
            gObjDbConnection.Open()
        End If
    End Sub

    Public Sub ConnectionStandard(ByVal strServer As String, ByVal strDB As String, ByVal strUser As String, ByVal strPass As String)
        Dim myConString As String = "Data Source = " & _
         strServer & ";Initial Catalog=" & strDB & ";User Id=" & strUser & ";Password=" & strPass & ";"

        gObjDbConnection = New SqlClient.SqlConnection(gObjDbConString)

        If gObjDbConnection.State = ConnectionState.Closed Then
            gObjDbConnection.Open()
        End If
    End Sub

    ''' <summary>
    ''' Closes only an Open connection and leaves a Closed or Broken one as it is; gObjDbConnection
    ''' must already exist, or reading State raises a NullReferenceException.
    ''' </summary>
    Public Sub ConnectionClose()
        If gObjDbConnection.State = ConnectionState.Open Then
            gObjDbConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rolls back gObjDbTransaction if it is still pending; a committed or rolled-back transaction
    ''' has no Connection and is left alone.
    ''' </summary>
    Public Sub ConnectionRollback()
        If gObjDbTransaction IsNot Nothing AndAlso gObjDbTransaction.Connection IsNot Nothing Then gObjDbTransaction.Rollback()
    End Sub

    ''' <summary>
    ''' Tests gObjDbConString with a separate throwaway connection and leaves gObjDbConnection
    ''' untouched; it returns True only if Open succeeds.
    ''' </summary>
    Public Function CheckConnection() As Boolean
        Dim testConnectionString As String
        Dim result As Boolean = False
        Dim testConnection As SqlConnection = Nothing

        testConnectionString = gObjDbConString

        Try
            testConnection = New SqlClient.SqlConnection(testConnectionString)
            testConnection.Open()
            result = True

        Catch ex As SqlException ' testConnection exception.
            result = False
            MessageBox.Show("Connection Not Valid, Please Setup!", "Pesan", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The test connection is closed whether or not Open succeeded.
            If testConnection IsNot Nothing AndAlso testConnection.State = ConnectionState.Open Then
                testConnection.Close()
            End If
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Returns False when the shared connection is Broken or when Open throws; otherwise it returns
    ''' True, with pBoolLocalOpen True only if this call opened the connection.
    ''' </summary>
    Public Function ConnectionChecking(ByRef pBoolLocalOpen As Boolean, Optional pStrErrMsg As String = "") As Boolean
        ConnectionChecking = False
        Try


            ' The flag is reset first, so an already open connection or a failure never reports a
            ' local open.
            pBoolLocalOpen = False
            ' Open, Connecting, Executing and Fetching fall through the Select unchanged and the
            ' function returns True.
            Select Case gObjDbConnection.State
                Case ConnectionState.Closed
                    gObjDbConnection.Open()
                    pBoolLocalOpen = True
                Case ConnectionState.Broken
                    pStrErrMsg = "Data tidak bisa panggil, koneksi dengan server terputus"
                    Return False
            End Select
        Catch ex As Exception
            pStrErrMsg = "BeforeCommittingInsert (Validasi Sebelum Insert)" & vbCrLf & ex.Source.ToString & " : " & ex.Message
            Return False
        End Try

        Return True
    End Function

    'Koneksi Utama    Start####################################################################################################
    Public Sub KoneksiUtama_Buka()     'Buat Method Open Koneksi
        ' A new connection object built from gObjDbConString is assigned to gObjDbConnection on
        ' every call, so the State check below always passes.
        gObjDbConnection = New SqlClient.SqlConnection(gObjDbConString)

        If gObjDbConnection.State = ConnectionState.Closed Then
            gObjDbConnection.Open()
        End If
    End Sub
    Public Sub KoneksiUtama_Tutup()     'Buat Method Close Koneksi
        If gObjDbConnection.State = ConnectionState.Open Then
            gObjDbConnection.Close()
        End If
    End Sub
    'Koneksi Utama     End####################################################################################################

    'Koneksi Custom    Start####################################################################################################
    Public Function KoneksiCustom_Create(ByVal strServer As String, ByVal strDB As String, ByVal strUser As String, ByVal strPass As String) As SqlClient.SqlConnection
        ' Builds a SQL Server authentication string from the arguments and returns the connection
        ' unopened; the caller opens it with KoneksiCustom_Buka and closes it with
        ' KoneksiCustom_Tutup.
        Dim myConString As String = "Data Source = " & _
         strServer & ";Initial Catalog=" & strDB & ";User Id=" & strUser & ";Password=" & strPass & ";"

        KoneksiCustom_Create = New SqlClient.SqlConnection(myConString)
    End Function
    Public Sub KoneksiCustom_Buka(ByVal parConn As SqlClient.SqlConnection)     'Buat Method Open Koneksi
        If parConn.State = ConnectionState.Closed Then
            parConn.Open()
        End If
    End Sub
    Public Sub KoneksiCustom_Tutup(ByVal parConn As SqlClient.SqlConnection)     'Buat Method Close Koneksi
        If parConn.State = ConnectionState.Open Then
            parConn.Close()
        End If
    End Sub
    ''' <summary>
    ''' The connection should be Closed on entry, because Open on an open connection throws
    ''' InvalidOperationException, which is not caught here; a successful test leaves it Closed
    ''' again.
    ''' </summary>
    Public Function CekKoneksi(ByVal parConn As SqlClient.SqlConnection) As Boolean
        Dim boolBerhasilKoneksi As Boolean = False
        Try
            parConn.Open()
            boolBerhasilKoneksi = True
        Catch sqlex As SqlException
            boolBerhasilKoneksi = False
        Finally
            If parConn.State = ConnectionState.Open Then
                parConn.Close()
            End If
        End Try
        Return boolBerhasilKoneksi
    End Function

End Module
