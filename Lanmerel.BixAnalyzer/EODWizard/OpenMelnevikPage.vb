' Lets the user pick a file, opens it through a MelnevikOpener and stores the result on the
' wizard's shared AnalyzedData, where later pages read it. Every outcome goes through
' UpdateStatus, which decides whether the page is complete and whether an error icon appears. The
' opener is created in Load, so Load must run before the button handler.
Imports Lanmerel.Melnevik
Imports Lanmerel.Melnevik.Schema30

Namespace EODWizard

    Public Class OpenMelnevikPage
        Inherits Lanmerel.Wizard.WizardPage

        Private melnevik As BIX_pp

        Private _melnevikOpener As MelnevikOpener

        Private Sub OpenMelnevikPage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            _melnevikOpener = New MelnevikOpener()

            melnevikErrorProvider.SetIconAlignment(Me.fileNameTextBox, _
                ErrorIconAlignment.MiddleLeft)

        End Sub

        Private Sub referenceButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles referenceButton.Click

            If Me.OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The text box shows the chosen path even when opening it fails.
                fileNameTextBox.Text = Me.OpenFileDialog1.FileName

                Try
                    ' Catches go from specific to general, and each known failure gets its own
                    ' fixed message.
                    melnevik = _melnevikOpener.Open(OpenFileDialog1.FileName)
                    Dim visitorData As AnalyzedData = Me.Wizard.WizardVisitor
                    visitorData.BIX_pp = melnevik
                    Me.UpdateStatus(Nothing)
                Catch ex As InvalidOperationException
                    Me.UpdateStatus("選択されたファイルはBix-pp(version 2.0)形式ではありません。")
                Catch ex As NullReferenceException
                    Me.UpdateStatus("選択されたファイルが存在しません。")
                Catch ex As Exception
                    Me.UpdateStatus(ex.ToString)
                End Try
            Else
                ' On cancel, the previous file, the text box and the page status stay as they
                ' were.
                Exit Sub
            End If

        End Sub

        ''' <summary>
        ''' Nothing means success and clears the error icon; any other string marks the page
        ''' incomplete and shows that string beside the file name box.
        ''' </summary>
        Private Sub UpdateStatus(ByVal message As String)
            Me.ErrorMessage = message
            Me.SetPageComplete(message Is Nothing)
            melnevikErrorProvider.SetError(Me.fileNameTextBox, message)
        End Sub

    End Class

End Namespace
