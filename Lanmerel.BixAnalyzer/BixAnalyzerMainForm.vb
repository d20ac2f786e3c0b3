' Main window that turns a Bix-pp file into analysis results, shows them in result panels and
' saves or reloads them as XML. Toolbar buttons and menu items call the open, save, EOD and
' stepwise commands. Each analysis shows a wizard, hands the wizard's AnalyzedData to an executor,
' and gets the result back through Executor_Finished, which stores it as the current data and
' refreshes the panels. The current data, its saved flag and its file name are shared by all
' commands. Opening another file or closing the form first asks whether to save unsaved results.
Imports System.IO
Imports System.Xml.Serialization
Imports Lanmerel.Melnevik
Imports Lanmerel.BixAnalyzer.My.Resources

Public Class BixAnalyzerMainForm

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#Region "プライベート変数"
    ''' <summary>
    ''' One opener is kept and reused for every Bix-pp file the user opens.
    ''' </summary>
    Dim _melnevikOpener As New MelnevikOpener
    ''' <summary>
    ''' Current analysis result, replaced by loads and finished analyses; Nothing until the first
    ''' one arrives.
    ''' </summary>
    Dim _analyzedData As AnalyzedData

    Dim resultPanels As New ArrayList()

    ''' <summary>
    ''' Starts True so the save prompt stays silent before any data exists; a finished analysis sets
    ''' it False and only a successful write sets it back.
    ''' </summary>
    Private _saved As Boolean = True
    ''' <summary>
    ''' Empty means the data has no file yet, so Save falls back to Save As.
    ''' </summary>
    Private _analyzedDataFileName As String = ""
#End Region

    Private Sub BixAnalyzerMainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub ToolBar_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick
        ' Dispatches on the button's Tag string; a tag that matches no case does nothing.
        Select Case e.Button.Tag
            Case "OpenMelnevik"
                OpenMelnevik()
            Case "OpenAnalyzedData"
                OpenAnalyzedData()
            Case "SaveAnalyzedData"
                SaveAnalyzedData()
            Case "EOD"
                EOD(_analyzedData)
            Case "SelectedFactor"
                Stepwize()
        End Select
    End Sub


    ''' <summary>
    ''' The result replaces the current data as unsaved, and BeginInvoke queues UpdatePanels on the
    ''' form's UI thread so the panels are changed there whichever thread raised the event.
    ''' </summary>
    Private Sub Executor_Finished(ByVal sender As Object, ByVal e As AnalyzeFinishedEventArgs)
        _analyzedData = e.AnalyzedData
        _saved = False
        Me.BeginInvoke(New MethodInvoker(AddressOf UpdatePanels))
    End Sub


    ''' <summary>
    ''' Wraps a wizard in a dialog and tries to give it the embedded "frame.ico" icon; an icon load
    ''' failure is swallowed and the dialog is still returned.
    ''' </summary>
    Private Function CreateWizardDialog(ByVal wizard As Lanmerel.Wizard.Wizard) As Wizard.WizardDialog
        Dim dialog As New Wizard.WizardDialog(wizard)
        Dim assembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim stream As Stream
        Try
            stream = assembly.GetManifestResourceStream("frame.ico")
            dialog.Icon = New System.Drawing.Icon(stream)
        Catch ex As Exception
        Finally
            stream.Close()
        End Try
        Return dialog
    End Function


    Private Sub OpenMelnevik()
        Console.WriteLine("がががー")
        ' Yes saves first and stops if that save failed; No continues without saving; Cancel
        ' abandons the open.
        If (Not _saved) And (Not _analyzedData Is Nothing) Then
            Dim result As DialogResult = MessageBox.Show(Me, "解析結果が保存されていません。保存しますか？", "キャプション", MessageBoxButtons.YesNoCancel, MessageBoxIcon.None)
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    SaveAnalyzedData()
                    If Not _saved Then Return
                Case Windows.Forms.DialogResult.No

                Case Windows.Forms.DialogResult.Cancel

                    Return
            End Select
        End If
        ' A Bix-pp file only seeds a new AnalyzedData that goes straight into the EOD wizard; the
        ' current data is replaced only when that analysis finishes.
        If Me.OpenMelnevikDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim opened As New AnalyzedData()
            Try
                ' A file the opener cannot read raises InvalidOperationException, reported as not
                ' being Bix-pp 3.0; any other failure shows its own message and the open stops.
                opened.BIX_pp = _melnevikOpener.Open(OpenMelnevikDialog.FileName)
            Catch ex As InvalidOperationException
                MessageBox.Show("選択されたファイルはBix-pp(version 3.0)形式ではありません。")
                Console.WriteLine(ex)
                Return
            Catch ex As NullReferenceException
                Console.WriteLine(ex)
                MessageBox.Show(ex.Message)
                Return
            Catch ex As Exception
                Console.WriteLine(ex)
                MessageBox.Show(ex.Message)
                Return
            End Try
            Try
                EOD(opened)
                ' The results of a new analysis belong to no file yet, so the next Save asks for a
                ' name.
                _analyzedDataFileName = ""
            Catch ex As Exception
                Console.WriteLine(ex)
            End Try
        End If
    End Sub


    Private Sub OpenAnalyzedData()
        ' Same unsaved-results guard as OpenMelnevik.
        If (Not _saved) And (Not _analyzedData Is Nothing) Then
            Dim result As DialogResult = MessageBox.Show(Me, "解析結果が保存されていません。保存しますか？", "キャプション", MessageBoxButtons.YesNoCancel, MessageBoxIcon.None)
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    SaveAnalyzedData()
                    If Not _saved Then Return
                Case Windows.Forms.DialogResult.Cancel
                    Return
            End Select
        End If
        Dim fs As FileStream
        If Me.OpenAnalyzedDataDialog.ShowDialog(Me) = DialogResult.OK Then
            Try
                ' XmlSerializer raises InvalidOperationException when the file is not a serialized
                ' AnalyzedData, which is reported as the wrong kind of file.
                fs = New FileStream(OpenAnalyzedDataDialog.FileName, FileMode.Open)
                Dim deserializer As XmlSerializer = New XmlSerializer(GetType(AnalyzedData))
                _analyzedData = deserializer.Deserialize(fs)
                ' Loaded data matches its file, so it counts as saved and a later Save overwrites
                ' that same file.
                _analyzedDataFileName = OpenAnalyzedDataDialog.FileName
                _saved = True
                UpdatePanels()
            Catch ex As InvalidOperationException
                MessageBox.Show("選択されたファイル解析データではありません。")
                Return
            Catch ex As FileNotFoundException
                MessageBox.Show("選択されたファイルが存在しません。")
                Return
            Catch ex As NullReferenceException
                MessageBox.Show(ex.Message)
                Return
            Catch ex As Exception
                Console.WriteLine(ex)
                MessageBox.Show(ex.Message)
                Return
            Finally
                If fs IsNot Nothing Then fs.Close()
            End Try
        End If

    End Sub


    Private Sub SaveAnalyzedData()
        If _analyzedData Is Nothing Then Return
        ' For example, after OpenMelnevik the file name is empty and this shows the Save As
        ' dialog; after loading a file it writes back to that file.
        If _analyzedDataFileName.Equals("") Then
            SaveAsAnalyzedData()
        Else
            SaveAnalyzedData(_analyzedDataFileName)
        End If
    End Sub


    Private Sub SaveAsAnalyzedData()
        If _analyzedData Is Nothing Then Return
        ' Cancelling the dialog leaves _saved unchanged, so callers that check _saved afterwards
        ' treat it as not saved.
        If SaveAnalyzedDataDialog.ShowDialog(Me) = DialogResult.OK Then
            SaveAnalyzedData(SaveAnalyzedDataDialog.FileName)
        End If
    End Sub


    Private Sub SaveAnalyzedData(ByVal fileName As String)

        Dim fs As FileStream
        Try
            ' FileMode.Create overwrites an existing file of the same name.
            fs = New FileStream(fileName, FileMode.Create)
            Dim serializer As XmlSerializer = New XmlSerializer(GetType(AnalyzedData))
            serializer.Serialize(fs, _analyzedData)
            _saved = True
            _analyzedDataFileName = fileName
            ' The save button is disabled once the data on screen matches the file.
            SaveAnalyzedDataButton.Enabled = Not _saved
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Callers read _saved after saving to decide whether to go on, so a failed write must
            ' leave it False.
            _saved = False
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub


    Private Sub UpdatePanels()
        Try

            ' A Nothing RMatrix on the first factor means no influence-period search has run yet.
            ' Only the information panel is enabled and given the data, and factor selection stays
            ' off because it needs that result. Any exception here is only logged, leaving the
            ' panels as they were.
            If _analyzedData.AllFactor(0).RMatrix Is Nothing Then
                SelectedFactorsButton.Enabled = False
                InformationPanel1.Enabled = True
                InformationPanel1.AnalyzedData = _analyzedData
                R2ChartPanel1.Enabled = False
                EodResultGridPanel1.Enabled = False
            Else
                SelectedFactorsButton.Enabled = True
                InformationPanel1.Enabled = True
                R2ChartPanel1.Enabled = True
                EodResultGridPanel1.Enabled = True
                InformationPanel1.AnalyzedData = _analyzedData
                R2ChartPanel1.AnalyzedData = _analyzedData
                EodResultGridPanel1.AnalyzedData = _analyzedData
            End If
            If _analyzedData.SelectedFactor Is Nothing Then
                SelectedFactorsPanel1.Enabled = False
                ' The panel still gets the data, so it drops an earlier analysis's selection.
                SelectedFactorsPanel1.AnalyzedData = _analyzedData
            Else
                SelectedFactorsPanel1.Enabled = True
                SelectedFactorsPanel1.AnalyzedData = _analyzedData
            End If

            ' The save button mirrors the saved flag, and EOD is enabled now that data is present.
            SaveAnalyzedDataButton.Enabled = Not _saved
            EODButton.Enabled = True
        Catch ex As Exception
            Console.WriteLine(ex)
        End Try
    End Sub


    Private Sub UpdatePanel(ByVal control As Control, ByVal panel As ResultPanel)
        ' The panel is left alone if it is already hosted; otherwise it replaces every child of
        ' the host control.
        If control.Controls.Contains(panel) Then
            Return
        End If
        control.Controls.Clear()
        control.Controls.Add(panel)
    End Sub


    Private Sub EOD(ByVal data As AnalyzedData)
        ' The wizard edits the given data, and its OK result starts an EOD executor on the
        ' wizard's copy.
        Dim wizard As AnalyzeWizardForm = New EODWizard.EODWizard(data)

        If wizard.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim executor As AnalyzeExecutor = New EODWizard.EODExecutor(wizard.AnalyzedData)
            ' Results come back only through this handler, which swaps them in as the current
            ' data.
            AddHandler executor.AnalyzeFinished, AddressOf Executor_Finished
            executor.Execute()
        End If
    End Sub


    Private Sub Stepwize()
        ' Works on the current data; UpdatePanels enables the factor-selection button only once an
        ' influence-period search has filled the first factor's RMatrix.
        Dim wizard As Lanmerel.BixAnalyzer.StepwizeWizard.StepwizeWizard = New Lanmerel.BixAnalyzer.StepwizeWizard.StepwizeWizard(_analyzedData)

        If wizard.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim executor As AnalyzeExecutor = New Lanmerel.BixAnalyzer.StepwizeWizard.StepwizeExecutor(wizard.AnalyzedData)
            AddHandler executor.AnalyzeFinished, AddressOf Executor_Finished
            executor.Execute()
        End If
    End Sub

    Private Sub OpenMelnevikMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenMelnevikMenuItem.Click
        OpenMelnevik()
    End Sub

    Private Sub OpenAnalyzedDataMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenAnalyzedDataMenuItem.Click
        OpenAnalyzedData()
    End Sub

    Private Sub SaveAnalyzedDataMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAnalyzedDataMenuItem.Click
        SaveAnalyzedData()
    End Sub

    Private Sub SaveAsAnalyzedDataMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsAnalyzedDataMenuItem.Click
        SaveAsAnalyzedData()
    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        Me.Close()
    End Sub

    Private Sub BixAnalyzerMainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Same unsaved-results guard as the open commands, but here the choice decides whether the
        ' form closes.
        If (Not _saved) And (Not _analyzedData Is Nothing) Then
            Dim result As DialogResult = MessageBox.Show(Me, "解析結果が保存されていません。保存しますか？", "キャプション", MessageBoxButtons.YesNoCancel, MessageBoxIcon.None)
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    SaveAnalyzedData()
                    e.Cancel = Not _saved
                Case Windows.Forms.DialogResult.No

                Case Windows.Forms.DialogResult.Cancel
                    ' Cancel keeps the form open. Yes saves first and lets it close only once the
                    ' save has succeeded.
                    e.Cancel = True
            End Select
        End If
    End Sub

End Class
