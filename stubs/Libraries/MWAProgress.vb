' Replacement for the MWA.Progress library, which no registry here serves: a progress window that
' a worker thread drives through IProgressCallback while the window runs on the UI thread.
Namespace MWA.Progress

    ''' <summary>
    ''' This stub's interface has only Begin with a range, SetText, Increment, IsAborting and End.
    ''' The library's interface also offers a parameterless Begin, SetRange and StepTo, so a worker
    ''' that needs those cannot run against this stub.
    ''' </summary>
    Public Interface IProgressCallback
        Sub Begin(ByVal minimum As Integer, ByVal maximum As Integer)
        Sub SetText(ByVal text As String)
        Sub Increment(ByVal val As Integer)
        ReadOnly Property IsAborting() As Boolean
        Sub [End]()
    End Interface

    ''' <summary>
    ''' The worker's calls only record the state, so they may come from any thread and before the
    ''' window is shown; the window shows the state and closes itself once End has been called.
    ''' Cancel asks the worker to stop through IsAborting.
    ''' </summary>
    Public Class ProgressWindow
        Inherits Form
        Implements IProgressCallback

        Private ReadOnly stateLock As New Object
        Private _minimum As Integer, _maximum As Integer, _value As Integer
        Private _text As String = ""
        Private _ended As Boolean
        Private _aborting As Boolean

        Private WithEvents messageLabel As New Label
        Private WithEvents progressBar As New ProgressBar
        Private WithEvents cancelButton2 As New Button
        Private WithEvents refreshTimer As New Timer

        Public Sub New()
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.StartPosition = FormStartPosition.CenterParent
            Me.ControlBox = False
            Me.ShowInTaskbar = False
            Me.ClientSize = New Size(360, 110)
            messageLabel.SetBounds(12, 12, 336, 20)
            progressBar.SetBounds(12, 40, 336, 20)
            cancelButton2.SetBounds(273, 72, 75, 26)
            cancelButton2.Text = "キャンセル"
            Me.Controls.AddRange(New Control() {messageLabel, progressBar, cancelButton2})
            refreshTimer.Interval = 100
        End Sub

        Public Sub Begin(ByVal minimum As Integer, ByVal maximum As Integer) Implements IProgressCallback.Begin
            SyncLock stateLock
                _minimum = minimum
                _maximum = maximum
                _value = minimum
            End SyncLock
        End Sub

        Public Sub SetText(ByVal text As String) Implements IProgressCallback.SetText
            SyncLock stateLock
                _text = text
            End SyncLock
        End Sub

        Public Sub Increment(ByVal val As Integer) Implements IProgressCallback.Increment
            SyncLock stateLock
                _value = Math.Min(_value + val, _maximum)
            End SyncLock
        End Sub

        Public ReadOnly Property IsAborting() As Boolean Implements IProgressCallback.IsAborting
            Get
                SyncLock stateLock
                    Return _aborting
                End SyncLock
            End Get
        End Property

        Public Sub [End]() Implements IProgressCallback.End
            SyncLock stateLock
                _ended = True
            End SyncLock
        End Sub

        Private Sub ProgressWindow_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
            ShowState()
            refreshTimer.Start()
        End Sub

        Private Sub refreshTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles refreshTimer.Tick
            ShowState()
        End Sub

        Private Sub ShowState()
            SyncLock stateLock
                messageLabel.Text = _text
                progressBar.Minimum = _minimum
                progressBar.Maximum = Math.Max(_maximum, _minimum)
                progressBar.Value = Math.Max(_value, _minimum)
                If _ended Then
                    refreshTimer.Stop()
                    Close()
                End If
            End SyncLock
        End Sub

        Private Sub cancelButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cancelButton2.Click
            SyncLock stateLock
                _aborting = True
            End SyncLock
            cancelButton2.Enabled = False
        End Sub

    End Class

End Namespace
