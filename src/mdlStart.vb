' Holds the login session, database settings and shared ADO.NET objects as globals for all forms,
' and runs startup: settings into a connection, a connection check that offers the setup form on
' failure, the splash, then the main menu.
Imports System.Data.SqlClient


Module mdlStart
    Public gStrJabatan, gstrVersi, gStrDtVersion As String

    Public gStrSessionID As String
    Public gStrLoginID As String
    Public gStrLoginName As String
    Public gStrLoginDept As String
    Public gParentForm As Object
    Public gDtHariIni As DateTime

    Public gStrDBServerName As String
    Public gStrDBName As String
    Public gStrDBUserID As String
    Public gStrDBUserPwd As String
    Public gObjDbConString As String
    Public gObjDbConnection As SqlConnection
    Public gObjDbTransaction As SqlTransaction
    Public gObjDbCommand As SqlCommand
    Public gObjDbReader As SqlDataReader
    Public gObjDbAdapter As SqlDataAdapter
    Public gObjDbDataset As DataSet

    ''' <summary>
    ''' The start: connection from the settings, the splash (its Load shows the login), then the
    ''' main menu for the user who logged in.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()
        LoadModulStart()
        CheckConDB()
        Call New frmSplashScreen().Show()
        ' Nothing and "" compare equal in VB, so without a login ID Main returns and the program
        ' ends.
        If gStrLoginID <> "" Then Application.Run(New frmMainMenu)
    End Sub

    Public Sub LoadModulStart()

        gObjDbCommand = New SqlCommand

        gStrDBServerName = My.Settings.Server
        gStrDBName = My.Settings.Database
        gStrDBUserID = My.Settings.DBUser
        gStrDBUserPwd = My.Settings.DBPass
        ' Built once; changing the setting fields later leaves this string and its connection
        ' unchanged.
        gObjDbConString = "Data Source =" & gStrDBServerName & ";Initial Catalog=" & gStrDBName & ";User Id=" & gStrDBUserID & ";Password=" & gStrDBUserPwd & ";"
        gObjDbConnection = New SqlConnection(gObjDbConString)
        ' Set once at launch and never refreshed here.
        gDtHariIni = Date.Now


    End Sub

    Public Sub CheckConDB()
        Try
            If Not CheckConnection() Then
                With New frmSetup
                    .ShowIcon = True
                    .Refresh()
                    .ShowDialog()
                End With
            End If
        Catch ex As Exception
            ' Errors from the check or the setup form are only shown; startup still continues to
            ' the splash.
            MessageBox.Show(ex.Message, "Error Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub
End Module
