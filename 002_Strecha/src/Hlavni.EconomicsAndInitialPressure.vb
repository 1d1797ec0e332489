' Computes the economic side of a roof design and the starting vapour-pressure field for the
' moisture simulation. Investice sums the per-layer insulation prices and scales the total by roof
' area. Ekonomika reads the project's economics row and estimates the yearly heat loss. It then
' builds a cumulative discounted cost curve whose year 0 is the purchase plus loan cost, splits
' the total into heating, financing and maintenance shares, and can write the curve and a plot
' script. PočátečníTlak sets boundary and air-gap pressures in each inner grid column from
' relative humidity. It fills the rows between them in proportion to diffusion resistance, reading
' and writing the shared Bunka grid and class fields.
Imports System.Data
Imports Strecha.Mess
Imports System.IO
Imports System.Math

Partial Class Hlavni





    'definice investice
    Function Investice(ByVal PlochaStrechy As Double, ByVal _pocetVrstev As Integer) As Object

        Dim InvesticeCelkem As Double = 0.0

        Dim Cena_vrstvy(_pocetVrstev) As Double
        Dim Investice_vrstvy(_pocetVrstev) As Double
        ' Layers are numbered from 1, so index 0 of each array stays unused. Every layer number up
        ' to _pocetVrstev needs a row in dtProjekt_Vrstvy, or index 0 of the empty result fails.
        For CisloVrstvy = 1 To _pocetVrstev
            Investice_vrstvy(CisloVrstvy) = 0.0
            Dim drMaterial_Investice() As DataRow = dtProjekt_Vrstvy.Select("Cislo_Vrstvy= " & CisloVrstvy)

            Dim pk_materialDouble As Double = nlNUM(drMaterial_Investice(0).Item("Fk_Material"))

            Dim pk_materialint As Integer = CType(pk_materialDouble, Integer)

            Dim drMaterial() As DataRow = dtMaterial.Select("pk_material = " & pk_materialint)

            ' The price comes from the project layer row, not from the material row looked up
            ' above.
            Investice_vrstvy(CisloVrstvy) = nlNUM(drMaterial_Investice(0).Item("Cena_Izolace"))
            InvesticeCelkem += Investice_vrstvy(CisloVrstvy)
        Next


        ' Example: layer prices 300 and 200 on an area of 120 give 500 * 120 / 1000 = 60.
        Return InvesticeCelkem * PlochaStrechy / 1000.0
    End Function

    ' Vypočet ekonomiky

    Private Sub Ekonomika()

        ' Only the first row for the project is used; if there is none, every index 0 below fails.
        Dim drProjekt_Ekonomika() As DataRow = dtProjekt_Ekonomika.Select("Fk_Projekt = " & PkProject)

        With Me
            .zivotnost = CType(nlNUM(drProjekt_Ekonomika(0).Item("Zivotnost")), Integer)
        End With

        ' Index 0 holds the initial cost and 1..zivotnost hold the cumulative cost after each
        ' year, hence zivotnost + 1 elements.
        ReDim soucasnaHodnotaNakladu(zivotnost)

        Dim t_int As Double = nlNUM(drProjekt_Ekonomika(0).Item("t_intVzduch"))

        Dim t_ext As Double = nlNUM(drProjekt_Ekonomika(0).Item("t_ext"))

        Dim DelkaTopObdobi As Double = nlNUM(drProjekt_Ekonomika(0).Item("Delka_Otop_Obdobi"))

        ' proc tento blbe prirazeni
        Me.jednotkovaCenaTepla = nlNUM(drProjekt_Ekonomika(0).Item("Cena_Tepla"))
        Me.ucinnostSystemu = nlNUM(drProjekt_Ekonomika(0).Item("Ucinnost"))

        Dim bCenaTepla_MJ As Boolean = (nlNUM(drProjekt_Ekonomika(0).Item("Cena_Tepla_MJ")) <> 0)
        ' A nonzero Cena_Tepla_MJ flag rescales the price by 3.6, the number of MJ in one kWh.
        If bCenaTepla_MJ Then
            jednotkovaCenaTepla *= 3.6
        End If


        ' Percent turned into a fraction, as for Urok, Inflace and Diskont below.
        Dim rocniRustTepla As Double = nlNUM(drProjekt_Ekonomika(0).Item("Rocni_Rust_Tepla")) / 100

        ' Degree-days, e.g. t_int 20, t_ext 4 and 200 days give 16 * 200 = 3200.
        pocetDenostupnu = (t_int - t_ext) * DelkaTopObdobi

        Me.Exterier = nlTXT(drProjekt_Ekonomika(0).Item("Exterier"))
        Dim UverVeVysce, Urok, CeluDobaUveruVRokech, Udrzba, Diskont, inflace, T_Prum_Anual, T_Amp_Anual, LambdaZemina, celkW, Plocha_Strechy, ObvodKce, cRoZemina As Double

        UverVeVysce = nlNUM(CarkaToDot(drProjekt_Ekonomika(0).Item("Uver")))
        Urok = nlNUM(CarkaToDot(drProjekt_Ekonomika(0).Item("Urok"))) / 100.0
        inflace = nlNUM(CarkaToDot(drProjekt_Ekonomika(0).Item("Inflace"))) / 100.0
        CeluDobaUveruVRokech = nlNUM(CarkaToDot(drProjekt_Ekonomika(0).Item("Doba_splatnosti_uveru")))
        Udrzba = nlNUM(CarkaToDot(drProjekt_Ekonomika(0).Item("Udrzba")))
        Diskont = nlNUM(CarkaToDot(drProjekt_Ekonomika(0).Item("Diskont"))) / 100.0
        T_Prum_Anual = CStr(nlNUM(CarkaToDot(drProjekt_Ekonomika(0).Item("T_Prum_Anual"))))
        T_Amp_Anual = CStr(nlNUM(CarkaToDot(drProjekt_Ekonomika(0).Item("T_Amp_Anual"))))
        LambdaZemina = CStr(nlNUM(drProjekt_Ekonomika(0).Item("LambdaZemina")))
        celkW = CStr(nlNUM(drProjekt_Ekonomika(0).Item("celkW")))
        Plocha_Strechy = CStr(nlNUM(drProjekt_Ekonomika(0).Item("Plocha_Strechy")))
        ObvodKce = CStr(nlNUM(drProjekt_Ekonomika(0).Item("ObvodKce")))
        cRoZemina = CStr(nlNUM(drProjekt_Ekonomika(0).Item("cRoZemina")))


        ' For the Msg(325) exterior, the loss is computed through the soil from its conductivity,
        ' the roof area and the perimeter. Every other exterior uses plain degree-days.
        Select Case Me.Exterier
            Case Msg(325) ' podsklepeno
                Dim Rzu, Rg, Rt As Double
                ' Rzu adds celkW to the soil-equivalent term λ(1/U6946 + 0.04). Rg =
                ' 2·area/perimeter, so an area of 100 and a perimeter of 40 give 5.
                Rzu = celkW + LambdaZemina * (1 / U6946 + 0.04)
                Rg = 2 * Plocha_Strechy / ObvodKce
                ' Rt is fixed at zero, so the 0.5 * Rt terms below have no effect.
                Rt = 0.0
                If Rzu < Rg Then
                    UseZeminou = 2 * LambdaZemina / (PI * Rg + Rzu) * Log(PI * Rg / (Rzu + 0.5 * Rt) + 1)
                Else
                    UseZeminou = LambdaZemina / (0.457 * Rg + Rzu + 0.5 * Rt)
                End If

                ' Heating days times (t_int − annual mean) times UseZeminou, minus a seasonal term
                ' scaled by T_Amp_Anual. The factor 24/1000 turns W·days per m² into kWh.
                kWhm2rok = (DelkaTopObdobi * (t_int - T_Prum_Anual) * UseZeminou - (365 / DelkaTopObdobi / PI) * Sin((DelkaTopObdobi * PI / 365.0)) * 0.37 * ObvodKce * LambdaZemina * Log(Math.Sqrt(365 * 24 * 3600 * LambdaZemina / PI / cRoZemina) / Rzu + 1) * T_Amp_Anual) * 24 / 1000
            Case Else
                ' Example: 3200 degree-days with U6946Kor 0.25 give 3200 * 0.25 * 24 / 1000 = 19.2
                ' kWh per m².
                kWhm2rok = pocetDenostupnu * U6946Kor * 24 / 1000
        End Select

        ' Ucinnost is in percent, hence / ucinnostSystemu * 100. Example: 19.2, price 2, area 100
        ' and efficiency 80 give 19.2*2*100/1000/80*100 = 4.8.
        Dim rocniNaklady As Double = kWhm2rok * jednotkovaCenaTepla * Plocha_Strechy / 1000.0 / ucinnostSystemu * 100

        ' Yearly annuity for loan UverVeVysce at rate Urok over CeluDobaUveruVRokech years; e.g.
        ' 1000 at 5% over 2 years gives about 537.8.
        Dim CeluSkutecneZaplaceno As Double = UverVeVysce * Urok * (1 + Urok) ^ CeluDobaUveruVRokech / ((1 + Urok) ^ CeluDobaUveruVRokech - 1)

        ' With no loan the payment is forced to zero; at a zero rate the loan is repaid in equal
        ' parts, so neither leaves 0/0 here.
        If UverVeVysce = 0 Then
            CeluSkutecneZaplaceno = 0
        ElseIf Urok = 0 Then
            CeluSkutecneZaplaceno = UverVeVysce / CeluDobaUveruVRokech
        End If

        ' With v = 1/(1+Diskont), the payment is multiplied by (v^n - 1)/(v - 1)
        ' = 1 + v + ... + v^(n-1). For d = 0.05 and n = 2 that is 1.952. With no discount v = 1,
        ' and the sum is n.
        If Diskont = 0 Then
            CeluSkutecneZaplaceno *= CeluDobaUveruVRokech
        Else
            CeluSkutecneZaplaceno *= ((1 / (1 + Diskont)) ^ CeluDobaUveruVRokech - 1)
            CeluSkutecneZaplaceno /= (1 / (1 + Diskont) - 1)
        End If

        ' Year 0 is the material price less the borrowed part plus the discounted loan payments.
        soucasnaHodnotaNakladu(0) = Investice(Plocha_Strechy, PocetVrstev) - UverVeVysce + CeluSkutecneZaplaceno

        Dim i As Integer
        ' The field is accumulated in the loop, so it is reset on every call.
        Me.soucasnaHodnotaNakladuNaUdrzbu = 0

        For i = 1 To zivotnost

            ' Cumulative: each year adds heat cost grown by rocniRustTepla and maintenance grown
            ' by inflace, both discounted to year 0. The maintenance share sums the same terms.
            Dim udrzbaRoku As Double = Udrzba * ((1 + inflace) / (1 + Diskont)) ^ (i)
            ' Example: rocniNaklady 100 with 3% heat growth and 5% discount adds 100 * 1.03 / 1.05
            ' ≈ 98.1 in year 1.
            soucasnaHodnotaNakladu(i) = soucasnaHodnotaNakladu(i - 1) + rocniNaklady * ((1 + rocniRustTepla) / (1 + Diskont)) ^ (i) + udrzbaRoku
            Me.soucasnaHodnotaNakladuNaUdrzbu += udrzbaRoku
        Next

        ' Financing cost is what the discounted payments exceed the borrowed amount by.
        Me.soucasnaHodnotaNakladuNaFinancovani = CeluSkutecneZaplaceno - UverVeVysce
        ' The final cumulative value is investment − loan + payments + heat + maintenance, so
        ' subtracting the other shares leaves only the discounted heat cost.
        Me.soucasnaHodnotaNakladuNaTeplo = soucasnaHodnotaNakladu(zivotnost) - Investice(Plocha_Strechy, PocetVrstev) - Me.soucasnaHodnotaNakladuNaFinancovani - Me.soucasnaHodnotaNakladuNaUdrzbu


        If Me.ukladatData Then

            ' Static keeps stepGraf between calls; with 1, every year from 0 to zivotnost is
            ' written.
            Static stepGraf As Integer = 1
            Dim pomPole(zivotnost), pomPole2(zivotnost) As Double
            Dim i2 As Integer
            For i2 = 0 To zivotnost Step stepGraf
                If i2 <= zivotnost Then
                    pomPole(i2) = i2
                    pomPole2(i2) = soucasnaHodnotaNakladu(i2)
                Else
                    pomPole(i2) = zivotnost
                    pomPole2(i2) = soucasnaHodnotaNakladu(zivotnost)
                End If

            Next
            DataWrite("# rok uzivani / naklady (rok 0 = naklady na materialy dle ceniku, dalsi roky: + naklady na energii v soucasne hodnote)", pomPole, pomPole2, dataDir & "\Naklady.dat")

            Dim parForm As StreamWriter

            ' save parameters
            parForm = New StreamWriter(dataDir & "\" & projektNameBezDiak & ".txt", True, System.Text.Encoding.GetEncoding("iso-8859-2"))
            parForm.WriteLine()
            parForm.WriteLine()
            parForm.WriteLine("# Ekonomika")
            parForm.WriteLine("set tics out")
            parForm.WriteLine("set ylabel" + Msg(112))
            parForm.WriteLine("set xlabel" + Msg(114))
            parForm.WriteLine("set autoscale")
            parForm.WriteLine("set label 1 '  '")
            parForm.WriteLine("set title" + Msg(113))
            parForm.WriteLine("set key left")
            parForm.WriteLine("set out 'Naklady.png'")
            ' The script reads Naklady.dat and writes Naklady.png relative to its working
            ' directory.
            parForm.WriteLine("plot 'Naklady.dat' title '" & projektName & "'   with lines lw 3")
            parForm.Close()

        End If
    End Sub
    ''' <summary>
    ''' Edge columns, where j or k lies on the grid boundary, are not visited.
    ''' </summary>
    Private Sub PočátečníTlak(ByVal bVlhkostZMinula As Boolean, ByVal bSorpce As Boolean)
        ' Výpočet tlaků par pro okamžik t = 0:  Tlak páry = součinitel po-droby * tlak syté páry
        'Výpočet difuzních odporů podél jednostranného toku

        Dim soucinitel_difuzni_voda, soucinitel_smerem_nahoru_soucet, TlakParyDoleVetranaMezera As Double
        Dim i, j, k, o As Integer
        Dim soucinitel_smerem_dolu_nahoru As Double = 0.0

        For k = 2 To PočetSloupcůZ - 1
            For j = 2 To PočetSloupcůX - 1
                ' Both resistance sums start from half of dy/conductivity of the first and the
                ' last row, the half-cells at the two ends.
                soucinitel_smerem_nahoru_soucet = (dy(PočetŘádků) / Bunka(PočetŘádků, j, k).SoučDifVodivosti + dy(1) / Bunka(1, j, k).SoučDifVodivosti) / 2
                soucinitel_smerem_dolu_nahoru = (dy(PočetŘádků) / Bunka(PočetŘádků, j, k).SoučDifVodivosti + dy(1) / Bunka(1, j, k).SoučDifVodivosti) / 2
                ' o ends as the highest row holding air material 6 or 13, or 0 if the column has
                ' none.
                o = 0
                For i = 1 To PočetŘádků
                    FkMaterial = Bunka(i, j, k).FkMaterial
                    Select Case FkMaterial
                        Case 26, 36
                            'exterier, okap
                            TlakParyNahore = Bunka(i, j, k).TlakSytéPáry * RhNahoře
                            Bunka(i, j, k).TlakPáry = TlakParyNahore
                            tlakRovnovazny_Bunka(i, j, k) = Bunka(i, j, k).TlakPáry
                        Case 25, 35
                            'interier, vikýř
                            TlakParyDole = Bunka(i, j, k).TlakSytéPáry * RhDole
                            Bunka(i, j, k).TlakPáry = TlakParyDole
                            tlakRovnovazny_Bunka(i, j, k) = Bunka(i, j, k).TlakPáry
                        Case 6, 13
                            'vzduch MZK, ostatní vzduchové mezery
                            TlakParyDoleVetranaMezera = Bunka(i, j, k).TlakSytéPáry * RhVetraneMezery
                            Bunka(i, j, k).TlakPáry = TlakParyDoleVetranaMezera
                            tlakRovnovazny_Bunka(i, j, k) = Bunka(i, j, k).TlakPáry

                            o = i
                    End Select

                Next

                ' Rows up to o − PočetŘádkůVzduchMZK feed the upward sum and rows above o feed the
                ' downward one. Boundary rows, air rows and rows with zero conductivity add
                ' nothing.
                For i = 1 To PočetŘádků
                    'definice difuzniho odporu v jednotlivych radcich

                    FkMaterial = Bunka(i, j, k).FkMaterial
                    Select Case FkMaterial
                        Case 6, 13, 25, 26, 35, 36
                        Case Else

                            If i <= (o - PočetŘádkůVzduchMZK) And Bunka(i, j, k).SoučDifVodivosti <> 0 Then
                                soucinitel_smerem_nahoru_soucet += dy(i) / Bunka(i, j, k).SoučDifVodivosti
                            End If

                            If i > o And Bunka(i, j, k).SoučDifVodivosti <> 0 Then
                                soucinitel_smerem_dolu_nahoru += dy(i) / Bunka(i, j, k).SoučDifVodivosti
                            End If
                    End Select
                Next
                ' Each row takes the previous row's pressure plus the flux times both rows'
                ' half-resistances. Rows must therefore run upward from row 2, which starts from
                ' row 1.
                For i = 2 To PočetŘádků - 1

                    FkMaterial = Bunka(i, j, k).FkMaterial
                    Select Case FkMaterial
                        Case 25, 26, 35, 36
                        Case 6, 13
                            'vzduch MZK vzduchových mezer, soucinitel_promenny=0, takže platní střední tlak
                        Case Else
                            ' Example: TlakParyNahore 500, gap 1500 and sum 10 give 100 per
                            ' resistance unit. Half-resistances 1 and 1.5 then raise the row 250
                            ' above the previous one.
                            If i < o Then
                                Dim tlak_paryEnd As Double = TlakParyDole
                                If o <> 0 Then
                                    tlak_paryEnd = TlakParyDoleVetranaMezera
                                End If

                                soucinitel_difuzni_voda = (tlak_paryEnd - TlakParyNahore) / soucinitel_smerem_nahoru_soucet
                                Bunka(i, j, k).TlakPáry = soucinitel_difuzni_voda * ((dy(i - 1) / Bunka(i - 1, j, k).SoučDifVodivosti) / 2.0 + (dy(i) / Bunka(i, j, k).SoučDifVodivosti) / 2.0) + Bunka(i - 1, j, k).TlakPáry
                            End If

                            ' With no air gap (o = 0), every row comes here and the profile runs
                            ' from TlakParyNahore to TlakParyDole over the downward sum.
                            ' Otherwise, rows from o upward run from the gap pressure to
                            ' TlakParyDole.
                            If i >= o Then
                                Dim tlak_paryEnd As Double = TlakParyNahore
                                If o <> 0 Then
                                    tlak_paryEnd = TlakParyDoleVetranaMezera
                                End If
                                soucinitel_difuzni_voda = (TlakParyDole - tlak_paryEnd) / soucinitel_smerem_dolu_nahoru
                                Bunka(i, j, k).TlakPáry = soucinitel_difuzni_voda * ((dy(i - 1) / Bunka(i - 1, j, k).SoučDifVodivosti) / 2.0 + (dy(i) / Bunka(i, j, k).SoučDifVodivosti) / 2.0) + Bunka(i - 1, j, k).TlakPáry
                            End If
                    End Select

                    ' Called for every inner row after its pressure is set, boundary and air rows
                    ' included.
                    RevizeTlakuPary(i, j, k, bSorpce, bVlhkostZMinula)
                Next

            Next
        Next

    End Sub


End Class
