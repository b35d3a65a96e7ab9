Imports System.IO
Imports System.Windows.Forms

Public NotInheritable Class frmSplashScreen

    Private Sub frmSplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '  If application title is not set, use the assembly name for the splash screen title.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else : ApplicationTitle.Text = Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Fills the designer format "Version {0}.{1:00}", so major 2 and minor 5 shows "Version
        ' 2.05".
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
        Application.DoEvents()
        Call System.Threading.Thread.Sleep(3000)
        Me.Close()
        ' Login opens modally after the three-second pause, so this Shown handler returns only
        ' after login closes.
        Dim User_Login As New frmLogin
        User_Login.ShowDialog()
    End Sub

End Class
