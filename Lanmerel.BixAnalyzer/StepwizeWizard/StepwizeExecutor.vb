' Selects predictor factors for a target factor by stepwise multiple regression and stores the
' chosen factors back on the analyzed data. Execute copies every non-target factor and then the
' target into a 1-based matrix. BSTATM reduces that matrix to means, variances and a correlation
' matrix. The stepping routines then enter or remove one variable at a time, judged against F
' thresholds, by sweeping that matrix in place with BEATON. The routines pass nothing as
' parameters, so fields such as IP, MXX, MX and RHO must already be set by the preceding routine.
' STEPPRN records the entered column numbers in NumberX, and Execute maps the final list back to
' factors.
Option Strict Off
Option Explicit On 
Imports Lanmerel.SourceLibrary
Imports MWA.Progress
Imports Lanmerel.MelneVik


Namespace StepwizeWizard

    Public Class StepwizeExecutor
        Inherits AnalyzeExecutor

        Private For1 As Short
        Private For2 As Short
        Private Yoko As Integer
        Private Tate As Integer
        Private output() As Double
        Private x(,) As Double
        ''' <summary>
        ''' Number of data rows.
        ''' </summary>
        Private NC As Integer
        ''' <summary>
        ''' Number of matrix columns, including the target column.
        ''' </summary>
        Private NV As Integer
        Private F As Double
        Private AVERAGE() As Double
        Private VARIANCE() As Double
        ''' <summary>
        ''' Holds correlations after BSTATM, but BEATON sweeps it in place, so rows and columns of
        ''' entered variables then hold inverse and regression terms.
        ''' </summary>
        Private RHO(,) As Double
        Private XLARGE() As Double
        Private XSMALL() As Double
        Private SD() As Double
        Private COV(,) As Double
        Private IX() As Double
        ''' <summary>
        ''' MX(0) is the target column. MX(1..MXX) are the entered columns and MX(MXX+1..NX) are the
        ''' remaining candidates. The swap routines keep this split.
        ''' </summary>
        Private MX() As Double
        Private NR() As Double
        Private BETA() As Double
        Private RHOS() As Double
        Private WM() As Double
        Private RHOY As Double
        Private VY As Double
        Private SSY As Double
        Private RSQUARE As Double
        Private R As Double
        Private AIC As Double
        Private W1 As Double
        Private W2 As Double
        Private SEB As Double
        Private W As Double
        Private SES As Double
        Private SEB0 As Double
        Private K As Double
        Private kk As Double
        Private WA As Double
        Private WV As Double
        Private TLEVEL As Double
        Private Fin As Double
        Private Fout As Double
        ''' <summary>
        ''' Count of entered variables. It stays a Double but is used as an index bound.
        ''' </summary>
        Private MXX As Double
        Private NSTEP As Double
        Private CPSTAT As Double
        Private IENTER As Short
        Private AP As Double
        Private ABSS() As Double
        Private ii As Short
        Private jj As Short
        ''' <summary>
        ''' Column picked by FMAX or FMIN, and the pivot that BEATON sweeps on.
        ''' </summary>
        Private IP As Short
        Private JP As Short
        Private JP1 As Double
        Private JP2 As Double
        Private CPDEN As Double
        Private Cp As Double
        Private LD As Double
        Private IIP As Double
        Private IC As Short
        Private WX As Double
        Private WI As Double
        Private NPAGE As Double
        Private LP As Short
        Private IE As Short
        Private ISS As Short
        Private IY As Short
        Private YVAR As Double
        Private YSD As Double
        Private NOXTX As Double
        Private METHOD As Double
        Private FLAGFULL As Double
        Private MODE As Double
        Private FF As Double
        Private NX As Double
        Private SWAP As Double
        Private i As Integer
        Private j As Integer
        ''' <summary>
        ''' Column numbers of the entered variables, as strings in MX order and starting at index 0.
        ''' Execute reads only the first MXX entries.
        ''' </summary>
        Private NumberX() As String
        Private Z As Short
        Private ENTRY As String


        Public Sub New(ByVal data As AnalyzedData)
            MyBase.New(data, "変数選択重回帰分析")
            ReDim ABSS(10000)
        End Sub

        ''' <summary>
        ''' Builds the data matrix, computes statistics, runs the stepwise search, and then
        ''' translates the entered column numbers into the SelectedFactor collection.
        ''' </summary>
        Protected Overrides Sub Execute(ByVal progress As MWA.Progress.IProgressCallback)

            progress.Begin(0, 0)

            progress.End()

            Dim allFactors As FactorCollection = Me.AnalyzedData.AllFactor

            Yoko = 0
            Tate = 0
            For1 = 0
            For2 = 0

            Yoko = Me.AnalyzedData.AllFactor.Count
            Tate = Me.AnalyzedData.AllFactor(0).MaxR2Average.Count
            Dim i As Integer
            Dim j As Integer
            Dim indexValue As Object
            Dim list As System.Collections.ArrayList

            ' The missing-data value is set to 0 on every factor before any values are read.
            For i = 0 To allFactors.Count - 1
                allFactors(i).MaxR2Average.MissingDataValue = 0
            Next

            ReDim output(Tate - 1)

            For i = 0 To Tate - 1
                output(i) = Me.AnalyzedData.TargetFactor.MaxR2Average.Item(i)
            Next

            ' x is 1-based in both dimensions, and row and column 0 stay unused. It is sized
            ' before Yoko drops the target, so the column after the factors holds the target.
            ReDim x(Tate, Yoko)
            list = New System.Collections.ArrayList
            indexValue = Me.AnalyzedData.TargetFactor.Index
            ' The target is excluded by comparing Index values, so allIndependents keeps the
            ' remaining factors in their original order.
            For i = 0 To allFactors.Count - 1
                If indexValue <> allFactors(i).Index Then
                    list.Add(allFactors(i))
                End If
            Next
            Dim allIndependents(list.Count - 1) As Factor

            For i = 0 To allIndependents.Length - 1
                allIndependents(i) = CType(list.Item(i), Factor)
            Next

            Yoko = allIndependents.Length

            For i = 0 To Tate - 1
                For j = 0 To Yoko - 1
                    x(i + 1, j + 1) = allIndependents(j).MaxR2Average.Item(i)
                Next j
                x(i + 1, Yoko + 1) = output(i)
            Next

            ' NV counts the target column as well, so the target sits at column NV.
            NV = Yoko + 1
            NC = Tate

            ReDim AVERAGE(NV)
            ReDim VARIANCE(NV)
            ReDim RHO(NV, NV)
            ReDim XLARGE(NV)
            ReDim XSMALL(NV)
            ReDim SD(NV)
            ReDim COV(NV, NV)
            ReDim IX(NV)
            ReDim MX(NV)
            ReDim NR(NV)
            ReDim BETA(NV)
            ' RHOS holds only the upper triangle, filled from index 1.
            ReDim RHOS(NV * (NV - 1) / 2)
            ReDim WM(NV)
            ReDim ABSS(10000)
            ReDim NumberX(NV)

            BSTATM()
            BSTATPRM()
            RHOPUSH()

            ' These defaults are replaced by FIO with the thresholds stored on the analyzed data.
            Fin = 2
            Fout = 2
            TLEVEL = 0.001

            CPSTAT = 0
            MXX = 0
            NSTEP = 0

            FULLMODEL()
            FIO()
            MODELPR()
            ' A nonzero NOXTX makes STEPPRN skip its tabular walk and only compute the statistics.
            NOXTX = -1
            Cp1()
            ' METHOD 1 makes every entry be followed by a removal check.
            METHOD = 1
            SMODE()


            Dim variables As New FactorCollection

            ' When no variable entered, MXX is 0 and this loop does not run.
            For For1 = 0 To CShort(MXX - 1)

                If NumberX(For1) <> "" Then
                    ' NumberX holds 1-based column numbers, so subtracting 1 gives the position in
                    ' allIndependents. Empty entries are skipped.
                    indexValue = Int(CDbl(NumberX(For1))) - 1
                    variables.Add(allIndependents(indexValue))
                End If

            Next

            MyBase.AnalyzedData.SelectedFactor = variables
            MyBase.OnAnalyzeFinished(New AnalyzeFinishedEventArgs(MyBase.AnalyzedData))

        End Sub

        ''' <summary>
        ''' Accumulates deviations from the first row rather than raw values, and then corrects for
        ''' that offset. For the values 2, 4 and 6, the shift is 2 and the deviations sum to 6,
        ''' giving a mean of 6/3+2=4. The cross sum is 20, minus (2-4)²·3=12, which is 8; divided by
        ''' 2 this gives a variance of 4.
        ''' </summary>
        Private Sub BSTATM()
            For IP = 1 To NV
                WM(IP) = x(1, IP)
                AVERAGE(IP) = 0
                XLARGE(IP) = x(1, IP)
                XSMALL(IP) = x(1, IP)
                For JP = IP To NV
                    COV(IP, JP) = 0
                Next
            Next

            For IC = 2 To NC
                For IP = 1 To NV
                    WX = x(IC, IP)
                    WI = WX - WM(IP)
                    AVERAGE(IP) = AVERAGE(IP) + WI
                    If XLARGE(IP) < WX Then XLARGE(IP) = WX
                    If XSMALL(IP) > WX Then XSMALL(IP) = WX
                    For JP = IP To NV
                        COV(IP, JP) = COV(IP, JP) + WI * (x(IC, JP) - WM(JP))
                    Next JP
                Next IP
            Next IC

            For IP = 1 To NV
                AVERAGE(IP) = AVERAGE(IP) / NC + WM(IP)
            Next

            For IP = 1 To NV
                WI = WM(IP) - AVERAGE(IP)
                For JP = IP To NV
                    ' Subtracts n·(shift−mean)(shift'−mean') to re-centre the shifted cross
                    ' products, then divides by NC−1 for the sample covariance.
                    COV(IP, JP) = (COV(IP, JP) - WI * (WM(JP) - AVERAGE(JP)) * NC) / (NC - 1)
                    COV(JP, IP) = COV(IP, JP)
                Next JP
                VARIANCE(IP) = COV(IP, IP)
                SD(IP) = Math.Sqrt(VARIANCE(IP))
            Next

            For IP = 1 To NV
                For JP = IP To NV
                    ' A correlation matrix has a diagonal of 1, so after sweeps RHO(IY,IY) reads
                    ' as 1−R².
                    RHO(IP, JP) = COV(IP, JP) / (SD(IP) * SD(JP))
                    RHO(JP, IP) = RHO(IP, JP)
                Next JP
            Next IP
        End Sub

        ''' <summary>
        ''' Walks the columns in pages of LP = 8 with empty loop bodies; its only effect is leaving
        ''' NPAGE, LP, ISS, IE, IP and JP set.
        ''' </summary>
        Private Sub BSTATPRM()

            For IP = 1 To NV
            Next

            NPAGE = 0
            LP = 8
            For ISS = 1 To NV Step LP
                NPAGE = NPAGE + 1
                IE = CShort(ISS + LP - 1)
                If IE > NV Then IE = CShort(NV)
                For IP = ISS To IE
                Next
                For JP = 1 To NV
                    For IP = ISS To IE
                    Next
                Next JP
            Next
        End Sub

        ''' <summary>
        ''' Packs the upper triangle row by row. With NV = 3, RHOS(1)=RHO(1,2), RHOS(2)=RHO(1,3) and
        ''' RHOS(3)=RHO(2,3).
        ''' </summary>
        Private Sub RHOPUSH()
            K = 0
            For i = 1 To NV - 1
                For j = i + 1 To NV
                    K = K + 1
                    RHOS(K) = RHO(i, j)
                Next j
            Next i
        End Sub

        ''' <summary>
        ''' Puts the target in the last column. IX lists every variable, with the target at IX(0),
        ''' so BEATON updates the whole matrix. MX starts with no variable entered and all NX
        ''' candidates in column order.
        ''' </summary>
        Private Sub FULLMODEL()


            IY = NV
            If IY > 0 Then
                MX(0) = IY
                IX(0) = IY
            End If
            NX = 0
            For i = 1 To NV
                If i <> IY Then
                    NX = NX + 1
                    IX(NX) = i
                    MX(NX) = i
                End If
            Next
            YVAR = VARIANCE(IY)
            YSD = Math.Sqrt(YVAR)
        End Sub

        Private Sub FIO()
            Fin = Me.AnalyzedData.Fin
            Fout = Me.AnalyzedData.Fout
        End Sub

        Private Sub MODELPR()
            LP = 8
            For i = 1 To NX Step LP
                IE = CShort(i + LP - 1)
                If IE > NX Then IE = CShort(NX)
                For j = i To IE
                Next
            Next
        End Sub


        ''' <summary>
        ''' CPSTAT is still 0 at this point, so this only clears FLAGFULL.
        ''' </summary>
        Private Sub Cp1()
            If CPSTAT = 0 Then
                FLAGFULL = 0
                Exit Sub
            End If
        End Sub

        ''' <summary>
        ''' Selection runs only when Fin is at least Fout. Just after entry, a variable's
        ''' F-to-remove equals the F it entered with, so with Fin above Fout it cannot be dropped on
        ''' the very next check. Beep runs in both cases.
        ''' </summary>
        Private Sub SMODE()
            If Fin < Fout Then GoTo ASTEP2
            ASTEP()
ASTEP2:
            Beep()
        End Sub

        ''' <summary>
        ''' ASTEP and RSTEP call each other recursively. Each entry is followed by a removal pass,
        ''' and the search stops once the best candidate's F falls below Fin.
        ''' </summary>
        Private Sub ASTEP()
            MODE = 1
            FMAX()
            If FF >= Fin Then GoTo ASTEP3
            Exit Sub
ASTEP3:
            ENTER()
            STEPPRN()
            If METHOD = 1 Then GoTo RSTEP3
            If METHOD <> 2 Then Exit Sub
            ASTEP()
            Exit Sub
RSTEP3:
            RSTEP()
            If MXX = NX Then Exit Sub
        End Sub

        ''' <summary>
        ''' Removes the weakest entered variable while its F is at most Fout, recursing after each
        ''' removal. Afterwards it returns to ASTEP unless the model is empty.
        ''' </summary>
        Private Sub RSTEP()
            MODE = 2
            FMIN()
            If FF <= Fout Then GoTo RSTEP2
            GoTo RSTEP3
RSTEP2:
            [remove]()
            STEPPRN()
            RSTEP()
RSTEP3:
            If MXX = 0 Then Exit Sub
            If METHOD = 1 Then GoTo RSTEP4
            Exit Sub
RSTEP4:
            ASTEP()
        End Sub

        ''' <summary>
        ''' The variable is moved to slot MXX before the count drops, so it becomes the first
        ''' candidate. Sweeping the same pivot a second time restores the rows and columns it
        ''' changed.
        ''' </summary>
        Private Sub [remove]()
            CHANGEMXREMOVE()
            MXX = MXX - 1
            BEATON()
            NSTEP = NSTEP + 1
        End Sub

        ''' <summary>
        ''' Finds IP among the entered slots and bubbles it up to slot MXX, which shifts the
        ''' variables after it down by one.
        ''' </summary>
        Private Sub CHANGEMXREMOVE()
            If MX(CInt(MXX)) = IP Then Exit Sub
            For i = 1 To CInt(MXX - 1)
                If MX(i) = IP Then
                    GoTo HH5
                End If
            Next
            System.Diagnostics.Debugger.Break()
HH5:
            For j = i To CInt(MXX - 1)
                SWAP = MX(j)
                MX(j) = MX(j + 1)
                MX(j + 1) = SWAP
            Next
        End Sub

        ''' <summary>
        ''' Computes the F-to-enter of each candidate as partial r²/(1−r²) times the residual
        ''' degrees of freedom. For example, with nothing entered, r = 0.6 and NC = 12: 1/0.36−1 =
        ''' 1.778, whose inverse is 0.5625, and FF = 10·0.5625 = 5.625.
        ''' </summary>
        Private Sub FMAX()
            FF = -(10 ^ 20)
            If MXX = NX Then Exit Sub
            For i = CInt(MXX + 1) To CInt(NX)
                ii = CShort(MX(i))
                F = RHO(ii, ii) * RHO(IY, IY) / RHO(IY, ii) ^ 2 - 1

                F = 1 / F

                If F <= FF Then GoTo FMA4
                FF = F
                IP = ii
FMA4:
            Next
            ' NC−MXX−2 is the residual degrees of freedom that the model would have after this
            ' entry.
            FF = (NC - MXX - 2) * FF
        End Sub

        ''' <summary>
        ''' Computes the F-to-remove of each entered variable from the swept matrix. Continuing the
        ''' FMAX example after entry, the terms are 0.6²/(1·0.64) = 0.5625, and with 12−1−1 = 10
        ''' this gives FF = 5.625, the same as the entry F.
        ''' </summary>
        Private Sub FMIN()
            FF = 10 ^ 20
            If MXX = 0 Then Exit Sub

            For i = 1 To MXX
                ii = CShort(MX(i))
                F = RHO(ii, IY) ^ 2 / (RHO(ii, ii) * RHO(IY, IY))
                If F >= FF Then GoTo FMI1
                FF = F
                IP = ii
FMI1:
            Next
            FF = (NC - MXX - 1) * FF
        End Sub

        ''' <summary>
        ''' MXX is raised first so that CHANGEMXENTER moves IP into the new last entered slot before
        ''' the sweep.
        ''' </summary>
        Private Sub ENTER()
            MXX = MXX + 1
            CHANGEMXENTER()
            BEATON()
            If MXX <> NX Then GoTo ENTE3
            ' With every candidate entered, this stores the full model's residual term for
            ' Mallows' Cp, and CPSTAT then enables Cp in STEPPRN.
            CPDEN = RHO(IY, IY) / (NC - NX - 1)
            CPSTAT = -1


ENTE3:
            NSTEP = NSTEP + 1
        End Sub

        ''' <summary>
        ''' Searches the candidate slots for IP and bubbles it down to slot MXX, pushing the
        ''' candidates it passes up by one.
        ''' </summary>
        Private Sub CHANGEMXENTER()
            If MX(CInt(MXX)) = IP Then Exit Sub
            For i = CInt(MXX + 1) To CInt(NX)
                If MX(i) = IP Then GoTo CHA8
            Next
            System.Diagnostics.Debugger.Break()
CHA8:
            For j = i To CInt(MXX + 1) Step -1
                SWAP = MX(j)
                MX(j) = MX(j - 1)
                MX(j - 1) = SWAP
            Next
        End Sub

        ''' <summary>
        ''' Sweeps RHO on pivot IP over every variable in IX, and a second sweep on the same pivot
        ''' undoes the first. For a pair with r = 0.6, sweeping x sets RHO(y,y) to 1−0.36 = 0.64,
        ''' RHO(x,y) to 0.6, RHO(y,x) to −0.6 and RHO(x,x) to 1.
        ''' </summary>
        Private Sub BEATON()
            AP = RHO(IP, IP)
            For i = 0 To NX
                ii = CShort(IX(i))
                If ii = IP Then GoTo BEA3
                For j = 0 To NX
                    jj = CShort(IX(j))
                    If jj = IP Then GoTo BEA5
                    RHO(ii, jj) = RHO(ii, jj) - RHO(ii, IP) * RHO(IP, jj) / AP
BEA5:
                Next
BEA3:
            Next

            For i = 0 To NX
                ii = CShort(IX(i))
                RHO(IP, ii) = RHO(IP, ii) / AP
                RHO(ii, IP) = -RHO(ii, IP) / AP
            Next
            RHO(IP, IP) = 1 / AP
        End Sub

        ''' <summary>
        ''' Computes the fit statistics and coefficients for the current model; the paged walk
        ''' before STE3 runs only when NOXTX is 0.
        ''' </summary>
        Private Sub STEPPRN()
            If MXX <= 0 Then Exit Sub
            If NOXTX <> 0 Then GoTo STE3
            NPAGE = 0
            LP = 7
            For ISS = 1 To NX + 1 Step LP
                NPAGE = NPAGE + 1
                IE = CShort(ISS + LP - 1)
                If IE > NX + 1 Then IE = CShort(NX + 1)
                LD = (IE - ISS + 1) * 9 + 4
                If ISS <= MXX And MXX <= IE Then LD = LD + 3
                If ISS <= MXX + 1 And MXX + 1 <= IE Then LD = LD + 3
                ' Display position MXX+1 maps to MX(0), the target, so the columns run as entered
                ' variables, then the target, then candidates.
                For IP = ISS To IE
                    If IP <= MXX Then
                        IIP = IP
                    ElseIf IP = MXX + 1 Then
                        IIP = 0
                    Else
                        IIP = IP - 1
                    End If
                Next IP
                JP1 = 1
                JP2 = MXX
                RHOPRN()
                JP1 = 0
                JP2 = 0
                RHOPRN()
                JP1 = MXX + 1
                JP2 = NX
                RHOPRN()
            Next
STE3:

            RHOY = RHO(IY, IY)
            VY = VARIANCE(IY)
            SSY = VY * (NC - 1)
            RSQUARE = 1 - RHOY
            R = Math.Sqrt(RSQUARE)
            ' Gaussian log-likelihood AIC using the residual sum of squares RHOY·SSY, with MXX+2
            ' parameters: the slopes, the intercept and the variance.
            AIC = NC * (Math.Log(2 * 3.1415926535) + 1 + Math.Log(RHOY * SSY / NC)) + 2 * (MXX + 2)
            ' SSY cancels, so this is RSS_p/s²_full + 2p − n, with p = MXX+1.
            If CPSTAT <> 0 Then Cp = RHOY / CPDEN + 2 * (MXX + 1) - NC

            W1 = RSQUARE * SSY
            W2 = RSQUARE * (NC - MXX - 1) / (MXX * RHOY)
            W1 = RHOY * SSY
            W = 0
            SEB0 = 0
            Z = 0
            For i = 1 To CInt(MXX)
                ii = CShort(MX(i))
                NumberX(Z) = CStr(ii)
                Z = CShort(Z + 1)
                ' Converts the standardized coefficient RHO(ii,IY) into a raw slope by multiplying
                ' by sd(y)/sd(x).
                BETA(i) = RHO(ii, IY) / Math.Sqrt(VARIANCE(ii) / VY)
                W = W + AVERAGE(ii) * BETA(i)
                ' SES is the variance of the standardized slope and SEB the variance of the raw
                ' slope; SEB0 collects x̄²·Var(b) toward the intercept's variance.
                SES = RHO(ii, ii) * RHOY / (NC - MXX - 1)
                SEB = SES * VY / VARIANCE(ii)
                SEB0 = SEB0 + AVERAGE(ii) ^ 2 * SEB

            Next
            ' The intercept is the target mean minus the sum of each mean times its slope.
            BETA(0) = AVERAGE(IY) - W
            SEB = 0
            ' Adds the covariance terms between every pair of entered slopes, using their
            ' inverse-correlation entries.
            For K = 1 To MXX - 1
                kk = MX(CInt(K))
                WA = AVERAGE(CInt(kk))
                WV = VARIANCE(CInt(kk))
                For j = CInt(K + 1) To CInt(MXX)
                    jj = CShort(MX(j))
                    SEB = SEB + 2 * RHO(jj, CInt(kk)) * WA * AVERAGE(jj) / Math.Sqrt(WV * VARIANCE(jj))
                Next
            Next K
            ' (NC−1)/NC·VY·RHOY/(NC−MXX−1) equals s²/n, so SEB0 ends as the standard error of the
            ' intercept.
            SEB0 = Math.Sqrt(SEB0 + (SEB + (NC - 1) / NC) * VY * RHOY / (NC - MXX - 1))

        End Sub

        ''' <summary>
        ''' Walks the same column layout as STEPPRN for rows JP1..JP2, clamping each value into W.
        ''' </summary>
        Private Sub RHOPRN()
            For JP = CShort(JP1) To CShort(JP2)
                For IP = ISS To IE
                    If IP <= MXX Then
                        IIP = IP
                    ElseIf IP = MXX + 1 Then
                        IIP = 0
                    Else
                        IIP = IP - 1
                    End If

                    W = RHO(MX(IIP), MX(JP))
                    If W >= 100000 Then W = 99999.9990000003
                    If W <= -10000 Then W = -10000
                Next IP
            Next JP
        End Sub

    End Class
End Namespace
