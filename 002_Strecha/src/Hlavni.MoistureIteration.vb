' Works out, for one calculation step, how moisture moves through a 3D grid of cells (Bunka) and
' how much it accumulates, mainly for wooden parts. OkrajovéKlimatickéPodmínky reads the month's
' climate row and sets the step length and both boundary layers. TlakSytéPáry fills in each cell's
' saturation vapour pressure from its temperature. VýpočetDifVodivostí builds the conductances
' between neighbouring cells. IteraceVlhkost then repeats the balance and spreading routines until
' the flux-based gain and the summed gain agree. RevizeTlakuPary and the two wood sorption
' functions convert between stored moisture and vapour pressure.
Imports Strecha.MyMath
Imports Strecha.DataTableClass
Imports Strecha.Mess
Imports Strecha.OptimumMK
Imports Strecha.RealNum
Imports Strecha.ClassUF
Imports System.Math
Partial Friend Class Hlavni 'vypocet
 
    Private d As Object

    ''' <summary>
    ''' Runs one step of Krok days and adds the step's moisture gain to the month and year totals.
    ''' Each pass runs the balance and then the spreading routine. From pass 11 on, it also compares
    ''' the boundary fluxes with the summed gain. The loop can only end inside that check, so the
    ''' fluxes used after the loop are always from pass 11 or later.
    ''' </summary>
    Private Sub IteraceVlhkost(ByVal DnuVMesici As Double, ByVal Krok As Double, ByVal mesic As Integer, ByVal prvniMesicVypoctu As Integer, ByVal posledniMesicVypoctu As Integer, ByVal vypocetDleEN_ISO13788 As Boolean, ByVal vypocetDleCSN730540 As Boolean, ByVal bSorpce As Boolean, ByVal bVlhkostZMinula As Boolean, ByVal bvypocetProVypoctove As Boolean)
        Dim bilanceMax As Double
        Dim bilanceMin As Double
        Dim PoolVlhkosti(16) As Double
        Dim i As Integer, iMax As Integer, jMax As Integer, kMax As Integer
        Dim konvTol As Double = 100
        Dim iPruchodu As Long = 0
        Dim tokNaZacatkuKroku As Double
        Dim tokNaKonciKroku As Double
        Dim prumerToku_iT0 As Double, prumerToku_iTm1 As Double
        Dim konvKrit As Double = 0.1
        ' Converts the condensation tolerance into a per-cell, per-second scale. It uses the same
        ' factor of 4 and the same spacing area that the flux averages use below.
        nejistota = nejistotaKondenzace / Krok * RoztečKrokví * RoztečLatí / (3600 * 24 * 4 * pocetBunekSite)
        iterace = 1
        Do
            Dim krajniBunky As Boolean
            ' Boundary fluxes are only checked from pass 11 on, which gives the field some passes
            ' to settle before convergence is tested.
            If iterace > 10 Then krajniBunky = True Else krajniBunky = False
            tokNaKonciKroku = 0
            tokNaZacatkuKroku = 0
            CelkovyPrirustekVlhkostiBehemKroku = 0
            ' The fluxes and the step gain are zeroed just before this call, so their values
            ' afterwards come from it.
            BilanceVlhkosti(tokNaKonciKroku, tokNaZacatkuKroku, krajniBunky, Krok, nKroků, bSorpce, bVlhkostZMinula, vypocetDleEN_ISO13788, konvTol, iMax, jMax, kMax)
            If krajniBunky = True Then
                ' The inward flux is negated so that prumerToku_iTm1 minus prumerToku_iT0 is
                ' positive when moisture builds up inside. Both values are scaled by 4 divided by
                ' the spacing area.
                prumerToku_iTm1 = -(4 * tokNaZacatkuKroku / RoztečKrokví / RoztečLatí)
                prumerToku_iT0 = 4 * tokNaKonciKroku / RoztečKrokví / RoztečLatí
                If bvypocetProVypoctove = True Then
                    tokIntVypoctove = prumerToku_iTm1
                    tokExtVypoctove = prumerToku_iT0
                End If
                bilanceMax = -10000000
                bilanceMin = 100000000
                ' PoolVlhkosti is a sliding window of the last 17 step gains. Each pass shifts it
                ' left by one and puts the newest gain in slot 16. The gap between its largest and
                ' smallest entries measures how much the gain still swings from pass to pass.
                For i = 0 To 15
                    PoolVlhkosti(i) = PoolVlhkosti(i + 1)
                    Call NajdiBunkuSMax_MinHodnotou(PoolVlhkosti(i), bilanceMax, bilanceMin, i, i, i, i, i, i, i, i, i) 'hledani vlhkost max. a min. mezi nepresnymi hodnotami toku z duvodu cyklicnosti vypoctu
                Next
                PoolVlhkosti(16) = CelkovyPrirustekVlhkostiBehemKroku
                Call NajdiBunkuSMax_MinHodnotou(PoolVlhkosti(16), bilanceMax, bilanceMin, i, i, i, i, i, i, i, i, i)
                Dim chybaVypoctu As Double
                ' Compares the gain implied by the net flux over the step with the summed gain.
                ' Example: fluxes 2e-6 in and 1e-6 out, Krok 30 → 1e-6·86400·30 = 2.592; with a
                ' summed gain of 2.5 the error is 0.092.
                chybaVypoctu = Abs((prumerToku_iTm1 * 3600 * 24 - prumerToku_iT0 * 3600 * 24) * Krok - CelkovyPrirustekVlhkostiBehemKroku)
                ' An infinite error marks the step as failed. NaN is pushed into the step, month
                ' and year totals so that later sums show the failure, and the sub returns before
                ' the final averaging.
                If chybaVypoctu = Double.PositiveInfinity Then
                    chybaVlhkosti = Double.NaN
                    errorCounts = errorCounts + 1
                    CelkovyPrirustekVlhkostiBehemKroku = Double.NaN
                    CelkovýNárůstVlhkostiZaRok = CelkovýNárůstVlhkostiZaRok + Double.NaN
                    CelkovyPrirustekVlhkostiZaMesic(mesic) = CelkovyPrirustekVlhkostiZaMesic(mesic) + Double.NaN
                    Exit Sub
                Else
                    chybaVlhkosti = chybaVypoctu + Abs(bilanceMax - bilanceMin)
                End If
                ' Convergence is only tested once konvTol falls below konvKrit. Because of the Or,
                ' the larger of the two thresholds applies. Example: tolerance 0.3 and Krok 31
                ' give thresholds 0.31 and 0.01, so any error below 0.31 passes. If the test
                ' fails, konvKrit is tightened by 0.01 %.
                If konvTol < konvKrit Then
                    If chybaVlhkosti < nejistotaKondenzace / 30 * Krok Or chybaVlhkosti < nejistotaKondenzace / 30 Then
                        Exit Do
                    Else
                        konvKrit = konvKrit * 0.9999
                    End If
                End If
                ' Hard cap on passes. The step is still finished with the current values, and only
                ' errorCounts records the cap.
                If iterace > 20000 Then   'dat pozor aby se nezacyklilo
                    errorCounts = errorCounts + 1
                    Exit Do
                End If
            End If
            ' Runs on every pass, including the first ten that skip the flux check.
            BilanceVlhkostiPavouk(iPruchodu, bSorpce, bVlhkostZMinula, vypocetDleEN_ISO13788, konvTol, konvKrit, iMax, jMax, kMax)
            iterace = iterace + 1
        Loop
        ' The reported gain is the mean of the flux-based and summed estimates. Example: 2.592 and
        ' 2.5 give 2.546.
        CelkovyPrirustekVlhkostiBehemKroku = ((prumerToku_iTm1 - prumerToku_iT0) * 3600 * 24 * Krok + CelkovyPrirustekVlhkostiBehemKroku) / 2
        ' Adds the relative uncertainty of U, scaled by the size of the gain, to the error.
        chybaVlhkosti = chybaVlhkosti + chybaU / U * Abs(CelkovyPrirustekVlhkostiBehemKroku)
        CelkovýNárůstVlhkostiZaRok = CelkovýNárůstVlhkostiZaRok + CelkovyPrirustekVlhkostiBehemKroku
        CelkovyPrirustekVlhkostiZaMesic(mesic) = CelkovyPrirustekVlhkostiZaMesic(mesic) + CelkovyPrirustekVlhkostiBehemKroku
    End Sub
   
    ''' <summary>
    ''' Computes each cell's saturation pressure from its temperature, converted to kelvin. It must
    ''' run before RevizeTlakuPary, which caps and sets TlakPáry against this value.
    ''' </summary>
    Private Sub TlakSytéPáry()
        Dim t As Double
        For k = 1 To PočetSloupcůZ
            For j = 1 To PočetSloupcůX
                For i = 1 To PočetŘádků
                    t = Bunka(i, j, k).Teplota + 273.15
                    ' Exactly 0 °C falls into the second formula, the one used at or below
                    ' freezing.
                    If t > 273.15 Then
                        ' Example: 20 °C → t = 293.15 → (3003.32 − 2140.96)/256 = 3.3686 → about
                        ' 2336.
                        Bunka(i, j, k).TlakSytéPáry = 10 ^ ((10.245 * t - 2140.96) / (t - 37.15))
                    Else
                        Bunka(i, j, k).TlakSytéPáry = 10 ^ ((12.56 * t - 2670.22) / t)
                    End If
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Loads the boundary climate for month Mesic into shared fields and sets the step length
    ''' through the ByRef arguments. On missing data or a negative surface resistance, it sets
    ''' chybaVZadavaniHodnot and returns early, before the boundary layers are set up.
    ''' </summary>
    Private Sub OkrajovéKlimatickéPodmínky(ByVal vypocetDleEN_ISO13788 As Boolean, ByVal vypocetDleCSN730540 As Boolean, ByVal vypocetProVypoctoveHodnoty As Boolean, ByVal bVypocetU6946 As Boolean, ByRef dnuVMesici As Double, ByRef krok As Double, ByVal Mesic As Integer)
        Dim i As Integer
        Dim drows() As DataRow
        ' Each enabled mode replaces drows, so the last enabled mode decides which row feeds the
        ' rest of the sub.
        If vypocetDleEN_ISO13788 = True Then
            drows = dtKlima13788.Select("Mesic_Cislo=" & Mesic)
            If drows.Length < 1 Then
                mboxEx(Mess.Messages.msg(231))
                chybaVZadavaniHodnot = True
                Exit Sub
            Else
                ' For this mode the step is the whole month, taken from the calendar day count.
                dnuVMesici = MyMath.DnuVMesici(Mesic)
                krok = dnuVMesici
            End If
        End If
        If vypocetDleCSN730540 = True Then
            drows = dtKlima730540.Select("Období_Cislo=" & Mesic)
            If drows.Length < 1 Then
                mbox(Messages.msg(232))
                chybaVZadavaniHodnot = True
                Exit Sub
            Else
                ' For this mode the period length comes from the table's Pocet_Dni column instead
                ' of the calendar.
                dnuVMesici = nlNUM(drows(0).Item("Pocet_Dni"))
                krok = dnuVMesici
                t_ext = nlNUM(drows(0).Item("t_ext"))
            End If
        End If
        ' Design values are taken from the project row and use a one-day step.
        If vypocetProVypoctoveHodnoty = True Then
            drows = dtKlima_VypoctoveHodnoty.Select("Fk_projekt=" & PkProject)
            t_extVyp = nlNUM(drows(0).Item("t_ext"))
            t_intVyp = nlNUM(drows(0).Item("t_int"))
            dnuVMesici = 1
            krok = 1
        End If
        ' Sets the ventilated gap's conditions. For 13 they match the exterior air; for 6 they
        ' match the interior with 5 percentage points added to Rh. Example: Rh_int 50 → 0.55. Any
        ' other value leaves the gap fields unchanged.
        Select Case FkVzduchMZK
            Case 13
                RhVetraneMezery = nlNUM(drows(0).Item("Rh_ext")) / 100
                teplotaVetraneMezery = nlNUM(drows(0).Item("t_ext"))
            Case 6
                RhVetraneMezery = (nlNUM(drows(0).Item("Rh_int")) + 5) / 100
                teplotaVetraneMezery = nlNUM(drows(0).Item("t_int"))
        End Select
        ' Types 1, 2 and 5 put the exterior on top (row 1, ids 26/25). Types 3 and 4 swap the
        ' sides and use ids 36/35. Interior Rh always gets the +5 points.
        Select Case typKce
            Case 1, 2, 5
                dolniTerier = mess.Messages.msg(233)
                horniTerier = mess.Messages.msg(234)
                FkDolniTerier = 25
                FkHorniTerier = 26
                teplotaNahoře = nlNUM(drows(0).Item("t_ext"))
                RhNahoře = nlNUM(drows(0).Item("Rh_ext")) / 100
                teplotaDole = nlNUM(drows(0).Item("t_int"))
                RhDole = (nlNUM(drows(0).Item("Rh_int")) + 5) / 100
                ' For this calculation, the surface resistances come from the project's
                ' calculation table instead of the climate row.
                If bVypocetU6946 = True Then
                    drows = dtKlima_Vypocet.Select("Fk_projekt=" & PkProject)
                End If
                RsNahoře = nlNUM(drows(0).Item("Rse"))
                If RsNahoře < 0 Then
                    mboxEx(mess.Messages.msg(235))
                    chybaVZadavaniHodnot = True
                    Exit Sub
                Else
                    RsDole = nlNUM(drows(0).Item("Rsi"))
                    If RsDole < 0 Then
                        mboxEx(mess.Messages.msg(236))
                        chybaVZadavaniHodnot = True
                        Exit Sub
                    End If
                End If
            Case 3, 4
                dolniTerier = mess.Messages.msg(234)
                horniTerier = mess.Messages.msg(233)
                FkDolniTerier = 35
                FkHorniTerier = 36
                teplotaDole = nlNUM(drows(0).Item("t_ext"))
                RhDole = nlNUM(drows(0).Item("Rh_ext")) / 100
                teplotaNahoře = nlNUM(drows(0).Item("t_int"))
                RhNahoře = (nlNUM(drows(0).Item("Rh_int")) + 5) / 100
                If bVypocetU6946 = True Then
                    drows = dtKlima_Vypocet.Select("Fk_projekt=" & PkProject)
                End If
                RsDole = nlNUM(drows(0).Item("Rse"))
                If RsDole < 0 Then
                    mboxEx(mess.Messages.msg(235))
                    chybaVZadavaniHodnot = True
                    Exit Sub
                Else
                    RsNahoře = nlNUM(drows(0).Item("Rsi"))
                    If RsNahoře < 0 Then
                        mboxEx(mess.Messages.msg(236))
                        chybaVZadavaniHodnot = True
                        Exit Sub
                    End If
                End If
            Case Else
                mboxEx(Messages.msg(202))
        End Select
        ' A zero resistance is raised to 1e-6 so that the 1/Rs passed below stays finite, giving a
        ' conductance of 1e6.
        If RsNahoře = 0 Then RsNahoře = 0.000001
        If RsDole = 0 Then RsDole = 0.000001
        i = 1
        ' Row 1 becomes the top boundary layer and row PočetŘádků the bottom one. Their
        ' conductance is the inverse of the surface resistance.
        Call IniciaceVrstvy(i, 1, 2, PočetSloupcůX - 2, FkHorniTerier, horniTerier, 1 / RsNahoře, 1.8823999999999997E-08, 2, 0, 0, 1, 1, False)
        i = PočetŘádků
        Call IniciaceVrstvy(i, 1, 2, PočetSloupcůX - 2, FkDolniTerier, dolniTerier, 1 / RsDole, 1.8823999999999997E-08, 2, 0, 0, 1, 1, False)
    End Sub
    ''' <summary>
    ''' Maps wood moisture content (mass fraction) to relative humidity. It is clamped to 0 at or
    ''' below zero and to 1 from 0.3 up. A NaN input matches no branch and returns 0.
    ''' </summary>
    Private Function RhJakoFceVlhkostiDreva(ByVal VlhkostRelativni As Double, ByVal t As Double) As Double
        If VlhkostRelativni < 0.3 AndAlso VlhkostRelativni > 0 Then
            ' Example: moisture 0.15 at 20 °C → (0.5 + 0.2654)·0.9815 + 0.0262 ≈ 0.777.
            RhJakoFceVlhkostiDreva = (VlhkostRelativni / 0.3 + 0.2654 * Sin(10.471975511965978 * VlhkostRelativni)) * (1 - Exp(-26.6 * VlhkostRelativni)) + 0.00131 * t * Sin(10.471975511965978 * VlhkostRelativni)
            Exit Function
        ElseIf VlhkostRelativni <= 0 Then
            RhJakoFceVlhkostiDreva = 0
            Exit Function
        ElseIf VlhkostRelativni >= 0.3 Then
            RhJakoFceVlhkostiDreva = 1
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Maps relative humidity to wood moisture content. Above Rh 0.99 the result is fixed at 0.3;
    ''' Rh exactly 0.3 uses the upper formula.
    ''' </summary>
    Friend Shared Function SorpcniIzotermaDreva(ByVal Rh As Double, ByVal t As Double) As Double
        Dim Vlhkost As Double
        If Rh > 0.99 Then
            SorpcniIzotermaDreva = 0.3
            Exit Function
        ElseIf Rh >= 0.3 Then
            ' Example: Rh 0.5 at 20 °C → 0.0798 + 0.0192 − 0.0069 ≈ 0.092.
            Vlhkost = 0.012330131 + 0.145534759 * (Rh - 0.0362676) + 0.010954 / (1.069326 - Rh) - 0.000346579010825161 * t * (1 - 0.255143644 * Abs(Rh - 0.5))
            SorpcniIzotermaDreva = Vlhkost
            Exit Function
        ElseIf Rh <= 0.3 Then
            ' Power law for dry air; results below zero are raised to 0.
            Vlhkost = (161837 / 1000000) * Rh ^ (758097 / 1000000) * (1 - (5050104 / 1000000000) * t)
            If Vlhkost < 0 Then Vlhkost = 0
            SorpcniIzotermaDreva = Vlhkost
            Exit Function
        ElseIf Rh <= 0 Then
            Vlhkost = 0
            SorpcniIzotermaDreva = Vlhkost
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' If moisture is carried over from earlier, resets the cell's vapour pressure from its stored
    ''' moisture. Otherwise it saves the current pressure as the equilibrium value. In both cases
    ''' the pressure is finally capped at saturation.
    ''' </summary>
    Private Sub RevizeTlakuPary(ByVal i As Integer, ByVal j As Integer, ByVal k As Integer, ByVal bSorpce As Boolean, ByVal bVlhkostZMinula As Boolean)
        Dim VlhkostMin As Double = 0.01
        If bVlhkostZMinula = True Then
            Dim bJeSorpcni As Boolean
            Dim VlhkostMezer As Double
            Dim RHdreva As Double
            Dim TlakNasycenePary_Drevo As Double
            Dim VlhkostMinSorpce As Double
            Dim RoVlhkosti As Double = 0
            Dim Hustota As Double = 0
            RoVlhkosti = RoVlhkosti_Bunka(i, j, k)
            RoVlhkosti = Bunka(i, j, k).RoVlhkosti
            Hustota = Bunka(i, j, k).Hustota
            bJeSorpcni = bJeSorpcni_Bunka(i, j, k)
            ' Rh 1 maps to 0.3, so this is the moisture density at 0.3 of the cell's dry density.
            ' Example: density 450 → 135.
            VlhkostMinSorpce = SorpcniIzotermaDreva(1, 0) * Hustota
            If bSorpce = True AndAlso Hustota > 0 Then
                ' In a sorptive cell the pressure follows the wood curve. Example: 45 moisture on
                ' 450 density → content 0.1 → Rh from RhJakoFceVlhkostiDreva times saturation
                ' pressure.
                If bJeSorpcni = True Then
                    VlhkostMezer = RoVlhkosti / Hustota
                    RHdreva = RhJakoFceVlhkostiDreva(VlhkostMezer, Bunka(i, j, k).Teplota)
                    TlakNasycenePary_Drevo = RHdreva * Bunka(i, j, k).TlakSytéPáry
                    Bunka(i, j, k).TlakPáry = TlakNasycenePary_Drevo
                ElseIf RoVlhkosti > VlhkostMinSorpce Then
                    Bunka(i, j, k).TlakPáry = Bunka(i, j, k).TlakSytéPáry
                End If
            Else
                ' Without sorption, or with zero density, any moisture above 0.01 means saturated
                ' vapour.
                If RoVlhkosti > VlhkostMin Then
                    Bunka(i, j, k).TlakPáry = Bunka(i, j, k).TlakSytéPáry
                End If
            End If
        Else
            tlakRovnovazny_Bunka(i, j, k) = Bunka(i, j, k).TlakPáry
        End If
        ' The cap keeps every path, including the stored-pressure path, at or below saturation.
        If Bunka(i, j, k).TlakPáry > Bunka(i, j, k).TlakSytéPáry Then Bunka(i, j, k).TlakPáry = Bunka(i, j, k).TlakSytéPáry

    End Sub
    ''' <summary>
    ''' Builds the conductance across each face of each cell in layers 2 to PočetSloupcůZ−1. It uses
    ''' the series (harmonic) combination of the two cells' conductivities over their half-widths,
    ''' times the face area. Example: equal conductivity δ and width d on both sides gives area·δ/d;
    ''' a zero conductivity on either side gives zero.
    ''' </summary>
    Private Sub VýpočetDifVodivostí()
        For k = 2 To PočetSloupcůZ - 1
            For j = 1 To PočetŘádků
                For i = 1 To PočetSloupcůX
                    ' Material 27 gets no conductances. Top boundary cells (26/36) only need the
                    ' faces toward row j+1 and the side faces. Bottom boundary cells (25/35) only
                    ' need the face toward row j−1, which matches the rows set up by
                    ' OkrajovéKlimatickéPodmínky.
                    Select Case Bunka(j, i, k).FkMaterial
                        Case 27
                            Continue For
                        Case 26, 36
                            Bunka(j, i, k).DifVodivostZevnitř = dz(k) * 2 * dx(i) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j + 1, i, k).SoučDifVodivosti / (Bunka(j + 1, i, k).SoučDifVodivosti * dy(j) + Bunka(j, i, k).SoučDifVodivosti * dy(j + 1))
                            Bunka(j, i, k).DifVodivostZleva = dz(k) * 2 * dy(j) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j, i - 1, k).SoučDifVodivosti / (Bunka(j, i - 1, k).SoučDifVodivosti * dx(i) + Bunka(j, i, k).SoučDifVodivosti * dx(i - 1))
                            Bunka(j, i, k).DifVodivostZprava = dz(k) * 2 * dy(j) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j, i + 1, k).SoučDifVodivosti / (Bunka(j, i + 1, k).SoučDifVodivosti * dx(i) + Bunka(j, i, k).SoučDifVodivosti * dx(i + 1))
                            Continue For
                        Case 25, 35
                            Bunka(j, i, k).DifVodivostZvenku = dz(k) * 2 * dx(i) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j - 1, i, k).SoučDifVodivosti / (Bunka(j - 1, i, k).SoučDifVodivosti * dy(j) + Bunka(j, i, k).SoučDifVodivosti * dy(j - 1))
                            Continue For
                    End Select
                    ' An ordinary cell gets all six faces; row faces use area dz·dx, column faces
                    ' dz·dy and layer faces dx·dy.
                    Bunka(j, i, k).DifVodivostZleva = dz(k) * 2 * dy(j) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j, i - 1, k).SoučDifVodivosti / (Bunka(j, i - 1, k).SoučDifVodivosti * dx(i) + Bunka(j, i, k).SoučDifVodivosti * dx(i - 1))
                    Bunka(j, i, k).DifVodivostZprava = dz(k) * 2 * dy(j) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j, i + 1, k).SoučDifVodivosti / (Bunka(j, i + 1, k).SoučDifVodivosti * dx(i) + Bunka(j, i, k).SoučDifVodivosti * dx(i + 1))
                    Bunka(j, i, k).DifVodivostZevnitř = dz(k) * 2 * dx(i) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j + 1, i, k).SoučDifVodivosti / (Bunka(j + 1, i, k).SoučDifVodivosti * dy(j) + Bunka(j, i, k).SoučDifVodivosti * dy(j + 1))
                    Bunka(j, i, k).DifVodivostZvenku = dz(k) * 2 * dx(i) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j - 1, i, k).SoučDifVodivosti / (Bunka(j - 1, i, k).SoučDifVodivosti * dy(j) + Bunka(j, i, k).SoučDifVodivosti * dy(j - 1))
                    Bunka(j, i, k).DifVodivostShora = dx(i) * 2 * dy(j) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j, i, k - 1).SoučDifVodivosti / (Bunka(j, i, k - 1).SoučDifVodivosti * dz(k) + Bunka(j, i, k).SoučDifVodivosti * dz(k - 1))
                    Bunka(j, i, k).DifVodivostZdola = dx(i) * 2 * dy(j) * Bunka(j, i, k).SoučDifVodivosti * Bunka(j, i, k + 1).SoučDifVodivosti / (Bunka(j, i, k + 1).SoučDifVodivosti * dz(k) + Bunka(j, i, k).SoučDifVodivosti * dz(k + 1))
                Next
            Next
        Next
    End Sub
End Class
