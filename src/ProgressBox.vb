''' <summary>
''' A small "please wait" window for long jobs. ShowMe runs the window's own message loop on the
''' thread that calls it (callers start it on a new thread); ProgressText and StopMe are called
''' from the UI thread, may come before the window exists, and StopMe may come more than once.
''' </summary>
Public Class ProgressBox
    Private ReadOnly mObjLock As New Object
    Private mFrmBox As Form
    Private mLblText As Label
    Private mStrText As String = "Please wait..."
    Private mBoolStopped As Boolean

    Public Sub ShowMe()
        SyncLock mObjLock
            If mBoolStopped Then Exit Sub
            mFrmBox = New Form With {.FormBorderStyle = FormBorderStyle.FixedToolWindow, .ControlBox = False, .TopMost = True,
                                     .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterScreen,
                                     .Size = New Size(320, 90), .Text = "Proses"}
            mLblText = New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = mStrText}
            mFrmBox.Controls.Add(mLblText)
            AddHandler mFrmBox.Shown, AddressOf BoxShown
        End SyncLock
        Application.Run(mFrmBox)
    End Sub

    Private Sub BoxShown(sender As Object, e As EventArgs)
        SyncLock mObjLock
            mLblText.Text = mStrText
            If mBoolStopped Then mFrmBox.Close()
        End SyncLock
        ' The UI thread runs this once it is free again, that is when the job is over, even where
        ' the job ended before this box was made and its StopMe went to the box before.
        Dim parent As Form = TryCast(gParentForm, Form)
        If parent IsNot Nothing AndAlso parent.IsHandleCreated Then parent.BeginInvoke(New Action(Sub() StopMe(Nothing)))
    End Sub

    Public Sub ProgressText(ByVal pStrText As String)
        SyncLock mObjLock
            mStrText = pStrText
            If mFrmBox IsNot Nothing AndAlso mFrmBox.IsHandleCreated Then
                mFrmBox.BeginInvoke(Sub() mLblText.Text = pStrText)
            End If
        End SyncLock
    End Sub

    ''' <summary>Closes the window (now, or as soon as it shows) and brings the parent form back to the front.</summary>
    Public Sub StopMe(ByVal pParent As Object)
        SyncLock mObjLock
            If Not mBoolStopped AndAlso mFrmBox IsNot Nothing AndAlso mFrmBox.IsHandleCreated Then
                mFrmBox.BeginInvoke(Sub() mFrmBox.Close())
            End If
            mBoolStopped = True
        End SyncLock
        Dim parent As Form = TryCast(pParent, Form)
        If parent IsNot Nothing Then parent.Activate()
    End Sub
End Class
