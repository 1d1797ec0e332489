Imports System.Text.RegularExpressions
Imports Strecha.Mess

''' <summary>
''' The economics inputs, the calculation (approximate and full, stopped, refused), the
''' protocol, the results, the economics chart and the Excel export, through the buttons and menus
''' the user has, on a small roof of plain layers whose U value is known by hand.
''' </summary>
Public Class CalculationTests

    ' 15 mm OSB, 100 mm EPS and 12,5 mm plasterboard between the wizard's Rse 0,04 and Rsi 0,10:
    ' one-dimensional, so with the materials' λ U = 1 / (Rse + Σ d/λ + Rsi) = 0,3317 W/m2K.
    Private Shared ReadOnly UByHand As Double = 1 / (0.04 + 0.015 / 0.13 + 0.1 / 0.037 + 0.0125 / 0.22 + 0.1)

    ''' <summary>No error report came up (the program's and DBE's both show the source).</summary>
    Private Shared Sub NoErrorReported()
        Assert.DoesNotContain(Program.Messages, Function(m) m.Contains("Source: "))
    End Sub

    ''' <summary>The project's folder of results in the working folder.</summary>
    Private Shared Function Folder(ByVal name As String) As String
        Return Path.Combine(frmOptions.MySettings.WorkingDir.Replace("\", "/"), name)
    End Function

    ''' <summary>
    ''' A saved sloping roof, top down: OSB, EPS (100 mm unless given), plasterboard, entered by their
    ''' materials and thicknesses with the price typed into its cell, under the climate of Praha. The
    ''' protocol is kept, not opened.
    ''' </summary>
    Private Shared Function Roof(ByVal p As Program, ByVal name As String, Optional ByVal eps As String = "100") As frmProject
        frmOptions.MySettings.OpenProtokol = False
        Dim f = p.Project()
        f.cboTypKonstrukce.SelectedIndex = 0
        Dim vrstvy(,) As String = {{"OSB deska", "15", "200"}, {"Pěnový polystyren EPS 100", eps, "150"}, {"Sádrokartonová deska", "12,5", "100"}}
        For i As Integer = 0 To 2
            Program.AddLayer(f, vrstvy(i, 0), vrstvy(i, 1))
            f.grd.ActiveRow.Cells("Cena_Izolace").Value = vrstvy(i, 2)
        Next
        Program.Climate(f, "Praha")
        f.txtProjektName.Text = name
        f.btnSaveKlima.PerformClick()
        Return f
    End Function

    ''' <summary>Starts a run with the button of the tab "Výpočet"; a finished run ends with its protocol.</summary>
    Private Shared Sub Calculate(ByVal f As frmProject, ByVal button As Button)
        f.TabMain.SelectedTab = f.tabVypocet
        button.PerformClick()
        Dim until = Date.Now.AddMinutes(5)
        Do While (f.m_bIsCalculating OrElse f.TimerProgressBar.Enabled) AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Starts an approximate run that is refused; it ends once the user has been told why.</summary>
    Private Shared Sub Refused(ByVal f As frmProject, ByVal why As String)
        f.TabMain.SelectedTab = f.tabVypocet
        f.btnpreCalc.PerformClick()
        Dim until = Date.Now.AddMinutes(1)
        Do While (f.m_bIsCalculating OrElse Not Program.Messages.Contains(why)) AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.Contains(why, Program.Messages)
        Assert.NotEqual("Vypočteno!", f.txtStav.Text)
    End Sub

    ''' <summary>The month whose chart of that kind (e.g. "VlhkostRez") the picture box shows, 0 for none.</summary>
    Private Shared Function Month(ByVal pb As PictureBox, ByVal folder As String, ByVal kind As String) As Integer
        For m As Integer = 1 To 12
            Using b As New Drawing.Bitmap(Path.Combine(folder, kind & m & ".png"))
                If Shows(pb, b) Then Return m
            End Using
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The picture box shows the top of that picture on the screen, pixel for pixel (the tab's buttons lie
    ''' over its lower right corner).
    ''' </summary>
    Private Shared Function Shows(ByVal pb As PictureBox, ByVal b As Drawing.Bitmap) As Boolean
        pb.FindForm().Refresh()
        Dim top As New Drawing.Rectangle(0, 0, b.Width, 150)
        Using screen As New Drawing.Bitmap(top.Width, top.Height), picture = b.Clone(top, b.PixelFormat)
            Using g = Drawing.Graphics.FromImage(screen)
                g.CopyFromScreen(pb.PointToScreen(Drawing.Point.Empty), Drawing.Point.Empty, top.Size)
            End Using
            Return Pixels(screen).SequenceEqual(Pixels(picture))
        End Using
    End Function

    Private Shared Function Pixels(ByVal b As Drawing.Bitmap) As Integer()
        Dim data = b.LockBits(New Drawing.Rectangle(Drawing.Point.Empty, b.Size), Drawing.Imaging.ImageLockMode.ReadOnly, Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim px(data.Stride * data.Height \ 4 - 1) As Integer
        Runtime.InteropServices.Marshal.Copy(data.Scan0, px, 0, px.Length)
        b.UnlockBits(data)
        Return px
    End Function

    <Fact>
    Public Sub PreCalculationGivesTheRoofsUValueAndMoistureBalance()
        Using p As New Program
            Dim f = Roof(p, "Plochá")
            f.TabMain.SelectedTab = f.tabVypocet
            f.txtCyklusLet.Text = "3"
            f.btnSave3.PerformClick()
            Calculate(f, f.btnpreCalc)
            Assert.Equal("Vypočteno!", f.txtStav.Text)
            ' The log comes back from PrubehVypoctu.rtf, whole and in Czech.
            Dim log As String = f.rtb.Text
            Assert.Equal(Math.Round(UByHand, 3), CDbl(Regex.Match(log, "U = ([0-9,]+) \(W/m2K\)").Groups(1).Value))
            Dim balance = log.Substring(log.IndexOf("Bilance vlhkosti dle ČSN EN ISO 13788 (rok č. 1):"))
            Dim months = Regex.Matches(balance, "(\w+): akumulovaná vlhkost = ([0-9,]+), zkondenzuje za měsíc = ([-0-9,]+)").Cast(Of Match)().ToList()
            Assert.Equal({"Říjen", "Listopad", "Prosinec", "Leden", "Únor", "Březen", "Duben", "Květen", "Červen", "Červenec", "Srpen", "Září"},
                         months.Take(12).Select(Function(m) m.Groups(1).Value))
            ' Condensate gathers under the OSB in winter and dries out by the summer, so once the
            ' built-in moisture of the first year is gone, each year's months condense alike.
            Assert.True(CDbl(months(4).Groups(2).Value) > 0)
            Assert.Equal(0.0, CDbl(months(11).Groups(2).Value))
            Assert.True(CDbl(months(16).Groups(3).Value) > 0)
            Assert.Equal(months.Skip(12).Take(12).Select(Function(m) m.Groups(3).Value), months.Skip(24).Select(Function(m) m.Groups(3).Value))
            Assert.EndsWith("Konec výpočtu!" & vbLf & "Hotovo!", log.Substring(0, log.LastIndexOf(vbLf & "Výpočet trval")).TrimEnd())
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub FullCalculationWritesTheChartsAndTheProtocol()
        Using p As New Program
            Dim f = Roof(p, "Protokol")
            Dim protokol As String = Folder("Protokol.rtf")
            f.mnuPrint.PerformClick()
            Assert.Contains(Messages.msg(107), Program.Messages)
            Calculate(f, f.btnVypocet)
            Assert.Equal("Vypočteno!", f.txtStav.Text)
            For Each chart In {"VlhkostRez1", "TeplotaRez1", "RhRez1", "VlhkostRez12", "RezSchema", "RezSchemaSit", "PovrchTeplota", "PovrchRh",
                               "PovrchTeplotaSchema", "AkumulVlhkost13788", "Bilance730540", "Naklady"}
                Assert.True(New FileInfo(Path.Combine(Folder("Protokol"), chart & ".png")).Length > 0, chart)
            Next
            Assert.NotNull(f.pbGrafRezy.Image)
            Assert.NotNull(f.pbGrafTeOplt.Image)
            Assert.NotNull(f.pbBilanceVlhkosti.Image)
            Assert.NotNull(f.pbEkonomika.Image)
            Dim text As New frmRTB.RtfTextBox
            text.Rtf = File.ReadAllText(protokol)
            Assert.StartsWith("Formulář projektu: Protokol", text.Text)
            Assert.Contains("Výpočet projektu 'Protokol'", text.Text)
            Assert.Contains("U = " & Math.Round(UByHand, 3) & " (W/m2K)", text.Text)
            Assert.Contains("Hotovo!", text.Text)
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub ResultsBrowseTheMonthsAnimateAndShowTheOtherCharts()
        Using p As New Program
            Dim f = Roof(p, "Výsledky")
            Calculate(f, f.btnpreCalc)
            Dim dir As String = Folder("Výsledky")
            f.TabMain.SelectedTab = f.TabVysledky
            f.TabControlGraf.SelectedIndex = 0
            Dim first = Month(f.pbGrafRezy, dir, "VlhkostRez")
            Assert.NotEqual(0, first)
            f.btnDalsiMesic.PerformClick()
            Assert.Equal(first Mod 12 + 1, Month(f.pbGrafRezy, dir, "VlhkostRez"))
            f.btnMinulyMesic.PerformClick()
            f.btnMinulyMesic.PerformClick()
            Assert.Equal((first + 10) Mod 12 + 1, Month(f.pbGrafRezy, dir, "VlhkostRez"))
            f.btnProchazetTeplotu.PerformClick()
            Assert.NotEqual(0, Month(f.pbGrafRezy, dir, "TeplotaRez"))

            f.btnAnimateVlhkost.PerformClick()
            Assert.Equal("Stop", f.btnAnimateVlhkost.Text)
            Dim shown = Month(f.pbGrafRezy, dir, "TeplotaRez")
            Dim until = Date.Now.AddSeconds(1.5)
            Do While Date.Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            f.btnAnimateVlhkost.PerformClick()
            Assert.Equal(Messages.msg(108), f.btnAnimateVlhkost.Text)
            Dim animated = Month(f.pbGrafRezy, dir, "TeplotaRez")
            Assert.NotEqual(0, animated)
            Assert.NotEqual(shown, animated)
            ' A browse that finds no file leaves the form to put the last frame back.
            Dim hidden As String = Directory.CreateDirectory(Path.Combine(dir, "skryte")).FullName
            For Each png In Directory.GetFiles(dir, "TeplotaRez*.png")
                File.Move(png, Path.Combine(hidden, Path.GetFileName(png)))
            Next
            f.btnProchazetTeplotu.PerformClick()
            Assert.Contains(Messages.msg(139), Program.Messages)
            Program.Messages.Clear()
            Using b As New Drawing.Bitmap(Path.Combine(hidden, "TeplotaRez" & animated & ".png"))
                Assert.True(Shows(f.pbGrafRezy, b))
            End Using

            f.btnProchazetTlak.PerformClick()
            Assert.NotEqual(0, Month(f.pbGrafRezy, dir, "RhRez"))

            f.TabControlGraf.SelectedIndex = 1
            f.btnPovrchVlhkost.PerformClick()
            Using b As New Drawing.Bitmap(Path.Combine(dir, "PovrchRh.png"))
                Assert.True(Shows(f.pbGrafTeOplt, b))
            End Using
            f.TabControlGraf.SelectedIndex = 2
            Using b As New Drawing.Bitmap(Path.Combine(dir, "AkumulVlhkost13788.png"))
                Assert.True(Shows(f.pbBilanceVlhkosti, b))
            End Using
            f.btnBilance730540.PerformClick()
            Using b As New Drawing.Bitmap(Path.Combine(dir, "Bilance730540.png"))
                Assert.True(Shows(f.pbBilanceVlhkosti, b))
            End Using
            Assert.DoesNotContain(Messages.msg(139), Program.Messages)
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub RunsRefusedForBadInputSayWhy()
        Using p As New Program
            Dim f = Roof(p, "Spočtená")
            Calculate(f, f.btnpreCalc)
            f.mnuSmaz.PerformClick()
            p.Main().mnuNew.PerformClick()
            ' In a new window and in one that ran another project, the refusal stays on the screen
            ' over a few ticks of the progress timer.
            For Each w In {p.Project(), f}
                w.cboTypKonstrukce.SelectedIndex = 0
                w.txtProjektName.Text = If(w Is f, "Chybná", "Nová")
                w.btnSaveProjekt.PerformClick()
                Program.Messages.Clear()
                Program.HoldAnswersUntil = Date.Now.AddSeconds(2.5)
                Refused(w, Messages.msg(Mess.Message.I192T) & "1")
                Assert.Equal({Messages.msg(Mess.Message.I192T) & "1"}, Program.Messages)
                Assert.DoesNotContain("Spočtená", w.rtb.Text)
            Next

            f.TabMain.SelectedTab = f.tabVstupni
            Program.AddLayer(f, "OSB deska", "15")
            f.btnSaveProjekt.PerformClick()
            Refused(f, Messages.msg(11))

            frmOptions.MySettings.WorkingDir = Path.Combine(Path.GetTempPath(), "neexistuje")
            Dim tab As TabPage = Nothing
            Program.WhenShown(Function(x) TypeOf x Is frmOptions,
                              Sub(x)
                                  tab = CType(x, frmOptions).TabControl1.SelectedTab
                                  x.Close()
                              End Sub)
            Refused(f, Messages.msg(245))
            Assert.Equal("tabUkladani", tab.Name)
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub StoppingARunEndsItWithoutResults()
        Using p As New Program
            Dim f = Roof(p, "Zastavená")
            f.TabMain.SelectedTab = f.tabVypocet
            f.txtCyklusLet.Text = "999"
            f.btnSave3.PerformClick()
            f.btnpreCalc.PerformClick()
            Assert.Equal("Zastav výpočet", f.mnupreCalc.Text)
            ' 999 years of the balance take far longer than this.
            Dim until = Date.Now.AddSeconds(0.5)
            Do Until Date.Now > until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            Assert.True(f.m_bIsCalculating)
            f.mnupreCalc.PerformClick()
            Assert.Contains(Program.Messages, Function(m) m.StartsWith("Opravdu chcete ukončit výpočet?"))
            Assert.False(f.m_bIsCalculating)
            Assert.Equal("Orientační výpočet", f.mnupreCalc.Text)
            Assert.True(f.btnpreCalc.Enabled)
            Assert.NotEqual("Vypočteno!", f.txtStav.Text)
            Assert.False(File.Exists(Path.Combine(Folder("Zastavená"), "AkumulVlhkost13788.png")))
            Assert.False(File.Exists(Folder("Zastavená.rtf")))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub EconomicsTabGivesTheInvestmentAndIsLeftOnlySaved()
        Using p As New Program
            Dim f = Roof(p, "Investice")
            f.TabMain.SelectedTab = f.tabEkonomika
            Assert.Same(f.tabEkonomika, f.TabMain.SelectedTab)
            ' Layer prices 200 + 150 + 100 Kč/m2 on 100 m2, in thousands.
            f.txtEko_Plocha_Strechy.Text = "100"
            Assert.Equal("45", f.txtEko_Investice.Text)
            f.TabMain.SelectedTab = f.TabVysledky
            Assert.Contains(Messages.msg(387), Program.Messages)
            Assert.Same(f.tabEkonomika, f.TabMain.SelectedTab)
            f.mnuSave.PerformClick()
            f.TabMain.SelectedTab = f.tabVypocet
            Assert.Same(f.tabVypocet, f.TabMain.SelectedTab)
            Assert.Equal("100", Sql("SELECT Plocha_Strechy FROM Projekt_Ekonomika WHERE Fk_Projekt = ?", f.PK_Project))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub EconomicsChartAddsAnotherProject()
        Using p As New Program
            Dim f = Roof(p, "Porovnání")
            ' A loan at the default zero rate, repaid in equal parts.
            f.txtEko_Uver.Text = "10"
            f.txtEko_DobaSplatnostiUveru.Text = "10"
            Calculate(f, f.btnpreCalc)
            Dim costs As String = File.ReadAllText(Path.Combine(Folder("Porovnání"), "Naklady.dat"))
            Assert.DoesNotContain("NaN", costs)
            p.Main().mnuNew.PerformClick()
            Dim g = Roof(p, "Silnější", "200")
            ' No discount: the repayments are summed as they are.
            g.txtEko_Diskont.Text = "0"
            Calculate(g, g.btnpreCalc)
            Assert.DoesNotContain("NaN", File.ReadAllText(Path.Combine(Folder("Silnější"), "Naklady.dat")))
            g.Close()
            ' Mono leaves the other window minimized: the user maximizes it again.
            f.WindowState = FormWindowState.Maximized

            f.TabMain.SelectedTab = f.TabVysledky
            f.TabControlGraf.SelectedIndex = 3
            Dim chart As String = Path.Combine(Folder("Porovnání"), "Naklady.png")
            f.btnEkonomikaReset.PerformClick()
            Using b As New Drawing.Bitmap(chart)
                Assert.True(Shows(f.pbEkonomika, b))
            End Using
            Program.ChooseProject("Silnější")
            f.btnEkonomika.PerformClick()
            ' gnuplot gets the other project's costs by a path it can open.
            Dim plot As String = File.ReadAllLines(Path.Combine(Folder("Porovnání"), "Naklady.txt"), Text.Encoding.UTF8).Last()
            Dim other = Regex.Match(plot, "^plot 'Naklady.dat' title 'Porovnani' +with lines lw 3, '([^']*)' title 'Silnejsi' +with lines lw 3$")
            Assert.True(other.Success, plot)
            Assert.Equal(Path.Combine(Folder("Silnější"), "Naklady.dat"), other.Groups(1).Value)
            Using b As New Drawing.Bitmap(chart)
                Assert.True(Shows(f.pbEkonomika, b))
            End Using
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub ExcelExportWritesTheSectionsOfEachMonth()
        Using p As New Program
            Dim f = Roof(p, "Excel")
            f.TabMain.SelectedTab = f.tabVypocet
            f.chkBilance13788.Checked = False
            f.mnuExportExcel.PerformClick()
            Assert.Contains(Messages.msg(129), Program.Messages)
            Assert.True(f.chkBilance13788.Checked)
            Assert.True(f.mnuExportExcel.Checked)
            Calculate(f, f.btnpreCalc)
            For m As Integer = 0 To 13
                Assert.True(File.Exists(Path.Combine(Folder("Excel"), "Rezy" & m & ".xls")), "Rezy" & m)
            Next
            ' The sheet of conductivities: the outer surface (1/Rse), the three layers, the inner surface (1/Rsi).
            Dim xls = File.ReadAllText(Path.Combine(Folder("Excel"), "Rezy1.xls"))
            Dim values = Function(sheet As String) xls.Split({"[" & sheet & "]"}, StringSplitOptions.None)(1).Split("["c)(0).
                Split({vbLf, vbTab}, StringSplitOptions.RemoveEmptyEntries).Select(Function(v) v.Trim()).Where(Function(v) v <> "0").Distinct()
            Assert.Equal({"25", "0.13", "0.037", "0.22", "10"}, values("lambda"))
            ' The diffusion conductivities, and the year's sum under the monthly moisture changes.
            Assert.NotEmpty(values("SoučDifVodivosti"))
            Assert.Contains("=suma(a17:a28)", values("Vlhkost"))
            f.mnuExportExcel.PerformClick()
            Assert.False(f.mnuExportExcel.Checked)
            NoErrorReported()
        End Using
    End Sub
End Class
