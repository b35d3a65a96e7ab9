' Main menu form that builds a login form on construction.
Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    Dim FormLogin As frmLogin = New frmLogin()

    ''' <summary>
    ''' Held as Object, so member calls on it are late-bound.
    ''' </summary>
    Dim frmCollection As Object = Application.OpenForms

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
