' Runs the month-by-month climate cycles. KlimatickyCyklus steps through the requested months, and
' within each month refines the grid until the moisture increase, the minimum surface temperature
' or U changes by less than a tolerance. It then does the CSN730540 condensation and evaporation
' bookkeeping or stores design values. KlimatickyCyklus13788 repeats a twelve-month cycle for
' Cyklus_Let years, carrying accumulated moisture from one month to the next, and splits sorptive
' rows into sub-steps. Both rely on shared class fields (sitX/sitY/sitZ, Bunka, the arrays indexed
' by month, the error fields), and each month calls boundary conditions, then conductivities, heat
' iteration and moisture iteration, in that order. Results go to rtbReport and, if enabled, to
' gnuplot and Excel.
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Environment
Imports Excel = Microsoft.Office.Interop.Excel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Management
Imports Strecha.Mess


Partial Class Hlavni

#Region "funkce"

#Region "PROGRAM"
    ''' <summary>
    ''' Computes months prvniMesicVypoctu_Odhad through posledniMesicVypoctu in order. Each month,
    ''' the inner loop makes the grid finer until successive grids agree. The outer loop then
    ''' reports the month and may switch to the evaporation phase, stop early or advance to the next
    ''' month.
    ''' </summary>
    Private Sub KlimatickyCyklus(ByVal bvypocetVlhkosti As Boolean,
                                 ByVal bvypocetDleEN_ISO13788 As Boolean,
                                 ByVal bvypocetDleCSN730540 As Boolean,
                                 ByVal bvypocetProVypoctovéHodnoty As Boolean,
                                 ByVal bVypocetU6946 As Boolean,
                                 ByVal bvypocetPovrchTeplot As Boolean,
                                 ByVal prvniMesicVypoctu_Odhad As Integer,
                                 ByVal posledniMesicVypoctu As Integer)

        Dim dnuVMesici, krok As Double
        Dim sitXPom, sitYPom, sitZPom As Integer
        Dim t_extPom As Double
        Dim bExit As Boolean
        ' Counts accepted grid refinements; the count is only updated, not read, in this method.
        Dim opakovaniVypoctu As Integer = 0

        ' Per-month arrays are indexed by month number; the CSN730540 arrays are sized so that
        ' index posledniMesicVypoctu exists.
        ReDim iMaxVlhkost(12)
        ReDim jMaxVlhkost(12)

        ReDim kondenzace730540(posledniMesicVypoctu)
        ReDim potencialOdparu730540(posledniMesicVypoctu)

        Dim i As Integer = 0
        While i <= 12
            ZmenaVlhkostiZaMesic(i) = 0
            CelkovyPrirustekVlhkostiZaMesic(i) = 0
            CelkovyPrirustekVlhkostiZaMesic(i) = 0
            akumulovanaVlhkost(i) = 0
            sorpceVlhkosti(i) = 0
            MaxVlhkost(i) = 0
            i = i + 1
        End While

        Array.Clear(potencialOdparu730540, 0, potencialOdparu730540.Length)
        Array.Clear(kondenzace730540, 0, kondenzace730540.Length)
        CelkovýNárůstVlhkostiZaRok = 0

        ' Sets the shared field that IteraceVlhkost receives, so the start month is known outside
        ' this method.
        prvniMesicVypoctu = prvniMesicVypoctu_Odhad

        i = prvniMesicVypoctu

        ' Marks the condensation phase. The CSN730540 block below sets it to True once accumulated
        ' moisture starts to evaporate.
        bVlhkostZMinula = False

        Dim kroceniSitiX, kroceniSitiY, kroceniSitiZ As Double
        Dim npom, chybaSitePom, tminPovrchuOdhad As Double
        ' NaN seeds make the first grid's error NaN, and a comparison with NaN is False, so a
        ' month can't accept its first grid unless the time limit (dt > 300) is already exceeded.
        Dim UPredchozi As Double = Double.NaN
        tminPovrchuOdhad = Double.NaN
        chybaSitePom = Double.NaN
        npom = Double.NaN
        kroceniSitiX = 0
        kroceniSitiY = 0
        kroceniSitiZ = 0
        posledniObdobiKond730540 = 0
        bExit = False

        Dim DeltaT As Integer

        Do
            ' Start time of this month's grid search; dt below is measured from it, so each month
            ' gets its own time budget.
            Dim t0 As Long = MyMath.time

            Do
                ' Once a grid has been accepted, bNetForMoistIsDefined skips refinement and goes
                ' straight to the monthly calculation on that grid. The flag is only set, never
                ' cleared, in this method.
                If bNetForMoistIsDefined Then GoTo jump

                ' Applies the step drawn on the previous pass; it is 0 on the first pass, so the
                ' first grid uses the sizes as they stand.
                sitX = CInt(sitX + kroceniSitiX)
                sitY = CInt(sitY + kroceniSitiY)
                sitZ = CInt(sitZ + kroceniSitiZ)

                ' NextDouble is in [0,1), so 1 + NextDouble rounds to 1 or 2, and each direction
                ' grows by one or two divisions per refinement.
                kroceniSitiX = Round(1 + MyMath.Rnd.NextDouble())
                kroceniSitiY = Round(1 + MyMath.Rnd.NextDouble())
                kroceniSitiZ = Round(1 + MyMath.Rnd.NextDouble())

                ' Counts are captured once, before the retry loop, so the loop below is comparing
                ' against the grid before this refinement.
                Dim PSX As Integer = PočetSloupcůX
                Dim PSZ As Integer = PočetSloupcůZ
                Dim PS As Integer = PočetŘádků
                ' Raises sitX, then sitZ, then sitY by one until each direction's count differs
                ' from the captured one. For example, if PočetSloupcůX stays 20 after
                ' DefiniceSítě, sitX += 1 and the grid is rebuilt. A direction whose count is 3 is
                ' skipped, and rows only grow while they are fewer than DeltaT.
                Do
                    DeltaT = 100

                    DefiniceSítě(bvypocetVlhkosti, bvypocetPovrchTeplot, DeltaT)
                    If chybaVZadavaniHodnot Then Exit Sub


                    If PSX = PočetSloupcůX And PSX <> 3 Then
                        sitX += 1
                    ElseIf PSZ = PočetSloupcůZ And PSZ <> 3 Then
                        sitZ += 1
                    ElseIf PS = PočetŘádků And PočetŘádků < DeltaT Then
                        sitY += 1
                    Else
                        Exit Do
                    End If
                Loop

                ' Cells and built-in moisture are only reinitialised when the grid changes; the
                ' GoTo target below skips this on a fixed grid.
                IniciaceBunek(bvypocetVlhkosti,
                              bZabudVlhkost)

                PřepočetZabudVlhkosti(bvypocetDleEN_ISO13788,
                                      bvypocetDleCSN730540)
jump:

                ' The boundary conditions for month i also set dnuVMesici and krok, which
                ' IteraceVlhkost below uses.
                OkrajovéKlimatickéPodmínky(bvypocetDleEN_ISO13788,
                                           bvypocetDleCSN730540,
                                           bvypocetProVypoctovéHodnoty,
                                           bVypocetU6946,
                                           dnuVMesici,
                                           krok,
                                           i)

                VýpočetDifVodivostí()
                VýpočetVodivostí()


                If chybaVZadavaniHodnot Then Exit Sub

                ' Heat must converge before the moisture branch, because TlakSytéPáry and
                ' PočátečníTlak build on the temperature field.
                IteraceTeplo(bVypocetU6946)


                If bvypocetVlhkosti Then
                    TlakSytéPáry()
                    PočátečníTlak(False, False)

                    ' Cleared so that IteraceVlhkost sums this month's increase from zero on each
                    ' grid.
                    CelkovyPrirustekVlhkostiZaMesic(i) = 0

                    IteraceVlhkost(dnuVMesici,
                                   krok,
                                   i,
                                   prvniMesicVypoctu,
                                   posledniMesicVypoctu,
                                   bvypocetDleEN_ISO13788,
                                   bvypocetDleCSN730540,
                                   False,
                                   bVlhkostZMinula,
                                   bvypocetProVypoctovéHodnoty)
                    ' On the pass after acceptance, the month has been recomputed on the chosen
                    ' grid and its result is final.
                    If bNetForMoistIsDefined Then Exit Do

                    ' Grid error is twice the change in the monthly increase from the previous
                    ' grid, weighted by cell growth. For example, a previous value of 0.010 and a
                    ' current one of 0.012, with 500 then 1000 cells, gives 2 × 0.002 × max(0.5,
                    ' 0.5) = 0.002.
                    chybaSitě = 2 * Abs(chybaSitePom - CelkovyPrirustekVlhkostiZaMesic(i)) * Math.Max(npom / pocetBunekSite, 0.5)


                    Dim t1 As Long = MyMath.time
                    Dim dt As Long = t1 - t0



                    ' A grid is accepted when the error is below 1/30 of nejistotaKondenzace ×
                    ' krok, or when more than 300 units of MyMath.time have
                    ' passed this month.
                    If chybaSitě < nejistotaKondenzace / 30 * krok Or
                       dt > 300 Then
                        ' Gives 0 when the increase is no larger in order of magnitude than the
                        ' tolerance. Otherwise it gives 1 when the relative grid error is under 2
                        ' % or more than 120 time units have passed.
                        Dim poret_soucasny As Integer = If(MyMath.Order(Abs(CelkovyPrirustekVlhkostiZaMesic(i))) <= MyMath.Order(nejistotaKondenzace / 30 * krok), 0, If(chybaSitě / Abs(CelkovyPrirustekVlhkostiZaMesic(i)) < 0.02 Or dt > 120, 1, 0))

                        ' Mixes Integer and Boolean with Or; any nonzero result counts as True.
                        Dim bBreak As Boolean = poret_soucasny Or
                                                (dt > 300)
                        If bBreak Then
                            ' Counts the acceptance as imprecise when it came from the time limits
                            ' rather than from the 2 % relative error.
                            If chybaSitě / Abs(CelkovyPrirustekVlhkostiZaMesic(i)) > 0.02 And dt > 120 Or
                               dt > 300 Then errorCounts += 1
                            bNetForMoistIsDefined = True

                            ' Adds the change in U between the two grids, weighted by the monthly
                            ' increase, then doubles the total as a margin.
                            chybaSitě = chybaSitě + Abs(UPredchozi - U) * CelkovyPrirustekVlhkostiZaMesic(i)

                            chybaSitě = 2 * chybaSitě

                            ' Returns to the previous grid's sizes and rebuilds it, so the final
                            ' recomputation after jump4 runs on that coarser grid.
                            sitX = sitXPom
                            sitY = sitYPom
                            sitZ = sitZPom

                            DefiniceSítě(bvypocetVlhkosti,
                                         False,
                                         100)

                            IniciaceBunek(bvypocetVlhkosti,
                                          False)

                            GoTo jump4
                        End If

                        ' The monthly increase is negligible compared with the tolerance, so a
                        ' small fixed 4 × 9 × 2 grid is used for the final recomputation.
                        If MyMath.Order(Abs(CelkovyPrirustekVlhkostiZaMesic(i))) <= MyMath.Order(nejistotaKondenzace / 30 * krok) Then
                            sitX = 4
                            sitY = 9
                            sitZ = 2

                            bNetForMoistIsDefined = True
                            DefiniceSítě(bvypocetVlhkosti, False, 100)
                            IniciaceBunek(bvypocetVlhkosti, False)

                            chybaSitě = chybaSitě + Abs(UPredchozi - U) * CelkovyPrirustekVlhkostiZaMesic(i)
                            errorCounts += 1

                            GoTo jump4
                        End If

                    End If
                ElseIf bvypocetPovrchTeplot Then
                    ' Surface-temperature mode: the refinement stops once the minimum surface
                    ' temperature changes by less than nejistotaTmin between grids.
                    Call PovrchTeplotaTlak(1, False, True)

                    maxTeplotaPovrchu_Navrhove = maxTeplotaPovrchu
                    minTeplotaPovrchu_Navrhove = minTeplotaPovrchu

                    maxRhPovrchu_Navrhove = MyMath.MaxPole(PovrchRh, Double.PositiveInfinity)
                    ' The second argument is passed to MyMath.MinPole as 20, while MaxPole gets
                    ' positive infinity.
                    minRhPovrchu_Navrhove = MyMath.MinPole(PovrchRh, 20)

                    chybaSitě = 2 * Abs(tminPovrchuOdhad - minTeplotaPovrchu) * Math.Max(npom / pocetBunekSite, 0.5)

                    If chybaSitě < nejistotaTmin Then
                        ' Adds the relative change in U times the difference between teplotaDole
                        ' and teplotaNahoře to the grid error.
                        chybaTmin = Abs(((U - UPredchozi) / U) * (teplotaDole - teplotaNahoře)) + chybaSitě
                        Exit Do
                    End If
                    tminPovrchuOdhad = minTeplotaPovrchu
                Else
                    ' U-only mode: refinement stops once U changes by less than nejistotaU between
                    ' grids, and the error is added to chybaU.
                    chybaSitě = 2 * Abs(UPredchozi - U) * Math.Max(npom / pocetBunekSite, 0.5)
                    If chybaSitě < nejistotaU Then
                        chybaU += chybaSitě
                        Exit Do
                    End If
                End If

                ' Saves this grid's results as the reference that the next, finer grid is compared
                ' with.
                UPredchozi = U


                npom = pocetBunekSite
                sitXPom = sitX
                sitYPom = sitY
                sitZPom = sitZ
                chybaSitePom = CelkovyPrirustekVlhkostiZaMesic(i)

                opakovaniVypoctu += 1

jump4:

            Loop

            ' Reports the design surface values found on the last grid of the month.
            If bvypocetPovrchTeplot Then
                rtbReport.Text = rtbReport.Text &
                                 Messages.msg(253) & vbCrLf &
                                 Messages.msg(254) & "T_min = " & Round(minTeplotaPovrchu_Navrhove, 2) & " °C"
                rtbReport.Text = rtbReport.Text & vbCrLf &
                                 Messages.msg(255) & "T_krit =" & CStr(Round(tcr, 2)) & " °C"
                rtbReport.Text = rtbReport.Text & vbCrLf &
                                 Messages.msg(256) & Round(maxRhPovrchu_Navrhove) & " %" & vbCrLf
            End If


            If bvypocetDleCSN730540 Then
                If bVlhkostZMinula Then
                    ' Errors go to the evaporation total once the phase has switched, and to the
                    ' condensation total before that.
                    chybaPotencialuOdparu730540 = chybaPotencialuOdparu730540 + chybaVlhkosti + chybaSitě
                Else
                    chybaKondenzace730540 = chybaKondenzace730540 + chybaVlhkosti + chybaSitě
                End If

                ' bExit becomes True in the first month with a net increase above its uncertainty,
                ' and stays True, marking that condensation has occurred.
                If Not (CelkovyPrirustekVlhkostiZaMesic(i) <= 0 Or
                    Abs(CelkovyPrirustekVlhkostiZaMesic(i)) <= Abs(chybaVlhkosti)) Then
                    bExit = True
                End If

                ' Starts evaporation after condensation: there is no net gain this month, the
                ' previous month holds moisture, and condensation was seen. Decrementing i makes
                ' the bottom of the loop recompute this same month with bVlhkostZMinula = True.
                If (CelkovyPrirustekVlhkostiZaMesic(i) <= 0 Or
                    Abs(CelkovyPrirustekVlhkostiZaMesic(i)) <= Abs(chybaVlhkosti)) AndAlso
                    bVlhkostZMinula = False AndAlso
                    akumulovanaVlhkost(i - 1) > 0 AndAlso
                    bExit <> False Then

                    bVlhkostZMinula = True

                    i = i - 1
                    ' Remembers the last condensation month together with its outside temperature
                    ' (saved in t_extPom on that month's pass) and its accumulated moisture.
                    posledniObdobiKond730540 = i

                    t_extPoslObdKond = t_extPom
                    akumulovanaVlhkost730540 = akumulovanaVlhkost(i)
                    chybaPotencialuOdparu730540 = chybaKondenzace730540
                Else
                    ' Kept so that, if the next month starts evaporation, this month's outside
                    ' temperature is recorded as that of the last condensation month.
                    t_extPom = t_ext

                    PřepočetVlhkosti(i, bvypocetDleEN_ISO13788, bvypocetDleCSN730540, False)

                    If i = 1 Then
                        If bvypocetDleCSN730540 Then
                            rtbReport.Text = rtbReport.Text & vbCrLf & Messages.msg(258) & vbCrLf
                        End If
                    End If

                    InfoMess = ""
                    rtbReport.Text = rtbReport.Text & "   " & CStr(i) & Messages.msg(257) & CStr(Round(kondenzace730540(i), 4)) & CStr(Messages.msg(259) & CStr(Round(potencialOdparu730540(i), 4)) & " (kg/m2)") & vbCrLf

                End If

                ' Before any condensation month, nothing is credited to this month.
                If bExit = False Then
                    kondenzace730540(i) = 0
                End If

                If Me.bUnekonverguje Then
                    Array.Clear(kondenzace730540, 0, kondenzace730540.Length)
                    Array.Clear(potencialOdparu730540, 0, potencialOdparu730540.Length)
                End If

                ' If no condensation has appeared by a month after the first, the calculation
                ' stops. The progress bar is advanced by the months that are skipped.
                If i > 1 And bExit = False Then
                    progressBar1Value += 10 * (posledniMesicVypoctu - i)
                    Array.Clear(potencialOdparu730540, 0, potencialOdparu730540.Length)

                    InfoMess = ""
                    rtbReport.Text = rtbReport.Text & Messages.msg(260)
                    Exit Do
                End If
            End If

            If bvypocetProVypoctovéHodnoty Then
                ' For design values only this month's increase is kept; NaN marks that the
                ' iteration did not converge.
                kondenzaceZaDenVypoctoveHodnoty = CelkovyPrirustekVlhkostiZaMesic(i)
                chybaKondenzaveVypHod = chybaVlhkosti + chybaSitě

                If Me.bUnekonverguje Then kondenzaceZaDenVypoctoveHodnoty = Double.NaN
            End If

            ' Stops at the last month; the month is advanced only after all the bookkeeping for
            ' the current month is done.
            If i = posledniMesicVypoctu Then Exit Do
            i += 1
            progressBar1Value += 10
        Loop


        If bvypocetDleCSN730540 AndAlso
           ukladatData Then
            Call gnuplot730540()
        End If

        ' The design-value summary locates the wettest cell through iMaxVlhkost(1) and
        ' jMaxVlhkost(1), which PřepočetVlhkosti(1, ...) fills, and exports it to Excel sheets 0
        ' and 14.
        If bvypocetProVypoctovéHodnoty And
           Not bvypocetPovrchTeplot And
           Not bVypocetU6946 Then
            Call PřepočetVlhkosti(1, False, False, False)
            matKondenzaceNavrhove = Bunka(iMaxVlhkost(1), jMaxVlhkost(1), kMaxVlhkost).Materiál
            If Me.exportXL Then Call Excel_Export(0, False)
            If Me.exportXL Then Call Excel_Export(14, True)
        End If
    End Sub

    ''' <summary>
    ''' Simulates pocetRokuCyklu years month by month on a grid set up once. Accumulated moisture is
    ''' stored in akumulovanaVlhkost13788 under a running month counter poradi13788: slot 0 holds
    ''' the start value and slot n the n-th computed month. With one year and no built-in moisture,
    ''' the start month is moved forward until a month with condensation is found.
    ''' </summary>
    Private Sub KlimatickyCyklus13788(ByVal bvypocetVlhkosti As Boolean,
                                 ByVal bvypocetDleEN_ISO13788 As Boolean,
                                 ByVal bvypocetDleCSN730540 As Boolean,
                                 ByVal bvypocetProVypoctovéHodnoty As Boolean,
                                 ByVal bVypocetU6946 As Boolean,
                                 ByVal prvniMesicVypoctu_Odhad As Integer,
                                 ByVal posledniMesicVypoctu As Integer)

        Dim dnuVMesici, krok As Double
        Dim delkaObjektu As Double
        Dim j1, k As Integer
        Dim poradi13788 As Integer = 1

        ReDim iMaxVlhkost(12)
        ReDim jMaxVlhkost(12)
        ' Keeps moisture density per row, column and month for the gnuplot and Excel output.
        ReDim RoVlhkosti13788(PočetŘádků - 1, PočetSloupcůX - 1, 12)

        Dim i As Integer = 0
        ' Runs through index 13, which holds the values saved at the end of the second-to-last
        ' year.
        While i <= 13

            ZmenaVlhkostiZaMesic(i) = 0
            CelkovyPrirustekVlhkostiZaMesic(i) = 0
            KondenzátZaMěsícNetto13788(i) = 0
            akumulovanaVlhkost(i) = 0
            sorpceVlhkosti(i) = 0
            PřírůstekVlhkostiZaMěsícNetto13788(i) = 0
            MaxVlhkost(i) = 0
            chybaVlhkostiArray(i) = 0

            i = i + 1
        End While

        CelkovýNárůstVlhkostiZaRok = 0

        prvniMesicVypoctu = prvniMesicVypoctu_Odhad
        i = prvniMesicVypoctu

        Call IniciaceBunek(bvypocetVlhkosti,
                           bZabudVlhkost)

        Call PřepočetZabudVlhkosti(bvypocetDleEN_ISO13788,
                                   bvypocetDleCSN730540)

        pocetRokuCyklu = 1

        ' The number of years comes from the first row of the climate table, so a table with no
        ' rows fails here.
        pocetRokuCyklu = dtKlima_Vypocet.Rows(0).Item("Cyklus_Let")
        ' One slot per simulated month plus slot 0 for the start value; for example, 3 years need
        ' indices 0 to 36.
        ReDim akumulovanaVlhkost13788(12 * pocetRokuCyklu)

        akumulovanaVlhkost13788(0) = akumulovanaVlhkost(0)

        Dim j As Integer
        For j = 1 To pocetRokuCyklu
            ' Each year sums its own months.
            For mesicRoku As Integer = 1 To 12
                KondenzátZaMěsícNetto13788(mesicRoku) = 0
                CelkovyPrirustekVlhkostiZaMesic(mesicRoku) = 0
            Next

            ' The gnuplot output is written only for the last year, after the earlier years have
            ' settled the moisture state.
            If j = pocetRokuCyklu Then
                If Me.ukladatData Then gnuplotHlavickaTaT(j)
            End If

            rtbReport.Text = rtbReport.Text & vbCrLf & Messages.msg(261) & j & "):" & vbCrLf

            Do
                OkrajovéKlimatickéPodmínky(True,
                                           False,
                                           False,
                                           False,
                                           dnuVMesici,
                                           krok,
                                           i)

                VýpočetDifVodivostí()
                VýpočetVodivostí()


                If chybaVZadavaniHodnot Then Exit Sub

                ' Each month restarts the temperature field; moisture carries over through the
                ' cells' state.
                Call PočátečníTeplota()
                Call IteraceTeplo(False)
                ' When the heat iteration does not converge, the moisture steps are skipped and
                ' the month's results are set to NaN below.
                If Not Me.bUnekonverguje Then

                    Call PovrchTeplotaTlak(i, True, False)
                    Call TlakSytéPáry()



                    If bSorpce And bJeNecoSorpcniho Then
                        ' Extra pass for the Excel export on the last year only, run before the
                        ' normal calculation of the month.
                        If Me.exportXL And j = pocetRokuCyklu Then
                            Call IniciaceSorpcnichBunek(True, j1, delkaObjektu)
                            Call PočátečníTlak(True, True)
                            Call IteraceVlhkost(dnuVMesici,
                                                krok,
                                                i,
                                                prvniMesicVypoctu,
                                                posledniMesicVypoctu,
                                                bvypocetDleEN_ISO13788,
                                                False,
                                                True,
                                                True,
                                                False)
                            Call Excel_Export(i, True)
                        End If

                        ' An equilibrium run without carried-over moisture gives
                        ' VypocetRovnovazneVlhkosti its reference state. Then carry-over is
                        ' switched on for the real monthly step.
                        bVlhkostZMinula = False
                        Call PočátečníTlak(bVlhkostZMinula,
                                           False)


                        Call IteraceVlhkost(dnuVMesici,
                                            krok,
                                            i,
                                            prvniMesicVypoctu,
                                            posledniMesicVypoctu,
                                            bvypocetDleEN_ISO13788,
                                            False,
                                            False,
                                            bVlhkostZMinula,
                                            False)

                        Call VypocetRovnovazneVlhkosti(bSorpce And bJeNecoSorpcniho)
                    End If

                    bVlhkostZMinula = True
                    Call PočátečníTlak(bVlhkostZMinula,
                                       bSorpce And bJeNecoSorpcniho)


                    Dim depozitoJ As Double

                    Dim tloustkaSorpcnichVrstev As Double


                    depozitoJ = 0

                    If bSorpce And bJeNecoSorpcniho Then

                        For j1 = 2 To PočetŘádků - 1

                            ' Each row whose cell at column 2, depth 2 is sorptive gets its own
                            ' moisture step, and that step's length is the row's share of the
                            ' month.
                            If bJeSopcni(Bunka(j1, 2, 2).FkMaterial) Then
                                Call IniciaceSorpcnichBunek(False, j1, tloustkaSorpcnichVrstev)

                                ' The step is the row's share of the sorptive thickness times the
                                ' days in the month; for example, 30 days × 0.02 / 0.1 gives 6
                                ' days.
                                krok = (dnuVMesici / tloustkaSorpcnichVrstev * dy(j1))

                                depozitoJ = depozitoJ + krok
                                Call IteraceVlhkost(dnuVMesici,
                                                                         krok,
                                                                         i,
                                                                         prvniMesicVypoctu,
                                                                         posledniMesicVypoctu,
                                                                         bvypocetDleEN_ISO13788,
                                                                         False,
                                                                         bSorpce And bJeNecoSorpcniho,
                                                                         bVlhkostZMinula,
                                                                         False)
                                Call PřepočetVlhkosti(i,
                                                      bvypocetDleEN_ISO13788,
                                                      bvypocetDleCSN730540,
                                                      bSorpce And bJeNecoSorpcniho)
                                ' The error of each sub-step is added to the month's error.
                                chybaVlhkostiArray(i) += (chybaVlhkosti + chybaSitě)
                            End If

                        Next

                    Else
                        ' Without sorption, the whole month is one moisture step.
                        krok = dnuVMesici
                        Call IteraceVlhkost(dnuVMesici,
                                                                 krok,
                                                                 i,
                                                                 prvniMesicVypoctu,
                                                                 posledniMesicVypoctu,
                                                                 bvypocetDleEN_ISO13788,
                                                                 False,
                                                                 bSorpce And bJeNecoSorpcniho,
                                                                 bVlhkostZMinula,
                                                                 False)
                        Call PřepočetVlhkosti(i,
                                              bvypocetDleEN_ISO13788,
                                              bvypocetDleCSN730540,
                                              bSorpce And bJeNecoSorpcniho)
                        chybaVlhkostiArray(i) += (chybaVlhkosti + chybaSitě)
                    End If

                    ' Stores the moisture density of the interior cells in z-layer PočetSloupcůZ -
                    ' 1 for month i.
                    For j1 = 2 To PočetŘádků - 1

                        For k = 2 To PočetSloupcůX - 1
                            RoVlhkosti13788(j1, k, i) = RoVlhkosti_Bunka(j1, k, PočetSloupcůZ - 1)

                            RoVlhkosti13788(j1, k, i) = Bunka(j1, k, PočetSloupcůZ - 1).RoVlhkosti
                        Next

                    Next

                End If

                ' Uses the running slot rather than the calendar month, so later years don't
                ' overwrite earlier ones.
                akumulovanaVlhkost13788(poradi13788) = akumulovanaVlhkost(i)


                If poradi13788 = 1 Then
                    akumulovanaVlhkost13788(0) = akumulovanaVlhkost(0)
                End If
                ' The month computed before this one (October follows the start value, January
                ' follows December), not slot i - 1 as PřepočetVlhkosti takes it.
                ZmenaVlhkostiZaMesic(i) = akumulovanaVlhkost13788(poradi13788) - akumulovanaVlhkost13788(poradi13788 - 1)

                roVlhkostiKrokve13788(i) = roVlhkostiKrokve13788(i)

                ' Adds this month's error to the accumulated error of the preceding calendar
                ' month, taken through MyMath.Modulo(i - 1, 12).
                chybaAkumVlhkosti(i) = chybaAkumVlhkosti(Round(MyMath.Modulo(i - 1, 12))) + chybaVlhkostiArray(i)

                ' Saves the state at the end of the second-to-last year in slot 13. With a
                ' one-year cycle j never equals 0, so slot 13 keeps the zeros set at the start.
                If j = pocetRokuCyklu - 1 And i = posledniMesicVypoctu Then
                    chybaAkumVlhkosti(13) = chybaAkumVlhkosti(i)
                    roVlhkostiKrokve13788(13) = roVlhkostiKrokve13788(i)
                    vlhkostKrokve(13) = vlhkostKrokve(i)
                    PřírůstekVlhkostiZaMěsícNetto13788(13) = PřírůstekVlhkostiZaMěsícNetto13788(i)
                    KondenzátZaMěsícNetto13788(13) = KondenzátZaMěsícNetto13788(i)
                End If

                If Me.bUnekonverguje Then
                    PřírůstekVlhkostiZaMěsícNetto13788(i) = Double.NaN
                    KondenzátZaMěsícNetto13788(i) = Double.NaN
                    akumulovanaVlhkost13788(poradi13788) = Double.NaN
                    roVlhkostiKrokve13788(i) = Double.NaN
                    minTeplotaPovrchu_13788(i) = Double.NaN
                End If

                InfoMess = ""
                rtbReport.Text = rtbReport.Text & "   " & MyMath.MesicName(i, 1) & Messages.msg(262) + CStr(Round(akumulovanaVlhkost13788(poradi13788), 3)) + Messages.msg(263) + CStr(Round(KondenzátZaMěsícNetto13788(i), 3)) & Messages.msg(379) & vbCrLf

                If Me.exportXL And j = pocetRokuCyklu Then Call Excel_Export(i, False)

                ' Only with a single year and no built-in moisture: a start month with no
                ' condensation is dropped, and the start moves one month later, with 12 wrapping
                ' to 1.
                If Not (bZabudVlhkost Or pocetRokuCyklu > 1) Then
                    If (KondenzátZaMěsícNetto13788(i) <= 0 Or MyMath.Order(KondenzátZaMěsícNetto13788(i)) < MyMath.Order(chybaVlhkosti)) And i = prvniMesicVypoctu Then

                        prvniMesicVypoctu = prvniMesicVypoctu + 1
                        If prvniMesicVypoctu = 13 Then prvniMesicVypoctu = 1
                        ' Decremented so that the increment below reuses this slot for the new
                        ' start month.
                        poradi13788 = poradi13788 - 1
                        chybaAkumVlhkosti(i) = 0

                        ' Going all the way around back to the estimated start means no month has
                        ' condensation. This is recorded as prvniMesicKondenzace13788 = -1, and
                        ' the cycle ends.
                        If prvniMesicVypoctu = prvniMesicVypoctu_Odhad Then
                            InfoMess = ""
                            rtbReport.Text = rtbReport.Text & Messages.msg(264)
                            If Me.ukladatData Then Call gnuplot13788TaT(i)

                            prvniMesicKondenzace13788 = -1
                            posledniMesicVypoctu = 0

                            GoTo hotovo
                        Else
                            ' Resets the cells so the new start month begins from the initial
                            ' moisture state.
                            Call IniciaceBunek(bvypocetVlhkosti,
                                               bZabudVlhkost)

                            CelkovýNárůstVlhkostiZaRok = 0
                        End If
                    End If
                End If

                If Me.ukladatData AndAlso j = pocetRokuCyklu Then Call gnuplot13788TaT(i)

                ' Each year takes an equal share of the progress bar, so the whole cycle adds 120
                ' in total.
                progressBar1Value = progressBar1Value + (10 / pocetRokuCyklu)
                If i = posledniMesicVypoctu Then
                    Me.prvniMesicKondenzace13788 = prvniMesicVypoctu
                    Exit Do
                End If

                mesic13788 = i

                ' Advances the calendar month with wrap-around. The last month is reset to the
                ' month before the start; for example, a start of 10 gives Modulo(21, 12) = 9.
                i = i + 1
                poradi13788 = poradi13788 + 1
                If i = 13 Then i = 1
                If prvniMesicVypoctu = 13 Then prvniMesicVypoctu = 1

                posledniMesicVypoctu = Round(MyMath.Modulo(prvniMesicVypoctu + 11, 12))
            Loop

            ' The month loop exits before advancing, so the next year starts with the month after
            ' the last one and the next free slot.
            i = i + 1
            If i = 13 Then i = 1
            poradi13788 = poradi13788 + 1
        Next j

' Reached after the last year or, early, when no month has condensation; either way the summary
' and the final Excel sheet 13 are written.
hotovo:
        rtbReport.Text = rtbReport.Text & vbCrLf & Messages.msg(265)

        If Me.ukladatData Then
            Call gnuplot13788()
        End If

        If Me.exportXL Then Call Excel_Export(13, False)

    End Sub
#End Region



#End Region

End Class
