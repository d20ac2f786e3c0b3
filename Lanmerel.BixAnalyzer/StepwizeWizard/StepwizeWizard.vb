' Shows an AnalyzedData's Fin and Fout in two up-down controls on load, and writes them back when
' FinOutPage closes through Next.
Option Strict On

Imports Lanmerel.BixAnalyzer.Wizard
Imports Gui.Wizard

Namespace StepwizeWizard
Public Class StepwizeWizard

#Region " コンストラクタ "

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Public Sub New(ByVal data As AnalyzedData)
        ' Chaining to the parameterless constructor runs InitializeComponent before the data is
        ' stored.
        Me.New()

        Me.AnalyzedData = data
    End Sub

#End Region

#Region " FinOutPage "

    Private Sub FinOutPage_CloseFromNext( _
            ByVal sender As Object, _
            ByVal e As PageEventArgs) _
            Handles FinOutPage.CloseFromNext

        Me.AnalyzedData.Fin = Convert.ToDouble(Me.fInUpDown.Value)
        Me.AnalyzedData.Fout = Convert.ToDouble(Me.fOutUpDown.Value)
    End Sub

#End Region

#Region " Form "

    Private Sub StepwizeWizard_Load( _
            ByVal sender As Object, _
            ByVal e As System.EventArgs) _
            Handles MyBase.Load

        ' Load reads AnalyzedData, so the form needs the data constructor before being shown.
        Me.fInUpDown.Value = CDec(Me.AnalyzedData.Fin)
        Me.fOutUpDown.Value = CDec(Me.AnalyzedData.Fout)
    End Sub

#End Region

End Class
End Namespace
