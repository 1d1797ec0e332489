' Runs the surface-temperature and moisture calculations for a project and exports the temperature
' results as gnuplot input. Ini copies the user's display and saving options into shared fields
' (graph, pocetIzocar, realMeasure, ukladatData, dataDir), and VypocetPovrchTeplot reads them to
' decide whether and how to write plots. Both calculation routines choose 2D or 3D from the
' climate table, build the construction with SkladbaKonstrukce, set grid steps and run the climate
' cycle. They return early whenever chybaVZadavaniHodnot is set after a step. The DataWrite
' overloads write whitespace-separated text with dots as decimal separators, and the grid overload
' mirrors the field about x = 0.
Imports System.IO
Imports System.Text

Partial Class Hlavni

    ''' <summary>
    ''' Reports U and R and runs a single-month temperature cycle. If saving is on, it appends
    ''' gnuplot commands for three plots to the project's script (surface temperature, surface Rh,
    ''' and a layout of rafters and battens) and writes their .dat files.
    ''' </summary>
    Private Sub VypocetPovrchTeplot()
        Dim i, j, ii As Integer, t1, t2 As Long, strDataFull As String, strDataFullZ As String, dr() As DataRow
        Dim dataFileName, strXmin, strZmin As String, sw As StreamWriter, strXmax, strZmax As String

        InfoMess = ""
        rtbReport.Text &= Mess.msg(237) & vbNewLine          'Výpočet povrchových teplot.
        ' R is the reciprocal of U, e.g. U = 0.25 W/m2K gives R = 4 Km2/W; both are rounded to
        ' three decimals only for display.
        rtbReport.Text &= "   U = " & Math.Round(U6946, 3) & " (W/m2K)          R = " & Math.Round(1 / U6946, 3) & " (Km2/W)" & vbNewLine & vbNewLine



        If Exterier = Mess.msg(325) Then
            rtbReport.Text &= vbNewLine & "Se započtením vlivu zeminy:" & vbNewLine & "U  = " & Math.Round(UseZeminou, 3) & " (W/m2K)          R = " & Math.Round(1 / UseZeminou, 3) & " (Km2/W)" & vbNewLine & vbNewLine
        End If
        progressBar1Value += 10

        strDimenzeVypoctu = "2D"
        dr = dtKlima_Vypocet.Select("Fk_projekt = " & PkProject)
        ' Only the first row for the project decides the dimension.
        If dr(0)("Teplota3D") Then strDimenzeVypoctu = "3D"

        SkladbaKonstrukce(True)

        If chybaVZadavaniHodnot Then Exit Sub

        ' Grid settings for this run; VypocetVlhkosti sets its own, so each routine sets them
        ' before calling KlimatickyCyklus.
        sitX = 4 : sitY = 3 : sitZ = 2

        t2 = MyMath.time()

        KlimatickyCyklus(False, False, False, True, False, True, 1, 1)

        t1 = MyMath.time()

        ' The shared grid counters are overwritten by later runs, so copies are kept under
        ' temperature-specific names.
        pocetBunekSiteT = pocetBunekSite
        PočetSloupcůZTeploty = PočetSloupcůZ
        PočetSloupcůXTeploty = PočetSloupcůX
        PočetSloupcůXKrokveTeploty = PočetSloupcůXKrokve
        PočetSloupcůZLatěTeploty = PočetSloupcůZLatě

        If chybaVZadavaniHodnot Then Exit Sub

        If ukladatData Then


            Dim p As Integer

            ' Appends to the project's script (second argument True) in Central European encoding,
            ' so Czech labels keep their diacritics.
            sw = New StreamWriter(dataDir & "\" & projektNameBezDiak & ".txt", True, System.Text.Encoding.GetEncoding("iso-8859-2"))


            p = 0
            If (bJsouLate And strDimenzeVypoctu = "3D") Or (bJsouKrokve) Then p = 1

            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("# teplota vnitřního povrchu")
            sw.WriteLine("set format x '%g    '")
            sw.WriteLine("set format y '%g    '")
            ' Coordinates are multiplied by 1000 to match the 'mm' axis labels, and commas are
            ' replaced because the current culture may format decimals with a comma, which gnuplot
            ' would not parse.
            strZmin = CStr(1000 * Z(Z.Length - 2, 0)).Replace(",", ".")
            strDataFull = CStr(Math.Round(1000 * MyMath.MaxPole(X, Double.PositiveInfinity))).Replace(",", ".")
            strDataFullZ = CStr(Math.Max(Math.Abs(1000 * Z(Z.Length - 2, 0)), Math.Abs(1000 * MyMath.MaxPole(X, Double.PositiveInfinity)))).Replace(",", ".")

            ' With real scale both axes get the same symmetric range, taken from the larger
            ' extent, so the plot is not stretched. Otherwise x spans the mirrored width and y
            ' runs from 0 to the z extent.
            If realMeasure Then
                sw.WriteLine("set xrange [-" & strDataFullZ & ":" & strDataFullZ & "]")
                sw.WriteLine("set yrange [-" & strDataFullZ & ":" & strDataFullZ & "]")
            Else
                sw.WriteLine("set xrange [-" & strDataFull & ":" & strDataFull & "]")
                sw.WriteLine("set yrange [0:" & strZmin & "]")
            End If

            ' Pads the range by 0.1 and rounds to one decimal, e.g. min 12.34 and max 15.67 give
            ' [12.2:15.8]. The colour bar uses the same range, so colours match heights.
            sw.WriteLine("set zrange [" & CStr(Math.Round(minTeplotaPovrchu_Navrhove - 0.1, 1)).Replace(",", ".") & ":" & CStr(Math.Round(maxTeplotaPovrchu_Navrhove + 0.1, 1)).Replace(",", ".") & "]")
            sw.WriteLine("set cbrange [" & CStr(Math.Round(minTeplotaPovrchu_Navrhove - 0.1, 1)).Replace(",", ".") & ":" & CStr(Math.Round(maxTeplotaPovrchu_Navrhove + 0.1, 1)).Replace(",", ".") & "]")
            sw.WriteLine("set border 4095")
            sw.WriteLine("set ticslevel 0")
            sw.WriteLine("set palette rgbformulae 30,31,32")
            sw.WriteLine("set view 50,310")
            sw.WriteLine("unset surface")
            sw.WriteLine("set style line 100 lt 6 lw 0.5")
            sw.WriteLine("set xlabel 'x (mm)'")
            sw.WriteLine("set zlabel 'teplota (°C)'")
            sw.WriteLine("set label 1 " + Mess.msg(239) & projektName & "'")
            sw.WriteLine("set title" + Mess.msg(238))

            strDataFullZ = "#sloupce: x-vzdalenost od osy krokve | z-vzdalenost od osy late | povrchova teplota"
            ' Must be written before the array is overwritten with the layout codes further down.
            DataWrite(strDataFullZ, X, Z, PovrchTeplota, dataDir & "\PovrchTeplota.dat", False)

            sw.WriteLine("set ylabel 'z (mm)'")
            sw.WriteLine("set out 'PovrchTeplota.png'")

            ' graph comes from Ini: "3D" draws a filled pm3d surface, and "contour" draws
            ' pocetIzocar isolines coloured by the palette.
            Select Case graph
                Case "3D"
                    sw.WriteLine("set colorbox")
                    sw.WriteLine("set pm3d solid hidden3d 100")
                    sw.WriteLine("splot 'PovrchTeplota.dat'")
                Case "contour"
                    sw.WriteLine("unset colorbox")
                    sw.WriteLine("set contour base")
                    sw.WriteLine("set cntrparam bspline")
                    sw.WriteLine("set cntrparam levels auto " & pocetIzocar)
                    sw.WriteLine("show contour")
                    sw.WriteLine("splot 'PovrchTeplota.dat' with line palette lw 3")
            End Select

            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("# Rh vnitřního povrchu")
            sw.WriteLine("set format x '%g    '")
            sw.WriteLine("set format y '%g    '")
            ' The Rh range is padded by one percent and rounded to whole numbers, e.g. 45.3 to
            ' 78.6 gives [44:80].
            sw.WriteLine("set zrange [" & CStr(Math.Round(minRhPovrchu_Navrhove - 1)).Replace(",", ".") & ":" & CStr(Math.Round(maxRhPovrchu_Navrhove + 1)).Replace(",", ".") & "]")
            sw.WriteLine("set cbrange [" & CStr(Math.Round(minRhPovrchu_Navrhove - 1)).Replace(",", ".") & ":" & CStr(Math.Round(maxRhPovrchu_Navrhove + 1)).Replace(",", ".") & "]")
            sw.WriteLine("set border 4095")
            sw.WriteLine("set ticslevel 0")
            sw.WriteLine("set view 50,310")
            sw.WriteLine("unset surface")
            sw.WriteLine("set style line 100 lt 6 lw 0.5")
            sw.WriteLine("set xlabel 'x (mm)'")
            sw.WriteLine("set zlabel 'Rh (%)'")
            sw.WriteLine("set label 1 " + Mess.msg(239) + projektName & "'")
            sw.WriteLine("set title " + Mess.msg(240))
            sw.WriteLine("set palette rgbformulae -30,-31,-32")

            strDataFullZ = "#sloupce: x-vzdalenost od osy krokve | z-vzdalenost od osy late | povrchova Rh"
            DataWrite(strDataFullZ, X, Z, PovrchRh, dataDir & "\PovrchRh.dat", False)


            sw.WriteLine("set ylabel 'z (mm)'")
            sw.WriteLine("set out 'PovrchRh.png'")

            Select Case graph
                Case "3D"
                    sw.WriteLine("splot 'PovrchRh.dat'")
                Case "contour"
                    sw.WriteLine("splot 'PovrchRh.dat' with line palette lw 3")
            End Select

            sw.WriteLine("unset contour")

            ' The temperature array is reused as a code grid: 0 for plain surface, 5 for the
            ' batten zone and 10 for the rafter zone, matching the palette stops written below.
            Array.Clear(PovrchTeplota, 0, PovrchTeplota.Length)

            For j = 0 To PočetSloupcůZ
                For i = 0 To PočetSloupcůX
                    PovrchTeplota(i, j) = 0
                    ' Rafter codes are set after batten codes, so a cell in both zones ends as 10;
                    ' e.g. i = 0, j = 0 with rafters and 3D battens gives 10. Battens count only
                    ' in 3D.
                    If (bJsouLate And strDimenzeVypoctu = "3D") And (j <= PočetSloupcůZLatě + 1) Then PovrchTeplota(i, j) = 5
                    If (bJsouKrokve) And (i <= PočetSloupcůXKrokve + 1) Then PovrchTeplota(i, j) = 10
                Next
            Next

            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("# schéma vnitřního povrchu")

            sw.WriteLine("set zrange [*:*]")
            sw.WriteLine("set cbrange [*:*]")
            sw.WriteLine("set label 2 at screen 0.02, 0.85")
            sw.WriteLine("set label 3 at screen 0.02, 0.8")

            If (bJsouLate And strDimenzeVypoctu = "3D") Or (bJsouKrokve) Then
                sw.WriteLine("set palette defined ( 0 'white',5  'yellow', 10  'brown')")
                sw.WriteLine("set title " + Mess.msg(241))

                DataWrite("#data pro schema vnitrního povrchu", X, Z, PovrchTeplota, dataDir & "\PovrchTeplotaSchema.dat", False)

                If (bJsouLate And strDimenzeVypoctu = "3D") Then sw.WriteLine("set label 3 " + Mess.msg(242))      'nosníky
                If (bJsouKrokve) Then sw.WriteLine("set label 2 " + Mess.msg(243))      'krokve
            Else
                ' With no rafters or battens every code is 0, so randomize adds small noise to the
                ' values. The palette is yellow at every stop, so the plot stays one colour.
                DataWrite("#data pro schema vnitrního povrchu", X, Z, PovrchTeplota, dataDir & "\PovrchTeplotaSchema.dat", True)
                sw.WriteLine("set palette defined ( 0 'yellow',5  'yellow', 10  'yellow')")
                sw.WriteLine("set title " + Mess.msg(244))
            End If
            sw.WriteLine("unset colorbox")
            sw.WriteLine("set pm3d at b")
            sw.WriteLine("set out 'PovrchTeplotaSchema.png'")
            sw.WriteLine("splot 'PovrchTeplotaSchema.dat'")
            ' Labels 2 and 3 are removed so they do not carry over to later plots in the same
            ' script.
            sw.WriteLine("unset label 2")
            sw.WriteLine("unset label 3")

            sw.Close()

        End If
    End Sub


    ''' <summary>
    ''' Copies the options dialog settings into the fields used when plotting. zobrazeni 0 selects
    ''' the 3D surface and any other value selects the contour view. pocetIzocar is updated only in
    ''' contour mode, where it is used.
    ''' </summary>
    Public Sub Ini()

        rtbReport.Text = Mess.msg(122)      'Výpočet teploty a vlhkosti.



        If frmOptions.MySettings.zobrazeni = 0 Then
            graph = "3D"

        Else
            graph = "contour"
            pocetIzocar = frmOptions.MySettings.pocetIzocar
        End If

        If frmOptions.MySettings.realneMeritko Then
            realMeasure = True
        Else
            realMeasure = False
        End If

        ' Saving is off for ukladat values 1 and 3 and on for every other value.
        If frmOptions.MySettings.ukladat = 1 Or frmOptions.MySettings.ukladat = 3 Then
            ukladatData = False
        Else
            ukladatData = True
        End If

        ' VypocetPovrchTeplot writes the script and .dat files into this folder.
        dataDir = frmOptions.MySettings.WorkingDir & "\" & projektName


    End Sub


    ''' <summary>
    ''' Writes one "index value" line per element, with the index shifted by prvniHodnota; e.g.
    ''' prvniHodnota 1 and Y = {2.5, 3} give "1 2.5" and "2 3". The file is overwritten, and any
    ''' exception goes to gShowError and is not rethrown.
    ''' </summary>
    Public Sub DataWrite(ByVal header As String, ByVal prvniHodnota As Integer, ByVal Y() As Double, ByVal datafile As String)
        Dim sw As StreamWriter, i As Integer
        Try

            sw = New StreamWriter(datafile)

            sw.WriteLine(header)

            For i = 0 To Y.Length - 1
                sw.WriteLine((i + prvniHodnota).ToString.Replace(",", ".") & " " & Y(i).ToString.Replace(",", "."))
            Next

            sw.WriteLine()

            sw.Close()

        Catch ex As Exception
            gShowError(ex, "DataWrite")
        End Try
    End Sub
    ''' <summary>
    ''' Pairs X(i) with Y(i). The loop is driven by X, so Y needs at least as many elements.
    ''' </summary>
    Public Sub DataWrite(ByVal header As String, ByVal X() As Double, ByVal Y() As Double, ByVal datafile As String)
        Dim sw As StreamWriter, i As Integer
        Try

            sw = New StreamWriter(datafile)

            sw.WriteLine(header)

            For i = 0 To X.Length - 1
                sw.WriteLine(X(i).ToString.Replace(",", ".") & " " & Y(i).ToString.Replace(",", "."))
            Next

            sw.WriteLine()

            sw.Close()

        Catch ex As Exception
            gShowError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Writes one block per Y row, separated by blank lines, which is the layout gnuplot's splot
    ''' and pm3d read as a grid. Each block mirrors the profile: first x runs from the far end down
    ''' to the second point with x negated, then through all points from x = 0 upward, so x = 0
    ''' appears once. Coordinates come from X(0, k-1) and Y(j-1, 0) while values come from Z(k, j),
    ''' so value indices are one higher than coordinate indices.
    ''' </summary>
    Public Sub DataWrite(ByVal header As String, ByVal X(,) As Double, ByVal Y(,) As Double, ByVal Z(,) As Double, ByVal datafile As String, ByVal randomize As Boolean)
        Dim sw As StreamWriter, j, k As Integer

        Try

            sw = New StreamWriter(datafile)

            sw.WriteLine(header)

            For j = 1 To Y.Length
                k = X.Length

                Do While k >= 2
                    ' randomize adds up to 0.01 to Z in place, changing the caller's array.
                    If randomize Then Z(k, j) += MyMath.Rnd.NextDouble * 0.01
                    sw.WriteLine(Math.Round(-1000 * X(0, k - 1), 3).ToString.Replace(",", ".") & " " & Math.Round(1000 * Y(j - 1, 0), 3).ToString.Replace(",", ".") & "  " & Math.Round(Z(k, j), 3).ToString.Replace(",", "."))
                    k -= 1
                Loop

                For k = 1 To X.Length
                    If randomize Then Z(k, j) += MyMath.Rnd.NextDouble * 0.01
                    sw.WriteLine(Math.Round(1000 * X(0, k - 1), 3).ToString.Replace(",", ".") & " " & Math.Round(1000 * Y(j - 1, 0), 3).ToString.Replace(",", ".") & "  " & Math.Round(Z(k, j), 3).ToString.Replace(",", "."))
                Next
                sw.WriteLine()
            Next

            sw.Close()

        Catch ex As Exception
            gShowError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Runs up to three moisture assessments chosen by the flags, in a fixed order: design values
    ''' for month 1, ČSN 73 0540 over the project's climate periods, and EN ISO 13788 over a year.
    ''' An input error stops the remaining runs.
    ''' </summary>
    Private Sub VypocetVlhkosti(ByVal vypocetDleEN_ISO13788 As Boolean, ByVal vypocetDleCSN730540 As Boolean, ByVal vypocetProVypoctovéHodnoty As Boolean)
        Dim dr() As DataRow, t1, t2, t3, t33, t11, t22 As Long

        strDimenzeVypoctu = "2D"
        ' Unlike the temperature run, the dimension comes from the table's first row without
        ' filtering by project.
        If dtKlima_Vypocet.Rows(0)("BilanceOkraj3D") Then strDimenzeVypoctu = "3D"

        SkladbaKonstrukce(True)

        If chybaVZadavaniHodnot Then Exit Sub

        sitX = 2 : sitY = 8 : sitZ = 1

        If vypocetProVypoctovéHodnoty Then
            prvniMesicVypoctu = 1 : posledniMesicVypoctu = 1

            t11 = MyMath.time()

            KlimatickyCyklus(True, False, False, True, False, False, prvniMesicVypoctu, posledniMesicVypoctu)

            t1 = MyMath.time()
            pocetBunekSiteVlh = pocetBunekSite
            If chybaVZadavaniHodnot Then Exit Sub

            InfoMess = ""

            ' Reports the daily condensation from the design-value run, rounded to four decimals.
            rtbReport.Text &= Mess.msg(252) & Math.Round(kondenzaceZaDenVypoctoveHodnoty, 4) & " (kg/den m2)" & vbCrLf

        End If


        If vypocetDleCSN730540 Then


            prvniMesicVypoctu = 1
            dr = dtKlima730540.Select("Fk_projekt=" & PkProject)
            ' There is one period per climate row of the project, e.g. four rows give months 1 to
            ' 4.
            posledniObdobiVypoctu = prvniMesicVypoctu + dr.Length - 1
            posledniMesicVypoctu = posledniObdobiVypoctu

            ' The counters are reset so they reflect only this run.
            chybaKondenzace730540 = 0
            chybaPotencialuOdparu730540 = 0


            t22 = MyMath.time()

            KlimatickyCyklus(True, False, True, False, False, False, prvniMesicVypoctu, posledniMesicVypoctu)

            t2 = MyMath.time()

            If chybaVZadavaniHodnot Then Exit Sub

        End If


        If vypocetDleEN_ISO13788 Then

            bRedistribuce = False


            ' Starts in October; Modulo wraps 10 + 11 to 9, so the run covers October to
            ' September.
            prvniMesicVypoctu = 10 : posledniMesicVypoctu = MyMath.Modulo(prvniMesicVypoctu + 11, 12)

            t33 = MyMath.time()

            KlimatickyCyklus13788(True, True, False, False, False, prvniMesicVypoctu, posledniMesicVypoctu)

            t3 = MyMath.time()

            If chybaVZadavaniHodnot Then Exit Sub

        End If


        ' Reached only when no run stopped on an input error. Keeps the shared column count under
        ' a moisture-specific name.
        PočetSloupcůZVlhkost = PočetSloupcůZ

    End Sub


End Class
