Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' Drives the program's modal dialogs from a test: while an action runs, a timer on the same
''' thread answers each message box (Yes, or OK where that is the only button) and records its
''' text, and hands every other modal form to the test.
''' </summary>
Public Module Ui

    Public Function Drive(ByVal act As Action, Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If Not f.Modal OrElse Not f.Visible OrElse Not seen.Add(f) Then Continue For
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                           f.DialogResult = DialogResult.Yes
                                       ElseIf onDialog IsNot Nothing Then
                                           ' Outside the tick, so that the message boxes it raises are answered by later ticks.
                                           f.BeginInvoke(onDialog, f)
                                       End If
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
        Return texts
    End Function

    ''' <summary>Fills the login dialog and clicks Login.</summary>
    Public Sub LogIn(ByVal f As Form, ByVal loginID As String, ByVal password As String)
        Dim login As frmLogin = f
        login.txtLoginID.Text = loginID
        login.txtPassword.Text = password
        login.btnLogin.PerformClick()
    End Sub

    ''' <summary>
    ''' Answers the search boxes that open, in turn, with these codes: each picks the row whose first
    ''' cell holds its code.
    ''' </summary>
    Public Function Pick(ByVal ParamArray codes() As String) As Action(Of Form)
        Dim queue As New Queue(Of String)(codes)
        Return Sub(f)
                   Dim box As SearchBox = f
                   Dim code As String = queue.Dequeue()
                   box.DGVGrid.CurrentCell = box.DGVGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = code).Cells(0)
                   box.btnPick.PerformClick()
               End Sub
    End Function

    ''' <summary>Types into a box and leaves it, as the user's Tab does.</summary>
    Public Sub Fill(ByVal box As TextBox, ByVal text As String)
        box.Text = text
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' What a report viewer shows: its header lines (the report, then "name = value" of each
    ''' parameter), and its first table in table.
    ''' </summary>
    Public Function Shown(ByVal viewer As Control, ByRef table As DataTable) As String()
        table = viewer.Controls.OfType(Of TabControl).Single().TabPages(0).Controls.OfType(Of DataGridView).Single().DataSource
        Return viewer.Controls.OfType(Of Label).Single().Text.Split({vbCrLf}, StringSplitOptions.None)
    End Function
    ''' <summary>Runs one statement with @p0, @p1, ... bound to args, and returns its rows.</summary>
    Public Function Sql(ByVal text As String, ByVal ParamArray args() As Object) As DataTable
        Dim table As New DataTable
        Using con As New SqlConnection(gObjDbConString), cmd As New SqlCommand(text, con)
            For i As Integer = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, args(i))
            Next
            con.Open()
            table.Load(cmd.ExecuteReader())
        End Using
        Return table
    End Function

    Public Function NewMenu() As frmMainMenu
        Dim menu As New frmMainMenu
        menu.Show()
        Return menu
    End Function
End Module
