' Sizes graded mesh cells and updates the moisture held in each interior cell of a 3D grid, month
' by month, under three regimes: the EN ISO 13788 path, the 730540 path, or a plain reset to the
' step's increment. PřepočetZabudVlhkosti records the starting total in akumulovanaVlhkost(0).
' PřepočetVlhkosti then applies each cell's PrirustekVlhkostiBehemKroku within limits taken from
' RoRovnovazneVlhkosti, which VypocetRovnovazneVlhkosti fills, builds monthly totals and can call
' RedistribuceVlhkosti. Both smoothing routines read Bunka, write into the parallel buffers
' PrirustekVlhkostiBehemKroku_Bunka or RoVlhkosti_Bunka, and copy back afterwards, so each new
' value depends only on values from before the pass. gnuplot730540 writes the 730540 monthly
' balance to data files and appends a plot script.
Imports System.IO
Imports Microsoft.Office.Interop
Imports Infragistics.Win


Partial Friend Class Hlavni
 
    Private Sub gnuplot730540()
        Try
            ' Each series goes to its own .dat file, and the plot command below reads both files
            ' by these names, so the names must stay in step with it.
            DataWrite("# potencial odparu:  " + vbCrLf + "#obdobi  / kondenzace ", 0, Me.potencialOdparu730540, dataDir + "\PotencOdparu730540.dat")
            DataWrite("# kondenzace:  " + vbCrLf + "#obdobi  / kondenzace ", 0, Me.kondenzace730540, dataDir + "\Kondenzace730540.dat")

            ' The second argument True opens the project script for appending, so this block is
            ' added after whatever earlier plot sections the file already holds. ISO-8859-2
            ' encoding keeps the Czech characters in the message texts.
            Dim sw As New IO.StreamWriter(dataDir + "\" + projektNameBezDiak + ".txt", True, System.Text.Encoding.GetEncoding("iso-8859-2"))


            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("# Kondenzace 730540")

            sw.WriteLine("set ylabel " + Mess.Messages.msg(296))
            sw.WriteLine("set xlabel " + Mess.Messages.msg(297))
            sw.WriteLine("set autoscale")
            sw.WriteLine("set label 1 " + Mess.Messages.msg(239) & Me.projektName & "'")
            sw.WriteLine("set title " + Mess.Messages.msg(298))
            sw.WriteLine("set out 'Bilance730540.png'")
            sw.WriteLine("set xrange [0:*]")
            Dim PomS As String
            ' The upper y limit is the larger of the two series maxima, clamped to the range 0.1
            ' to 10. A peak of 25 gives 10, 0.02 gives 0.1, and 3.4 stays 3.4.
            PomS = (Math.Max(Math.Min(Math.Max(MyMath.MaxPole(potencialOdparu730540, Double.PositiveInfinity), MyMath.MaxPole(kondenzace730540, Double.PositiveInfinity)), 10), 0.1))
            ' The number is converted to text with the current culture, which may use a decimal
            ' comma. Gnuplot needs a decimal point, so the comma is replaced.
            sw.WriteLine("set yrange [0:" + PomS.Replace(",", ".") + "]")
            sw.WriteLine("set tics out")
            sw.WriteLine("set boxwidth 0.5 ")
            sw.WriteLine("plot 'Kondenzace730540.dat' title " + Mess.Messages.msg(299) + "  with boxes fs solid 0.25, 'PotencOdparu730540.dat' title " + Mess.Messages.msg(300) + " with boxes fs solid 0.25")

            sw.Close()
        Catch ex As Exception
            ' Any failure while writing is reported through SVC.gShowError and is not rethrown, so
            ' the caller carries on without the plot files.
            SVC.gShowError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Updates a running maximum and minimum together with the i, j, k indices of the cell that
    ''' holds them. The comparisons are strict, so on a tie the first cell scanned keeps the index.
    ''' The caller must seed max and min before the first call.
    ''' </summary>
    Private Sub NajdiBunkuSMax_MinHodnotou(ByVal hodnota As Double, ByRef max As Double, ByRef min As Double, ByRef iMax As Integer, ByRef jMax As Integer, ByRef kMax As Integer, ByRef iMin As Integer, ByRef jMin As Integer, ByRef kMin As Integer, ByVal i As Integer, ByVal j As Integer, ByVal k As Integer)
        If hodnota > max Then
            max = hodnota
            iMax = i
            jMax = j
            kMax = k
        End If
        If hodnota < min Then
            min = hodnota
            iMin = i
            jMin = j
            kMin = k
        End If
    End Sub

    ''' <summary>
    ''' Grades a layer of pocetRadku cells so that both edges are fine and the middle is coarse. The
    ''' cells sum to dVrstvy. Cell i from an edge gets weight i^s + c, where s is strmostZjemneni
    ''' and c = (StredI^s - z)/(z - 1). This makes the middle cell exactly z = zjemneniPovrchu times
    ''' the edge cell. A z below 1 reverses the grading.
    ''' </summary>
    Private Sub ZjemneniOkraju(ByVal prvniRadek As Integer, ByVal pocetRadku As Integer, ByVal dVrstvy As Double, ByVal strmostZjemneni As Double, ByVal zjemneniPovrchu As Double, ByRef dxy() As Double)
        If pocetRadku <= 0 Then Exit Sub
        ' z = 1 would divide by zero in the weights, so it is treated as uniform cells. Two rows
        ' have no middle cell and are uniform too.
        If pocetRadku <= 2 Or zjemneniPovrchu = 1 Then
            For i = 1 To pocetRadku
                dxy(prvniRadek + i - 1) = dVrstvy / pocetRadku
            Next
        Else
            ' For an odd count StredI is the exact middle row, and the cells sum to dVrstvy.
            ' For an even count the two middle rows share StredI and are both counted.
            Dim StredI As Integer = (pocetRadku + 1) \ 2
            Dim moznostiStredniBunky As Double = 0
            ' The sum starts with the middle weight, counted once for an odd count or twice for an
            ' even one. Example: 3 rows, s = 1, z = 2 give StredI = 2 and c = 0. The weights are
            ' 1, 2, 1, which sum to 4, so the cells are d/4, d/2 and d/4.
            Dim MoznostiKrajnichBunek As Double = (StredI ^ strmostZjemneni + (StredI ^ strmostZjemneni - zjemneniPovrchu) / (zjemneniPovrchu - 1)) * (2 - pocetRadku Mod 2)
            For i = 1 To StredI - 1
                MoznostiKrajnichBunek = MoznostiKrajnichBunek + (i ^ strmostZjemneni + (StredI ^ strmostZjemneni - zjemneniPovrchu) / (zjemneniPovrchu - 1)) * 2
            Next
            For i = 1 To StredI
                ' Each pass fills the i-th cell from the front and the i-th cell from the back
                ' with the same size. For an odd count the final pass writes the middle cell
                ' twice.
                dxy(prvniRadek + i - 1) = dVrstvy / MoznostiKrajnichBunek * (i ^ strmostZjemneni + (StredI ^ strmostZjemneni - zjemneniPovrchu) / (zjemneniPovrchu - 1))
                dxy(prvniRadek + pocetRadku - i) = dVrstvy / MoznostiKrajnichBunek * (i ^ strmostZjemneni + (StredI ^ strmostZjemneni - zjemneniPovrchu) / (zjemneniPovrchu - 1))

                'vstup vytvoření vzorečku do prvků vrstvy
            Next

        End If

    End Sub

    ''' <summary>
    ''' Makes every inner cell h = dVrstvy/(n - 2 + 2/z) and the two outer cells h/z, so the total
    ''' is (n - 2)h + 2h/z = dVrstvy. Example: n = 4, z = 2 gives h = d/3 and outer cells of d/6.
    ''' With n = 2 both cells come out as d/2.
    ''' </summary>
    Private Sub ZjemniPovrchy(ByVal prvniRadek As Integer, ByVal pocetRadku As Integer, ByVal dVrstvy As Double, ByVal strmostZjemneni As Double, ByVal zjemneniPovrchu As Double, ByRef dxy() As Double)
        If pocetRadku <= 0 Then Exit Sub
        If pocetRadku = 1 Or zjemneniPovrchu = 1 Then
            For i = 1 To pocetRadku
                dxy(prvniRadek + i - 1) = dVrstvy / pocetRadku
            Next
        Else
            For i = 2 To pocetRadku - 1
                dxy(prvniRadek + i - 1) = dVrstvy / (pocetRadku - 2 + 2 / zjemneniPovrchu)
            Next
            dxy(prvniRadek) = dVrstvy / (pocetRadku - 2 + 2 / zjemneniPovrchu) / zjemneniPovrchu
            dxy(prvniRadek + pocetRadku - 1) = dVrstvy / (pocetRadku - 2 + 2 / zjemneniPovrchu) / zjemneniPovrchu
        End If
    End Sub


    ''' <summary>
    ''' Grades a layer towards one side only. Weights are i^s + (n^s - z)/(z - 1), so the last cell
    ''' is z times the first, and they are normalised by their sum momentS. Example: n = 3, s = 1, z
    ''' = 3 give weights 1, 2, 3 and cells d/6, d/3, d/2. When ZlevaNeboShora is True the finest
    ''' cell is at prvniRadek. Otherwise the order is reversed and the finest cell comes last.
    ''' </summary>
    Private Sub ZjemneniOkraje(ByVal prvniRadek As Integer, ByVal pocetRadku As Integer, ByVal dVrstvy As Double, ByVal strmostZjemneni As Double, ByVal zjemneniPovrchu As Double, ByRef dxy() As Double, ByVal ZlevaNeboShora As Boolean)
        If pocetRadku <= 0 Then Exit Sub
        If pocetRadku = 1 Or zjemneniPovrchu = 1 Then
            For i = 1 To pocetRadku
                dxy(prvniRadek + i - 1) = dVrstvy / pocetRadku
            Next
        Else
            Dim momentS As Double = 0
            For i = 1 To pocetRadku
                momentS = momentS + (i ^ strmostZjemneni + (pocetRadku ^ strmostZjemneni - zjemneniPovrchu) / (zjemneniPovrchu - 1))
            Next

            For i = 1 To pocetRadku
                If ZlevaNeboShora Then
                    dxy(prvniRadek - 1 + i) = dVrstvy / momentS * (i ^ strmostZjemneni + (pocetRadku ^ strmostZjemneni - zjemneniPovrchu) / (zjemneniPovrchu - 1))
                Else
                    dxy(prvniRadek + pocetRadku - i) = dVrstvy / momentS * (i ^ strmostZjemneni + (pocetRadku ^ strmostZjemneni - zjemneniPovrchu) / (zjemneniPovrchu - 1))
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Sets RoRovnovazneVlhkosti for every interior cell; the loops skip the first and last index
    ''' on each axis. Sorptive materials use the wood isotherm at relative humidity Phi and cell
    ''' temperature, scaled by density. When bSorpce is off, or the material is not sorptive, the
    ''' value is 0 below saturation and 20 at or above it. The 20 is the same ceiling that
    ''' RedistribuceVlhkosti enforces.
    ''' </summary>
    Private Sub VypocetRovnovazneVlhkosti(ByVal bSorpce As Boolean)
        Dim Phi As Double

        For k = 2 To PočetSloupcůZ - 1
            For i = 2 To PočetŘádků - 1
                For j = 2 To PočetSloupcůX - 1
                    ' The density is stored in the field hustotaBunky before the isotherm call,
                    ' and the result is scaled by it.
                    Me.hustotaBunky = Bunka(i, j, k).Hustota
                    If Bunka(i, j, k).TlakSytéPáry > 0 Then
                        ' Phi is the ratio of vapour pressure to saturation pressure. The check
                        ' guards against dividing by zero.
                        Phi = Bunka(i, j, k).TlakPáry / Bunka(i, j, k).TlakSytéPáry
                    End If

                    If bSorpce And bJeSopcni(Bunka(i, j, k).FkMaterial) Then
                        Bunka(i, j, k).RoRovnovazneVlhkosti = SorpcniIzotermaDreva(Phi, Bunka(i, j, k).Teplota) * hustotaBunky
                    ElseIf Phi < 1 Then
                        Bunka(i, j, k).RoRovnovazneVlhkosti = 0.0
                    ElseIf Phi >= 1 Then
                        Bunka(i, j, k).RoRovnovazneVlhkosti = 20
                    End If

                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Applies this step's moisture increment to every interior cell for month mesic, then clamps
    ''' the results and rebuilds the monthly totals. mesic must be at least 1, because the totals at
    ''' the end read index mesic - 1.
    ''' </summary>
    Private Sub PřepočetVlhkosti(ByVal mesic As Integer, ByVal vypocetDleEN_ISO13788 As Boolean, ByVal vypocetDleCSN730540 As Boolean, ByVal bSorpce As Boolean)
        Dim pom As Double, PomG, PomH, PomL As Integer, CelkVlhSMin As Double, CelkVlhsMax As Double


        Dim RoVlhkostiRovnVlhkosti As Double
        Dim minAkumulovanaVlhkostAbs As Double

        minAkumulovanaVlhkostAbs = 0
        CelkVlhsMax = 0
        CelkVlhSMin = 0

        For k = 2 To PočetSloupcůZ - 1
            For i = 2 To PočetŘádků - 1
                For j = 2 To PočetSloupcůX - 1
                    Me.hustotaBunky = Bunka(i, j, k).Hustota
                    Dim JeSorpcni As Boolean, RoVlhkostiPred As Double
                    JeSorpcni = Me.bJeSorpcni_Bunka(i, j, k)
                    RoVlhkostiPred = Me.RoVlhkosti_Bunka(i, j, k)

                    ' RoVlhkostiPred holds the cell's moisture before this step's change.
                    RoVlhkostiPred = Bunka(i, j, k).RoVlhkosti

                    ' Computed only for sorptive cells with positive density, from the moisture
                    ' content by mass (RoVlhkosti divided by density) at the cell temperature.
                    If hustotaBunky > 0 AndAlso JeSorpcni Then
                        RoVlhkostiRovnVlhkosti = RhJakoFceVlhkostiDreva(Bunka(i, j, k).RoVlhkosti / hustotaBunky, Bunka(i, j, k).Teplota)
                    Else
                        RoVlhkostiRovnVlhkosti = 0
                    End If

                    If vypocetDleEN_ISO13788 Then
                        Dim PomZ As Double
                        Dim PomVL As Double
                        ' In the 13788 path PomVL is the lower limit and PomZ the upper limit. For
                        ' a sorptive cell both are its equilibrium moisture. When that equilibrium
                        ' equals the isotherm value at full saturation and the cell is already
                        ' within 0.001 of it, the upper limit becomes infinite so condensate can
                        ' build up. Non-sorptive cells have a lower limit of 0 and no upper limit.
                        If bSorpce AndAlso hustotaBunky > 0 AndAlso JeSorpcni Then
                            PomVL = Bunka(i, j, k).RoRovnovazneVlhkosti
                            pom = SorpcniIzotermaDreva(1, 0) * hustotaBunky
                            If Bunka(i, j, k).RoRovnovazneVlhkosti = pom AndAlso Math.Abs(Bunka(i, j, k).RoVlhkosti - Bunka(i, j, k).RoRovnovazneVlhkosti) <= 0.001 Then
                                PomZ = Double.PositiveInfinity
                            Else
                                PomZ = Bunka(i, j, k).RoRovnovazneVlhkosti
                            End If
                        Else
                            PomVL = 0
                            PomZ = Double.PositiveInfinity
                        End If

                        If Bunka(i, j, k).PrirustekVlhkostiBehemKroku > 0 Then 'voda kondenzuje
                            If Bunka(i, j, k).RoVlhkosti < PomZ Then
                                ' Condensing raises the cell by the increment but keeps it 0.001
                                ' below the upper limit. Only with no upper limit is the gain
                                ' above max(previous, PomVL) counted as net condensate. It is
                                ' scaled by the same 4 x volume / (RoztečKrokví x RoztečLatí)
                                ' factor that akumulovanaVlhkost uses.
                                Bunka(i, j, k).RoVlhkosti = Math.Min(Bunka(i, j, k).RoVlhkosti + Bunka(i, j, k).PrirustekVlhkostiBehemKroku, PomZ - 0.001)
                                If PomZ = Double.PositiveInfinity Then
                                    KondenzátZaMěsícNetto13788(mesic) = KondenzátZaMěsícNetto13788(mesic) + Math.Max((Bunka(i, j, k).RoVlhkosti - Math.Max(RoVlhkostiPred, PomVL)) * 2 * 2 * dy(i) * dx(j) * dz(k) / RoztečKrokví / RoztečLatí, 0)


                                End If
                            End If
                        Else
                            If Bunka(i, j, k).RoVlhkosti > PomVL Then   'voda vysychá
                                ' Drying lowers the cell but keeps it 0.001 above the lower limit.
                                ' Example: moisture 5, PomVL 3 and increment -4 give max(1, 3.001)
                                ' = 3.001.
                                Bunka(i, j, k).RoVlhkosti = Math.Max(Bunka(i, j, k).RoVlhkosti + Bunka(i, j, k).PrirustekVlhkostiBehemKroku, PomVL + 0.001)
                            End If
                        End If


                    ElseIf vypocetDleCSN730540 Then
                        ' In the 730540 path a zero or negative increment adds to the evaporation
                        ' potential and a positive one adds to condensation. Where the increment
                        ' would take the cell below zero, that shortfall is collected in
                        ' CelkVlhSMin so it can be netted against condensation below.
                        If Bunka(i, j, k).PrirustekVlhkostiBehemKroku <= 0 Then
                            potencialOdparu730540(mesic) = potencialOdparu730540(mesic) + -Bunka(i, j, k).PrirustekVlhkostiBehemKroku * (dz(k) * dx(j) * dy(i)) * 4 / Me.RoztečKrokví / RoztečLatí
                            If (Bunka(i, j, k).RoVlhkosti + Bunka(i, j, k).PrirustekVlhkostiBehemKroku) < 0 Then CelkVlhSMin = CelkVlhSMin + (Bunka(i, j, k).RoVlhkosti + Bunka(i, j, k).PrirustekVlhkostiBehemKroku) * (dz(k) * dx(j) * dy(i)) * 4 / Me.RoztečKrokví / RoztečLatí
                        Else
                            kondenzace730540(mesic) = kondenzace730540(mesic) + Bunka(i, j, k).PrirustekVlhkostiBehemKroku * (dz(k) * dx(j) * dy(i)) * 4 / Me.RoztečKrokví / RoztečLatí
                        End If

                        ' Here the cell is reset to the positive part of the increment only in
                        ' month 1, while the last branch resets it in every month.
                        If mesic = 1 Then
                            Bunka(i, j, k).RoVlhkosti = Math.Max(Bunka(i, j, k).PrirustekVlhkostiBehemKroku, 0)
                        End If
                    Else
                        Bunka(i, j, k).RoVlhkosti = Math.Max(Bunka(i, j, k).PrirustekVlhkostiBehemKroku, 0)
                    End If
                Next

            Next
        Next

        If vypocetDleCSN730540 Then

            'kondenzace730540 a potencialOdparu730540 jsou v g/(m2.měsíc)
            kondenzace730540(mesic) = kondenzace730540(mesic - 1) + Math.Max(kondenzace730540(mesic) + CelkVlhSMin, 0)
            potencialOdparu730540(mesic) = potencialOdparu730540(mesic - 1) + potencialOdparu730540(mesic)

        End If
        If bRedistribuce And vypocetDleEN_ISO13788 Then
            ' Redistribution is applied only on the 13788 path, and only when bRedistribuce is
            ' set.
            RedistribuceVlhkosti()
        End If


        akumulovanaVlhkost(mesic) = 0
        roVlhkostiKrokve13788(mesic) = 0

        For k = 2 To PočetSloupcůZ - 1
            For i = 2 To PočetŘádků - 1
                For j = 2 To PočetSloupcůX - 1

                    ' Negative moisture is clamped to 0. Values below nejistotaKondenzace /
                    ' Tloušťka_kce are also set to 0, so tiny residues do not show up as
                    ' condensate.
                    If Bunka(i, j, k).RoVlhkosti < 0 Then Bunka(i, j, k).RoVlhkosti = 0
                    If Math.Abs(Bunka(i, j, k).RoVlhkosti) < nejistotaKondenzace / Tloušťka_kce Then Bunka(i, j, k).RoVlhkosti = 0

                    ' The buffer is updated here so that VyhlazeniSorpcniVlhkosti, which copies
                    ' the buffer back into every cell, starts from the current values.
                    RoVlhkosti_Bunka(i, j, k) = Bunka(i, j, k).RoVlhkosti
                    'velikost bunky tedy nechame hned na jednotkovou vysku (1 m), takze pocitame vlhkost na 1 m-3,ale to je v podstate jedno, protoze v pripade modrinoveho dreva bude chyba rovna au. 2 kg vody na metr, coz je relativne malo
                    akumulovanaVlhkost(mesic) = akumulovanaVlhkost(mesic) + 4 * Bunka(i, j, k).RoVlhkosti * dy(i) * dx(j) * dz(k) / Me.RoztečKrokví / RoztečLatí
                    'tady soucet v kg

                    If vypocetDleEN_ISO13788 Or vypocetProVypoctoveHodnoty Then
                        ' Only cells with material code 15 are summed. Dividing by bKrokve x
                        ' RoztečLatí x dKrokve instead of the spacings turns the sum into a value
                        ' per volume of that member.
                        If Bunka(i, j, k).FkMaterial = 15 Then
                            roVlhkostiKrokve13788(mesic) = roVlhkostiKrokve13788(mesic) + 4 * Bunka(i, j, k).RoVlhkosti * dy(i) * dx(j) * dz(k) / bKrokve / RoztečLatí / dKrokve
                        End If
                        ' MaxVlhkost(mesic) must be seeded before this loop, because the helper
                        ' replaces it only with a strictly larger value.
                        NajdiBunkuSMax_MinHodnotou(Bunka(i, j, k).RoVlhkosti, MaxVlhkost(mesic), minAkumulovanaVlhkostAbs, iMaxVlhkost(mesic), jMaxVlhkost(mesic), kMaxVlhkost, PomG, PomH, PomL, i, j, k)
                    End If
                Next
            Next
        Next


        ' Dividing by HustotaKrokev turns the density of moisture in the member into a ratio by
        ' mass.
        vlhkostKrokve(mesic) = roVlhkostiKrokve13788(mesic) / HustotaKrokev

        ' This needs akumulovanaVlhkost(mesic - 1); month 0 is set by PřepočetZabudVlhkosti. The
        ' 13788 run sets it again from the previous month (KlimatickyCyklus13788).
        ZmenaVlhkostiZaMesic(mesic) = akumulovanaVlhkost(mesic) - akumulovanaVlhkost(mesic - 1)


    End Sub

    ''' <summary>
    ''' Smooths the sign of the step increments within each sorptive material. Each sorptive cell
    ''' with a nonzero increment is replaced by the volume-weighted mean of its own increment and
    ''' those of its neighbours in the 3x3x3 box around it (clipped to the interior) that have the
    ''' opposite sign and the same material. Example: +2 beside one cell at -1 with equal volumes
    ''' gives 0.5.
    ''' </summary>
    Private Sub VyhlazeniPrirustku(ByVal vypocetDleEN_ISO13788 As Boolean, ByVal vypocetDleCSN730540 As Boolean)

        For k = 2 To PočetSloupcůZ - 1
            For i = 2 To PočetŘádků - 1
                For j = 2 To PočetSloupcůX - 1
                    ' The buffer starts as a copy, so cells that are not smoothed keep their
                    ' increment. Each neighbour is read from Bunka while results go to the buffer,
                    ' so the scan order does not affect the results.
                    PrirustekVlhkostiBehemKroku_Bunka(i, j, k) = Bunka(i, j, k).PrirustekVlhkostiBehemKroku
                Next
            Next
        Next

        Dim PocetBunekWVykouzu As Integer = 3
        If PočetSloupcůX > 3 Then
            PocetBunekWVykouzu = PocetBunekWVykouzu * 3
        End If
        If PočetSloupcůZ > 3 Then
            PocetBunekWVykouzu = PocetBunekWVykouzu * 3
        End If
        For m = 1 To 1
            For k = 2 To PočetSloupcůZ - 1
                For i = 2 To PočetŘádků - 1
                    For j = 2 To PočetSloupcůX - 1
                        FkMaterial = Bunka(i, j, k).FkMaterial
                        Dim bJeSorpcni As Boolean = Me.bJeSopcni(FkMaterial), Znamenko As Integer = Math.Sign(Bunka(i, j, k).PrirustekVlhkostiBehemKroku)
                        If bJeSorpcni AndAlso Znamenko <> 0 Then
                            Dim pocetBunekKStartu As Integer = 1, pocetBunekAboveCells As Integer = 1, pocetBunekPodStartem As Integer = 1
                            Dim ii1 As Integer = Math.Max((i - pocetBunekKStartu), 2)
                            Dim ii2 As Integer = Math.Min(i + pocetBunekKStartu, PočetŘádků - 1)
                            Dim jj1 As Integer = Math.Max((j - pocetBunekAboveCells), 2)
                            Dim jj2 As Integer = Math.Min(j + pocetBunekAboveCells, PočetSloupcůX - 1)
                            Dim kk1 As Integer = Math.Max((k - pocetBunekPodStartem), 2)
                            Dim kk2 As Integer = Math.Min(k + pocetBunekPodStartem, PočetSloupcůZ - 1)
                            Dim pocetBunekSOpacnymZnamenkoPrirustku As Integer = 0
                            Dim VyhlazovaciObjem As Double, ObjemStartu As Double, ObjemNaUpravuPomer As Double
                            Dim VlhkostStartu As Double

                            VlhkostStartu = 0
                            ObjemStartu = 0

                            For ssi = ii1 To ii2
                                For ssj = jj1 To jj2
                                    For ssk = kk1 To kk2
                                        If Znamenko = -Math.Sign(Bunka(ssi, ssj, ssk).PrirustekVlhkostiBehemKroku) AndAlso Bunka(ssi, ssj, ssk).FkMaterial = FkMaterial Then
                                            VyhlazovaciObjem = dx(ssj) * dy(ssi) * dz(ssk)
                                            VlhkostStartu = VlhkostStartu + Bunka(ssi, ssj, ssk).PrirustekVlhkostiBehemKroku * ((VyhlazovaciObjem))
                                            ObjemStartu = ObjemStartu + VyhlazovaciObjem
                                            pocetBunekSOpacnymZnamenkoPrirustku = pocetBunekSOpacnymZnamenkoPrirustku + 1
                                        End If
                                    Next
                                Next
                            Next

                            VyhlazovaciObjem = dx(j) * dy(i) * dz(k)
                            VlhkostStartu = VlhkostStartu + Bunka(i, j, k).PrirustekVlhkostiBehemKroku * ((VyhlazovaciObjem))
                            ObjemStartu = ObjemStartu + VyhlazovaciObjem
                            ObjemNaUpravuPomer = VlhkostStartu / ObjemStartu
                            PrirustekVlhkostiBehemKroku_Bunka(i, j, k) = ObjemNaUpravuPomer

                        End If
                    Next
                Next
            Next
            For k = 2 To PočetSloupcůZ - 1
                For i = 2 To PočetŘádků - 1
                    For j = 2 To PočetSloupcůX - 1
                        ' Results are written back only after the whole grid has been computed.
                        Bunka(i, j, k).PrirustekVlhkostiBehemKroku = PrirustekVlhkostiBehemKroku_Bunka(i, j, k)
                    Next
                Next
            Next
        Next


    End Sub

    ''' <summary>
    ''' Records the moisture built into the structure as akumulovanaVlhkost(0), scaled like the
    ''' monthly totals. On the 730540 path the cells are then emptied, so the months start dry,
    ''' while month 0 still holds the starting amount.
    ''' </summary>
    Private Sub PřepočetZabudVlhkosti(ByVal vypocetDleEN_ISO13788 As Boolean, ByVal vypocetDleCSN730540 As Boolean)

        roVlhkostiKrokve13788(13) = 0
        akumulovanaVlhkost(0) = 0

        For k = 2 To PočetSloupcůZ - 1
            For i = 2 To PočetŘádků - 1
                For j = 2 To PočetSloupcůX - 1
                    akumulovanaVlhkost(0) = akumulovanaVlhkost(0) + 4 * Bunka(i, j, k).RoVlhkosti * dy(i) * dx(j) * dz(k) / Me.RoztečKrokví / RoztečLatí
                    If vypocetDleCSN730540 Then
                        Bunka(i, j, k).RoVlhkosti = 0
                    End If
                    If vypocetDleEN_ISO13788 Then
                        If Bunka(i, j, k).FkMaterial = 15 Then
                            ' Slot 13 collects the member's moisture. Slot 0 and vlhkostKrokve(13)
                            ' are assigned on every pass, so after the loops they hold the full
                            ' sum. The arrays need at least 14 elements.
                            roVlhkostiKrokve13788(13) = roVlhkostiKrokve13788(13) + 4 * Bunka(i, j, k).RoVlhkosti * dy(i) * dx(j) * dz(k) / bKrokve / RoztečLatí / dKrokve
                        End If
                        roVlhkostiKrokve13788(0) = roVlhkostiKrokve13788(13)
                        vlhkostKrokve(13) = roVlhkostiKrokve13788(13) / HustotaKrokev
                    End If
                Next
            Next
        Next

    End Sub


    ''' <summary>
    ''' Averages the moisture of each sorptive cell over the same-material cells in its 3x3x3 box,
    ''' including itself. Positions in the box that are clipped away or hold another material are
    ''' filled with the cell's own value. PocetBunekWVykouzu, which is 3, 9 or 27 depending on how
    ''' many axes are wider than 3 indices, is the size of a full box.
    ''' </summary>
    Private Sub VyhlazeniSorpcniVlhkosti(ByVal vypocetDleEN_ISO13788 As Boolean, ByVal vypocetDleCSN730540 As Boolean)

        Dim PocetBunekWVykouzu As Integer = 3
        If PočetSloupcůX > 3 Then
            PocetBunekWVykouzu = PocetBunekWVykouzu * 3
        End If
        If PočetSloupcůZ > 3 Then
            PocetBunekWVykouzu = PocetBunekWVykouzu * 3
        End If

        For m = 1 To 1
            For k = 2 To PočetSloupcůZ - 1
                For i = 2 To PočetŘádků - 1
                    For j = 2 To PočetSloupcůX - 1
                        FkMaterial = Bunka(i, j, k).FkMaterial
                        Dim bJeSorpcni As Boolean = Me.bJeSopcni(FkMaterial)
                        If bJeSorpcni Then
                            Dim pocetBunekKStartu As Integer = 1, pocetBunekAboveCells As Integer = 1, pocetBunekPodStartem As Integer = 1
                            Dim ii1 As Integer = Math.Max((i - pocetBunekKStartu), 2)
                            Dim ii2 As Integer = Math.Min(i + pocetBunekKStartu, PočetŘádků - 1)
                            Dim jj1 As Integer = Math.Max((j - pocetBunekAboveCells), 2)
                            Dim jj2 As Integer = Math.Min(j + pocetBunekAboveCells, PočetSloupcůX - 1)
                            Dim kk1 As Integer = Math.Max((k - pocetBunekPodStartem), 2)
                            Dim kk2 As Integer = Math.Min(k + pocetBunekPodStartem, PočetSloupcůZ - 1)
                            Dim pocetBunekSOpacnymZnamenkoPrirustku As Integer = 0
                            Dim VyhlazovaciObjem As Double, ObjemStartu As Double, ObjemNaUpravuPomer As Double
                            Dim VlhkostStartu As Double

                            VlhkostStartu = 0

                            ObjemStartu = 0
                            For ssi = ii1 To ii2
                                For ssj = jj1 To jj2
                                    For ssk = kk1 To kk2
                                        If Bunka(ssi, ssj, ssk).FkMaterial = FkMaterial Then
                                            VyhlazovaciObjem = dx(ssj) * dy(ssi) * dz(ssk)
                                            VlhkostStartu = VlhkostStartu + Bunka(ssi, ssj, ssk).RoVlhkosti * ((VyhlazovaciObjem))  'POZOR nezapocitava sem priritek vlhkosti Rho Vlhkosti bunky Bunky
                                            ObjemStartu = ObjemStartu + VyhlazovaciObjem
                                            pocetBunekSOpacnymZnamenkoPrirustku = pocetBunekSOpacnymZnamenkoPrirustku + 1
                                        End If
                                    Next
                                Next
                            Next
                            VyhlazovaciObjem = dx(j) * dy(i) * dz(k)
                            ' The cell's own moisture is weighted again for each missing position.
                            ' Example: a 3-cell box with the cell at 10, one matching neighbour at
                            ' 4, equal volumes and one clipped position gives (10 + 4 + 10)/3 = 8.
                            VlhkostStartu = VlhkostStartu + (PocetBunekWVykouzu - pocetBunekSOpacnymZnamenkoPrirustku) * Bunka(i, j, k).RoVlhkosti * ((VyhlazovaciObjem))
                            ObjemStartu = ObjemStartu + ((PocetBunekWVykouzu - pocetBunekSOpacnymZnamenkoPrirustku) * (VyhlazovaciObjem))
                            ObjemNaUpravuPomer = VlhkostStartu / ObjemStartu
                            RoVlhkosti_Bunka(i, j, k) = ObjemNaUpravuPomer

                        End If
                    Next
                Next
            Next
            For k = 2 To PočetSloupcůZ - 1
                For i = 2 To PočetŘádků - 1
                    For j = 2 To PočetSloupcůX - 1
                        ' Every interior cell is reloaded from the buffer, including non-sorptive
                        ' ones. The buffer must therefore already match Bunka for those cells,
                        ' which the end of PřepočetVlhkosti ensures.
                        Bunka(i, j, k).RoVlhkosti = RoVlhkosti_Bunka(i, j, k)  'Pokud jsme došli až sem, prostě znovu nahrajeme do Bunky.Vlhkost uložené hodnoty
                    Next
                Next
            Next
        Next
    End Sub


    ''' <summary>
    ''' Scans interior cells in order. Cells to the right, below or deeper that were already evened
    ''' out by an earlier box are seen with their new values.
    ''' </summary>
    Private Sub RedistribuceVlhkosti()
        Dim ObjemNaUpravuPomerKG As Double, ObjemNaUpravu As Double
        ObjemNaUpravu = 0


        For k = 2 To PočetSloupcůZ - 1
            For i = 2 To PočetŘádků - 1
                For j = 2 To PočetSloupcůX - 1
                    ' A cell above 20 holds more than the saturation value. The box around it
                    ' grows until its volume-weighted mean is 20 or less, or until it fills the
                    ' interior, then every cell in the box gets that mean, so the water in the
                    ' box is kept. Example: 50 beside two equal cells at 0 gives about 16.7 in
                    ' all three.
                    If Bunka(i, j, k).RoVlhkosti > 20 Then
                        Dim Pocet_i As Integer = 0
                        Dim Pocet_j As Integer = 0
                        Dim Pocet_k As Integer = 0
                        Dim pomZ As Double, pomX As Double, pomY As Double
                        Dim ii1 As Integer
                        Dim ii2 As Integer
                        Dim jj1 As Integer
                        Dim jj2 As Integer
                        Dim kk1 As Integer
                        Dim kk2 As Integer
                        Dim VyhlazovaciObjemKg As Double
                        Dim ObjemNaUpravuCelkG As Double
                        Dim ObjemNaUpravuCelkKG As Double

                        Do
                            pomX = dx(j)
                            pomY = dy(i)
                            pomZ = dz(k)
                            ' An axis whose box already reaches both interior ends gets an
                            ' infinite size, so it is never chosen for widening.
                            If i - Pocet_i <= 2 AndAlso i + Pocet_i >= PočetŘádků - 1 Then pomY = Double.PositiveInfinity
                            If j - Pocet_j <= 2 AndAlso j + Pocet_j >= PočetSloupcůX - 1 Then pomX = Double.PositiveInfinity
                            If k - Pocet_k <= 2 AndAlso k + Pocet_k >= PočetSloupcůZ - 1 Then pomZ = Double.PositiveInfinity

                            ' The box widens along the axis where the central cell is thinnest,
                            ' and along each tied axis on a tie. Sizes come from the central cell,
                            ' and an axis whose box already spans the interior is skipped.
                            If pomY <= pomX AndAlso pomY <= pomZ Then
                                Pocet_i = Pocet_i + 1
                            End If
                            If pomX <= pomY AndAlso pomX <= pomZ Then
                                Pocet_j = Pocet_j + 1
                            End If
                            If pomZ <= pomX AndAlso pomZ <= pomY Then
                                Pocet_k = Pocet_k + 1
                            End If

                            ii1 = Math.Max((i - Pocet_i), 2)
                            ii2 = Math.Min(i + Pocet_i, PočetŘádků - 1)
                            jj1 = Math.Max((j - Pocet_j), 2)
                            jj2 = Math.Min(j + Pocet_j, PočetSloupcůX - 1)
                            kk1 = Math.Max((k - Pocet_k), 2)
                            kk2 = Math.Min(k + Pocet_k, PočetSloupcůZ - 1)


                            ObjemNaUpravuCelkKG = 0
                            ObjemNaUpravu = 0
                            ObjemNaUpravuCelkG = 0
                            For ssi = ii1 To ii2
                                pomX = 0
                                For ssj = jj1 To jj2
                                    pomZ = 0
                                    For ssk = kk1 To kk2
                                        VyhlazovaciObjemKg = dx(ssj) * dy(ssi) * dz(ssk)
                                        ObjemNaUpravuCelkKG = ObjemNaUpravuCelkKG + Bunka(ssi, ssj, ssk).RoVlhkosti * VyhlazovaciObjemKg
                                        ObjemNaUpravuCelkG = ObjemNaUpravuCelkG + 20 * VyhlazovaciObjemKg
                                        ObjemNaUpravu = ObjemNaUpravu + VyhlazovaciObjemKg
                                        pomZ = pomZ + dz(k)
                                    Next
                                    pomX = pomX + dx(j)
                                Next
                                pomY = pomY + dy(i)
                            Next

                            ' The total water in the box divided by the water the box would hold
                            ' with every cell at 20, so a ratio of 1 or less means the mean is at
                            ' most 20.
                            ObjemNaUpravuPomerKG = ObjemNaUpravuCelkKG / ObjemNaUpravuCelkG

                            ' While the mean is still above 20 and the box is not yet the whole
                            ' interior, the empty branch lets the loop go round and widen again.
                            ' Otherwise every cell in the box gets the mean, ratio x 20, and the
                            ' loop exits. A box that fills the interior is always evened out, even
                            ' with a mean above 20.
                            If ObjemNaUpravuPomerKG > 1 AndAlso Not (ii1 = 2 AndAlso ii2 = PočetŘádků - 1 AndAlso jj1 = 2 AndAlso jj2 = PočetSloupcůX - 1 AndAlso kk1 = 2 AndAlso kk2 = PočetSloupcůZ - 1) Then

                            Else


                                For ssi = ii1 To ii2
                                    For ssj = jj1 To jj2
                                        For ssk = kk1 To kk2
                                            Bunka(ssi, ssj, ssk).RoVlhkosti = ObjemNaUpravuPomerKG * 20

                                        Next
                                    Next
                                Next

                                For ssi = ii1 To ii2
                                    pomX = 0
                                    For ssj = jj1 To jj2
                                        pomZ = 0
                                        For ssk = kk1 To kk2
                                            VyhlazovaciObjemKg = dx(ssj) * dy(ssi) * dz(ssk)
                                            ObjemNaUpravuCelkKG = ObjemNaUpravuCelkKG + Bunka(ssi, ssj, ssk).RoVlhkosti * VyhlazovaciObjemKg
                                            ObjemNaUpravuCelkG = ObjemNaUpravuCelkG + 20 * VyhlazovaciObjemKg
                                            ObjemNaUpravu = ObjemNaUpravu + VyhlazovaciObjemKg
                                            pomZ = pomZ + dz(k)
                                        Next
                                        pomX = pomX + dx(j)
                                    Next
                                    pomY = pomY + dy(i)
                                Next

                                Exit Do

                            End If
                        Loop
                    End If
                Next
            Next
        Next

    End Sub



End Class
