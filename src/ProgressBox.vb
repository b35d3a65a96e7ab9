''' <summary>
''' A small "please wait" window for long jobs. ShowMe runs the window's own message loop on the
''' thread that calls it (callers start it on a new thread); ProgressText and StopMe are called
''' from the UI thread, may come before the window exists, and StopMe may come more than once.
''' StopMe ends the UI thread's job: every box started for that job is closed and its thread has
''' ended when StopMe returns, even where StopMe went to the box before, and a box whose thread
''' comes after that is not shown.
''' </summary>
Public Class ProgressBox
    ''' <summary>The UI thread's current job; it flows to the threads that the job starts.</summary>
    Private Shared ReadOnly mAlcJob As New Threading.AsyncLocal(Of Threading.CancellationTokenSource)
    Private Shared ReadOnly mCtsFirstJob As New Threading.CancellationTokenSource
    Private ReadOnly mObjLock As New Object
    Private mFrmBox As Form
    Private mLblText As Label
    Private mThrBox As Threading.Thread
    Private mStrText As String = "Please wait..."
    Private mBoolStopped As Boolean

    Public Sub ShowMe()
        Dim job As Threading.CancellationTokenSource = If(mAlcJob.Value, mCtsFirstJob)
        SyncLock mObjLock
            If mBoolStopped OrElse job.IsCancellationRequested Then Exit Sub
            mThrBox = Threading.Thread.CurrentThread
            mFrmBox = New Form With {.FormBorderStyle = FormBorderStyle.FixedToolWindow, .ControlBox = False, .TopMost = True,
                                     .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterScreen,
                                     .Size = New Size(320, 90), .Text = "Proses"}
            mLblText = New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = mStrText}
            mFrmBox.Controls.Add(mLblText)
            AddHandler mFrmBox.Shown, AddressOf BoxShown
        End SyncLock
        job.Token.Register(AddressOf CloseBox)
        Try
            Application.Run(mFrmBox)
        Catch ex As Exception
            ' Mono's X11 driver keeps one window table for every UI thread, and a race with the UI
            ' thread can throw in this loop. The box then ends early; the job and the program go on.
            mFrmBox.Dispose()
        End Try
    End Sub

    Private Sub BoxShown(sender As Object, e As EventArgs)
        SyncLock mObjLock
            mLblText.Text = mStrText
            If mBoolStopped Then mFrmBox.Close()
        End SyncLock
    End Sub

    Public Sub ProgressText(ByVal pStrText As String)
        SyncLock mObjLock
            mStrText = pStrText
            If mFrmBox IsNot Nothing AndAlso mFrmBox.IsHandleCreated Then
                mFrmBox.BeginInvoke(Sub() mLblText.Text = pStrText)
            End If
        End SyncLock
    End Sub

    ''' <summary>Ends the job, closes its boxes and brings the parent form back to the front.</summary>
    Public Sub StopMe(ByVal pParent As Object)
        Dim job As Threading.CancellationTokenSource = If(mAlcJob.Value, mCtsFirstJob)
        mAlcJob.Value = New Threading.CancellationTokenSource
        job.Cancel()
        CloseBox()
        Dim parent As Form = TryCast(pParent, Form)
        If parent IsNot Nothing Then parent.Activate()
    End Sub

    ''' <summary>Closes the window (now, or as soon as it shows) and waits for its thread to end.</summary>
    Private Sub CloseBox()
        Dim thrBox As Threading.Thread
        SyncLock mObjLock
            If Not mBoolStopped AndAlso mFrmBox IsNot Nothing AndAlso mFrmBox.IsHandleCreated Then
                mFrmBox.BeginInvoke(Sub() mFrmBox.Close())
            End If
            mBoolStopped = True
            thrBox = mThrBox
        End SyncLock
        If thrBox IsNot Nothing AndAlso thrBox IsNot Threading.Thread.CurrentThread Then thrBox.Join()
    End Sub
End Class
