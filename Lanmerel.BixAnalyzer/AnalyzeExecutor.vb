' Runs an analysis on a thread-pool thread while a modal progress window is shown. Subclasses
' implement Execute(progress). The public Execute() queues ExecuteRelay with a new ProgressWindow,
' then blocks in ShowDialog and disposes the window only after it has been closed. The worker gets
' that same window as its IProgressCallback, and subclasses can report completion through
' OnAnalyzeFinished, which raises AnalyzeFinished.
Imports System.ComponentModel
Imports System.Threading
Imports System.Threading.Thread
Imports MWA.Progress

Public MustInherit Class AnalyzeExecutor
    Private title As String

    Protected MustOverride Sub Execute(ByVal progress As IProgressCallback)

    Public Sub New(ByVal data As AnalyzedData, ByVal title As String)
        Me.title = title
        Me.AnalyzedData = data
    End Sub

    Private _analyzedData As AnalyzedData
    Public Property AnalyzedData() As AnalyzedData
        Get
            Return _analyzedData
        End Get
        Set(ByVal Value As AnalyzedData)
            _analyzedData = Value
        End Set
    End Property

    Public Sub Execute()
        Dim status As New ProgressWindow
        status.Text = Me.title
        ' The work is queued before ShowDialog, so it may start before the window is visible.
        ThreadPool.QueueUserWorkItem(New WaitCallback(AddressOf ExecuteRelay), status)
        status.ShowDialog()
        status.Dispose()
    End Sub

    Private Sub ExecuteRelay(ByVal status As Object)
        Me.Execute(CType(status, IProgressCallback))
    End Sub

    Public Event AnalyzeFinished As AnalyzeFinishedEventHandler
    Protected Overridable Sub OnAnalyzeFinished(ByVal e As AnalyzeFinishedEventArgs)
        RaiseEvent AnalyzeFinished(Me, e)
    End Sub

    Public Delegate Sub AnalyzeFinishedEventHandler(ByVal sender As Object, ByVal e As AnalyzeFinishedEventArgs)

End Class

Public Class AnalyzeFinishedEventArgs
    Inherits EventArgs
    Private _analyzedData As AnalyzedData

    Public Sub New(ByVal data As AnalyzedData)
        Me._analyzedData = data
    End Sub

    Public ReadOnly Property AnalyzedData() As AnalyzedData
        Get
            Return Me._analyzedData
        End Get
    End Property
End Class
