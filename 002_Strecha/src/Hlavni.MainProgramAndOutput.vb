Imports System.IO
Imports System.Threading

Partial Friend Class Hlavni

    ''' <summary>
    ''' Loads the project's tables and runs the calculation: U with the economics, the surface
    ''' temperatures, then the moisture balances the project asks for (the design balance always
    ''' with the other two, because they start from its grid), and at last gnuplot on the project's
    ''' script in dataDir. With onlyInputs it only loads what Investice needs. A pre-calculation
    ''' works with larger tolerances, so the grids stay coarser.
    ''' </summary>
    Public Sub HlavníProgram(ByVal exportXL As Boolean, ByVal pkProject As String, ByVal preCalc As Boolean, ByVal fm As frmOptions, ByVal parent As frmProject, ByVal n As Integer, ByVal onlyInputs As Boolean)
        Dim drVypocet As DataRow
        Dim bilance13788, bilance730540, bilanceNavrhove As Boolean

        Try
            Me.PkProject = pkProject
            Me.exportXL = exportXL
            Me.fm = fm
            Me.myparent = parent

            'data pro investici
            ClassShared.ADO.GetDataTable("SELECT * FROM Material", dtMaterial)
            dtProjekt_Vrstvy = ClassShared.GetDataTable("SELECT * FROM Projekt_Vrstvy WHERE Fk_projekt = ? ORDER BY Cislo_Vrstvy", pkProject)
            If onlyInputs Then Exit Sub
            ' The same name and transliteration as the form uses for dataDir and the script file.
            projektName = parent.txtProjektName.Text
            projektNameBezDiak = MyMath.Holic(projektName, "áäčďéěíĺžňóô öŕšťúů üýřžÁÄČĎÉĚÍĹźŇÓÔ ÖŔŠŤÚŮ ÜÝŘŽ", "aacdeeilznoo_orstuu_uyrzAACDEEILLNOO_ORSTUU_UYRZ", False)
            ' Ini starts this run's log before a refusal, so that no other run's log is shown.
            Ini()
            If dtProjekt_Vrstvy.Rows.Count = 0 Then
                mboxEx(Mess.Messages.msg(192) & "1")      'Není definována vrstva č.
                chybaVZadavaniHodnot = True
                Exit Sub
            End If

            'okrajové podmínky a ekonomika
            dtKlima_Vypocet = ClassShared.GetDataTable("SELECT * FROM Klima_Vypocet WHERE Fk_Projekt = ?", pkProject)
            dtKlima_VypoctoveHodnoty = ClassShared.GetDataTable("SELECT * FROM Klima_VypoctoveHodnoty WHERE Fk_Projekt = ?", pkProject)
            dtKlima13788 = ClassShared.GetDataTable("SELECT * FROM Klima13788 WHERE Fk_Projekt = ?", pkProject)
            dtKlima730540 = ClassShared.GetDataTable("SELECT * FROM Klima730540 WHERE Fk_Projekt = ?", pkProject)
            dtProjekt_Ekonomika = ClassShared.GetDataTable("SELECT * FROM Projekt_Ekonomika WHERE Fk_Projekt = ?", pkProject)
            If dtKlima_VypoctoveHodnoty.Rows.Count = 0 Then
                mboxEx(Mess.Messages.msg(11))      'Nejprve definujte návrhové okrajové podmínky!
                chybaVZadavaniHodnot = True
                Exit Sub
            End If

            ' The engine reads this project's row as Rows(0) (VypocetVlhkosti, KlimatickyCyklus13788).
            drVypocet = dtKlima_Vypocet.Rows(0)
            bilance13788 = nlBOOL(drVypocet("Bilance13788"))
            bilance730540 = nlBOOL(drVypocet("Bilance730540"))
            bilanceNavrhove = nlBOOL(drVypocet("BilanceOkraj")) Or bilance13788 Or bilance730540
            bSorpce = nlBOOL(drVypocet("Je_Sorpce"))
            typKce = CInt(nlNUM(drVypocet("Typ_Kce")))

            ' PřepočetVlhkosti looks for the wettest cell (matKondenzaceNavrhove) only with this set.
            vypocetProVypoctoveHodnoty = bilanceNavrhove

            'nejistoty: U ve W/m2K, teplota povrchu v K, kondenzace v kg/m2 za 30 dní
            ' Tighter U tolerances do not help: the heat iteration then runs thousands of steps and
            ' U wanders away (0.001 gave U 4 % higher and almost no condensation where Glaser's
            ' method gives some).
            If preCalc Then
                nejistotaU = 0.03 : nejistotaTmin = 0.5 : nejistotaKondenzace = 0.03
            Else
                nejistotaU = 0.01 : nejistotaTmin = 0.1 : nejistotaKondenzace = 0.01
            End If

            ' 10 for U, 10 for the surface temperatures, 10 per ČSN 730540 period, 120 per 13788 year.
            progressBar1Value = 0
            progressBar1Maximum = 20
            If bilance730540 Then progressBar1Maximum += 10 * dtKlima730540.Rows.Count
            If bilance13788 Then progressBar1Maximum += 120

            If preCalc Then
                rtbReport.Text &= vbNewLine & Mess.Messages.msg(186) & projektName & "'" & vbNewLine & vbNewLine      'Orientační výpočet projektu
            Else
                rtbReport.Text &= vbNewLine & Mess.Messages.msg(187) & projektName & "'" & vbNewLine & vbNewLine      'Výpočet projektu
            End If

            VypocetU()
            If chybaVZadavaniHodnot Then Exit Sub

            VypocetPovrchTeplot()
            If chybaVZadavaniHodnot Then Exit Sub

            If bilanceNavrhove Then
                VypocetVlhkosti(bilance13788, bilance730540, bilanceNavrhove)
                If chybaVZadavaniHodnot Then Exit Sub
            End If

            If ukladatData Then SpustGnuplot()

            rtbReport.Text &= vbNewLine & Mess.Messages.msg(188)      'Hotovo!

        Catch ex As ThreadAbortException
            ' Zastav výpočet: the form aborts this thread.
        Catch ex As Exception
            chybaVZadavaniHodnot = True
            gShowError(ex, "HlavníProgram")
        End Try
    End Sub

    ''' <summary>
    ''' Runs gnuplot on the project's script in dataDir, whose data and pictures are named without
    ''' a path. gnuplot stops at the script's first error, so a failed run is reported.
    ''' </summary>
    Private Sub SpustGnuplot()
        Try
            Dim oProcess As New Process()
            oProcess.StartInfo.FileName = frmOptions.MySettings.gnuplotExeFilePath
            oProcess.StartInfo.Arguments = """" & projektNameBezDiak & ".txt"""
            oProcess.StartInfo.WorkingDirectory = dataDir.Replace("\", "/")
            oProcess.StartInfo.UseShellExecute = False
            oProcess.StartInfo.CreateNoWindow = True
            oProcess.Start()
            oProcess.WaitForExit()
            If oProcess.ExitCode <> 0 Then rtbReport.Text &= vbNewLine & Mess.Messages.msg(189)      'Proces tvorby grafů selhal
            oProcess.Close()
        Catch ex As ThreadAbortException
        Catch ex As Exception
            rtbReport.Text &= vbNewLine & Mess.Messages.msg(189) & " " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Appends month i's temperature and relative humidity sections (TeplotaRez{i}, RhRez{i})
    ''' to the project's script, after the settings of gnuplotHlavickaTaT. The section is the last
    ''' inner Z slice, as for the moisture sections of gnuplot13788; the edge columns repeat their
    ''' neighbours.
    ''' </summary>
    Private Sub gnuplot13788TaT(ByVal i As Integer)
        Try
            Dim rMaxX, rMinY, rMaxOsa As String
            Dim TeplotaRez(,), RhRez(,) As Double
            Dim j, k, h As Integer

            h = PočetSloupcůZ - 1
            ReDim TeplotaRez(PočetSloupcůX, PočetŘádků)
            ReDim RhRez(PočetSloupcůX, PočetŘádků)
            For j = 1 To PočetŘádků
                For k = 2 To PočetSloupcůX - 1
                    TeplotaRez(k, j) = Bunka(j, k, h).Teplota
                    RhRez(k, j) = 100 * Bunka(j, k, h).TlakPáry / Bunka(j, k, h).TlakSytéPáry
                Next
                TeplotaRez(1, j) = TeplotaRez(2, j)
                TeplotaRez(PočetSloupcůX, j) = TeplotaRez(PočetSloupcůX - 1, j)
                RhRez(1, j) = RhRez(2, j)
                RhRez(PočetSloupcůX, j) = RhRez(PočetSloupcůX - 1, j)
            Next

            DataWrite("#sloupce: x-vzdalenost od osy krokve | y-vzdalenost od horniho povrchu konstrukce | teplota v rezu konstrukci (C)", X, Y, TeplotaRez, dataDir & "\TeplotaRez" & i & ".dat", False)
            DataWrite("#sloupce: x-vzdalenost od osy krokve | y-vzdalenost od horniho povrchu konstrukce | relativni vlhkost v rezu konstrukci (%)", X, Y, RhRez, dataDir & "\RhRez" & i & ".dat", False)

            ' Same axes as the moisture sections (gnuplot13788).
            rMinY = CStr(1000 * Y(Y.Length - 2, 0) - 11).Replace(",", ".")
            rMaxX = CStr(Math.Round(1000 * MyMath.MaxPole(X, Double.PositiveInfinity))).Replace(",", ".")
            rMaxOsa = CStr(Math.Max(Math.Abs(1000 * Y(Y.Length - 2, 0) + 11), Math.Abs(1000 * MyMath.MaxPole(X, Double.PositiveInfinity)))).Replace(",", ".")

            Dim sw As New StreamWriter(dataDir & "\" & projektNameBezDiak & ".txt", True, System.Text.Encoding.GetEncoding("iso-8859-2"))
            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("# Teplota a Rh v řezu dle EN ISO 13788, měsíc " & i)
            If realMeasure Then
                sw.WriteLine("set xrange [-" & rMaxOsa & ":" & rMaxOsa & "]")
                sw.WriteLine("set yrange [-" & rMaxOsa & ":" & rMaxOsa & "]")
            Else
                sw.WriteLine("set xrange [-" & rMaxX & ":" & rMaxX & "]")
                sw.WriteLine("set yrange [" & rMinY & ":10]")
            End If
            sw.WriteLine("set zrange [*:*]")
            sw.WriteLine("set cbrange [*:*]")

            sw.WriteLine("set zlabel 'teplota (°C)'")
            sw.WriteLine("set title " + Mess.Messages.msg(266) & MyMath.MesicName(i, 2) & "'")
            sw.WriteLine("set palette rgbformulae 30,31,32")
            sw.WriteLine("set out 'TeplotaRez" & i & ".png'")
            Select Case graph
                Case "3D"
                    sw.WriteLine("splot 'TeplotaRez" & i & ".dat'")
                Case "contour"
                    sw.WriteLine("splot 'TeplotaRez" & i & ".dat' with line palette lw 3")
            End Select

            sw.WriteLine()
            sw.WriteLine("set zlabel 'Rh (%)'")
            sw.WriteLine("set title " + Mess.Messages.msg(267) & MyMath.MesicName(i, 2) & "'")
            sw.WriteLine("set palette rgbformulae -30,-31,-32")
            sw.WriteLine("set out 'RhRez" & i & ".png'")
            Select Case graph
                Case "3D"
                    sw.WriteLine("splot 'RhRez" & i & ".dat'")
                Case "contour"
                    sw.WriteLine("splot 'RhRez" & i & ".dat' with line palette lw 3")
            End Select
            sw.Close()

        Catch ex As ThreadAbortException
        Catch ex As Exception
            SVC.gShowError(ex, "gnuplot13788TaT")
        End Try
    End Sub

    ''' <summary>
    ''' Hands the cell state to the Excel sections (Excel_RezyKolmoNaLatě), saved as
    ''' dataDir\Rezy{i}.xls: i is the month, 0 and 14 the design run, 13 the end of the 13788 run.
    ''' With flag the state is an intermediate one (the sorption pre-pass of the month, the
    ''' design run's second export) and the file is Rezy{i}_mezistav.xls.
    ''' </summary>
    Private Sub Excel_Export(ByVal i As Integer, ByVal flag As Boolean)
        Try
            If flag Then
                Excel_RezyKolmoNaLatě(dataDir & "\Rezy" & i & "_mezistav.xls")
            Else
                Excel_RezyKolmoNaLatě(dataDir & "\Rezy" & i & ".xls")
            End If
        Catch ex As ThreadAbortException
        Catch ex As Exception
            ' Without Excel (CreateObject fails) the run goes on without the export.
            rtbReport.Text &= vbNewLine & "Export do Excelu selhal: " & ex.Message & vbNewLine
        End Try
    End Sub

End Class
