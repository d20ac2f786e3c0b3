''' <summary>
''' Starts the application: enables visual styles, then runs BixAnalyzerMainForm's message loop
''' until that form closes.
''' </summary>
Public Class BixAnalyzer

    ' アプリケーションのメイン エントリ ポイント 
    <STAThread()> _
    Shared Sub Main()
        Application.EnableVisualStyles()
        Application.DoEvents()
        Dim mainForm As Form = New BixAnalyzerMainForm()
        Application.Run(mainForm)

    End Sub

End Class
