' Runs the main MDI window: it shows a live clock in the title bar, fills the status strip from
' the shared login and database globals, and mirrors each MDI child form as a tab. A form and its
' tab page point at each other through their Tag properties. Activating a child creates its tab
' once, choosing a tab selects its form, and closing a form disposes its tab. MainMenu_Load is
' called again after the setup dialog or a new login so that the menus and labels reflect the
' current globals.
Imports Microsoft.Win32


Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

#Region "Sub Form"
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Runs on every timer tick, so the title shows the current time to the second, wrapped in
        ' the literal braces from the format string.
        Me.Text = "DALNOVEL HO - " & Date.Now.ToString("{ dd MMM yyyy HH:mm:ss }")
    End Sub

    Private Sub MainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True

        ' Stores this form in a global so other code can reach the main window.
        gParentForm = Me

        ' Only these three login IDs enable the Setup menu. Every other login has it disabled.
        If gStrLoginID = "888" Or gStrLoginID = "0" Or gStrLoginID = "ujbuser" Then
            'User W or Super User
            SetupToolStripMenuItem.Enabled = True
        Else
            SetupToolStripMenuItem.Enabled = False
        End If

        Dim strComputerName As String
        ' A server name of "." is shown as "(local)". Any other name is shown as entered.
        If gStrDBServerName = "." Then
            strComputerName = "(local)"
        Else
            strComputerName = gStrDBServerName
        End If


        TSLoginName.Text = "Login : " & gStrLoginID & " - " & gStrLoginName & "(" & gStrLoginDept & ")"
        TSServer.Text = "Server : " & strComputerName
        TSDBName.Text = "DataBase : " & gStrDBName
        TSVersion.Text = "version : " & GetVersiAplikasi()

        ' For this login, the activity, master and report menus are hidden.
        If gStrLoginID = "ujbuser" Then
            AktifitasToolStripMenuItem.Visible = False
            MasterToolStripMenuItem.Visible = False
            LaporanToolStripMenuItem.Visible = False
        End If
    End Sub
    Private Sub MainMenu_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        If Me.ActiveMdiChild Is Nothing Then
            'In MDI, the last MDI child form gets closed and there are no other MDI child exist.
            MTabControl1.Visible = False
        Else
            ' A Tag of Nothing means this child has no tab yet, so each form gets exactly one tab
            ' and one FormClosed handler.
            If Me.ActiveMdiChild.Tag Is Nothing Then
                Dim tp As New TabPage(Me.ActiveMdiChild.Text)
                tp.Tag = ActiveMdiChild
                ' Marked before the tab is selected: selecting it activates the child again.
                ActiveMdiChild.Tag = tp
                tp.Parent = MTabControl1
                MTabControl1.SelectedTab = tp

                AddHandler ActiveMdiChild.FormClosed, AddressOf ActiveMdiChild_FormClosed
            End If

            'A new MDI child form is opened or existing MDI child is selected/activated.
            ActiveMdiChild.MaximizeBox = False
            ActiveMdiChild.MinimizeBox = False
            ' Child forms cannot be minimised or restored separately, so switching between them
            ' happens only through the tabs.
            ActiveMdiChild.ControlBox = False

            Me.ActiveMdiChild.WindowState = FormWindowState.Maximized

            If MTabControl1.Visible = False Then
                MTabControl1.Visible = True
            End If
        End If
    End Sub

    Private Sub ActiveMdiChild_FormClosed(sender As Object, e As FormClosedEventArgs)
        ' Disposing the tab page found through the form's Tag also removes that page from the tab
        ' control.
        TryCast(TryCast(sender, Form).Tag, TabPage).Dispose()
    End Sub

    Private Sub MTabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MTabControl1.SelectedIndexChanged
        Try
            If MTabControl1.SelectedTab IsNot Nothing AndAlso MTabControl1.SelectedTab.Tag IsNot Nothing Then
                ' Selecting the form linked to the tab activates it, which runs MdiChildActivate
                ' again. That run skips tab creation because the form's Tag is already set.
                TryCast(MTabControl1.SelectedTab.Tag, Form).[Select]()
            End If
        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine(ex.ToString())
        End Try
    End Sub

#End Region

#Region "CLOSEALL"
    Private Sub CMSClose_Click(sender As Object, e As EventArgs) Handles CMSClose.Click
        ActiveMdiChild.Close()
    End Sub

    Private Sub CMSCloseAll_Click(sender As Object, e As EventArgs) Handles CMSCloseAll.Click
        Dim child As Form
        ' Each Close raises FormClosed, which removes that form's tab.
        For Each child In Me.MdiChildren
            child.Close()
        Next
    End Sub
#End Region

#Region "File dan Help"
    Private Sub DatabaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatabaseToolStripMenuItem.Click
        ' Reloads the menus and status labels only when the setup dialog returns OK.
        If New frmSetup().ShowDialog() = DialogResult.OK Then MainMenu_Load(Me, EventArgs.Empty)
    End Sub

    Private Sub ChangePasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangePasswordToolStripMenuItem.Click
        Call New frmGantiPass().ShowWith(Me)
    End Sub

    Private Sub LogOutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogOutToolStripMenuItem.Click
        ' All child forms and their tabs are closed before the next user logs in.
        CMSCloseAll_Click(sender, e)
        Hide()
        If FormLogin.ShowDialog() = DialogResult.OK Then
            MainMenu_Load(Me, EventArgs.Empty)
            Show()
        Else
            ' A login that does not return OK closes the main window.
            Close()
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        With My.Application.Info
            MessageBox.Show(.Title & vbCrLf & "Version " & .Version.ToString & vbCrLf & .Copyright, "About " & .Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End With
    End Sub
#End Region

End Class
