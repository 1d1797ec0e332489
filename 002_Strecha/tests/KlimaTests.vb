Imports Strecha.Mess

''' <summary>
''' The boundary conditions (climate control, the wizard with its region map, the climate
''' of another project), through the buttons and dialogs the user has.
''' </summary>
Public Class KlimaTests

    ''' <summary>A project window whose locality list has been read (on its own thread) and whose construction type is set.</summary>
    Private Shared Function ProjectOfType(ByVal p As Program, ByVal typKce As Integer) As frmProject
        ' Waits at most 20 s for the locality list to be enabled and filled; DoEvents keeps the
        ' window's messages moving meanwhile, and Sleep keeps the loop from spinning. On timeout
        ' the loop simply ends, so the later wizard steps are what fail.
        Dim f = p.Project()
        Dim until = Date.Now.AddSeconds(20)
        Do Until (f.frmKlimaLokalita1.Enabled AndAlso f.frmKlimaLokalita1.cboLokalita.Items.Count > 0) OrElse Date.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' The construction type is 1-based while the combo index is 0-based: type 1 selects index
        ' 0, and type 3 selects index 2.
        f.cboTypKonstrukce.SelectedIndex = typKce - 1
        Return f
    End Function

    ''' <summary>
    ''' Goes through the wizard as the user does: the locality, the exterior, the interior (20 °C,
    ''' 50 %, radiators and the humidity class, 0 = as offered); venkovni and vnitrni may fill more.
    ''' The last step ends with Dokončit, or with Zrušit when cancel is set.
    ''' </summary>
    Private Shared Sub Wizard(ByVal f As frmProject, ByVal lokalita As String, ByVal exterier As String, ByVal trida As Integer,
                              Optional ByVal cancel As Boolean = False, Optional ByVal venkovni As Action(Of frmKlimaVenkovni) = Nothing,
                              Optional ByVal vnitrni As Action(Of frmKlimaVnitrni) = Nothing)
        ' All three handlers are registered before the wizard button is clicked, because each
        ' dialog is filled in and confirmed from inside its handler once it is shown.
        Program.WhenShown(Function(x) TypeOf x Is frmKlimaLokalita,
                  Sub(x)
                      f.frmKlimaLokalita1.cboLokalita.SelectedItem = lokalita
                      f.frmKlimaLokalita1.btnOK.PerformClick()
                  End Sub)
        Program.WhenShown(Function(x) TypeOf x Is frmKlimaVenkovni,
                  Sub(x)
                      ' The exterior is chosen before the venkovni callback runs, so the callback
                      ' can fill further fields for that exterior.
                      f.frmKlimaVenkovni1.cboExterier.SelectedItem = exterier
                      If venkovni IsNot Nothing Then venkovni(f.frmKlimaVenkovni1)
                      f.frmKlimaVenkovni1.btnOK.PerformClick()
                  End Sub)
        Program.WhenShown(Function(x) TypeOf x Is frmKlimaVnitrni,
                  Sub(x)
                      Dim d = f.frmKlimaVnitrni1
                      d.txtTeplotaVnitrni.Text = "20"
                      d.txtVlhkostVnitrni.Text = "50"
                      d.cboZpusobVytapeni.SelectedItem = "Radiátory"
                      ' A class of 0 leaves the offered class untouched. Class 2 selects index 1,
                      ' which is the "2 - Kanceláře a obchody s nucenou výměnou vzduchu" entry
                      ' asserted in the later tests.
                      If trida > 0 Then d.cboVlhkostniTrida.SelectedIndex = trida - 1
                      ' The callback runs after the defaults of 20 °C and 50 %, so it can override
                      ' them before the dialog is confirmed or cancelled.
                      If vnitrni IsNot Nothing Then vnitrni(d)
                      If cancel Then d.btnCancel.PerformClick() Else d.btnOK.PerformClick()
                  End Sub)
        ' The climate tab is selected first so the wizard button is clicked the way a user reaches
        ' it.
        f.TabMain.SelectedTab = f.tabKlima
        f.btnKlimaPruvodce.PerformClick()
    End Sub

    ''' <summary>A climate table of the project as the engine reads it (Hlavni.HlavníProgram).</summary>
    Private Shared Function EngineTable(ByVal sql As String, ByVal pk As String) As DataTable
        ' Passes pk as the query's single parameter, so each table is read only for the project
        ' under test.
        Return ClassShared.GetDataTable(sql, pk)
    End Function

    <Fact>
    Public Sub WizardFillsTheClimateAndTheGreyFields()
        Using p As New Program
            Dim f = ProjectOfType(p, 1)
            Wizard(f, "Jihlava", Messages.msg(319), 0)
            ' Twelve rows, one for each month, are expected in both the monthly grid and the
            ' period grid.
            Assert.Equal(12, f.UcKlima1.grd.Rows.Count)
            Assert.Equal(12, f.UcKlima1.grd730540.Rows.Count)
            Assert.Equal("Leden", f.UcKlima1.grd.Rows(0).Cells("Mesic_Text").Value)
            ' 525 m lies 95 m above the reference climate's 430 m: 0,57 K colder.
            Assert.Equal(-2.7, f.UcKlima1.grd.Rows(0).Cells("t_ext").Value)
            ' The design exterior temperature for Jihlava, shown in the first row of the
            ' design-values grid.
            Assert.Equal(-15.0, f.UcKlima1.grdNavrhove.Rows(0).Cells("t_ext").Value)
            Assert.Equal("0,04", f.UcKlima1.txtRse.Text)
            Assert.Equal("0,1", f.UcKlima1.txtRsi.Text)
            Assert.Equal({"Jihlava", "2", "525", "13", Messages.msg(319), "255", "3,7", "20,6", "Radiátory", "4 - Běžné obytné budovy, kuchyně, jídelny", "50", "20"},
                         {f.txtEko_Lokalita.Text, f.txtEko_Oblast.Text, f.txtEko_mnm.Text, f.txtEko_Tem.Text, f.txtEko_Exterier.Text, f.txtEkot_DelkaOtop.Text,
                          f.txtEkot_Ext.Text, f.txtEkot_Int.Text, f.txtEko_Vytapeni.Text, f.txtEko_RhTrida.Text, f.txtEko_RhInt.Text, f.txtEko_Ti_n.Text})
            ' The status box shows the changed-state message because the new climate is not yet
            ' saved.
            Assert.Equal(Messages.msg(Messages.Menu.ZmenaQ), f.txtStav.Text)

            ' The air temperature offered on entering its field follows a later indoor temperature.
            Wizard(f, "Jihlava", Messages.msg(319), 0, vnitrni:=Sub(d)
                                                                    ' Focus is put on the air-temperature field before
                                                                    ' the indoor temperature changes from 20 to 22.
                                                                    d.ActiveControl = d.txtTiVzduch
                                                                    d.txtTeplotaVnitrni.Text = "22"
                                                                End Sub)
            ' With 20 °C the offered air temperature was 20,6, and with 22 °C it becomes 22,6. The
            ' same 0,6 K offset shows that the offered value follows the later indoor temperature.
            Assert.Equal("22,6", f.txtEkot_Int.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavedClimateIsWhatTheEngineReadsAndOpenShowsIt()
        Using p As New Program
            Dim f = ProjectOfType(p, 1)
            Wizard(f, "Praha", Messages.msg(319), 0)
            f.txtProjektName.Text = "Klima"
            f.btnSaveKlima.PerformClick()
            Dim pk = f.PK_Project
            ' The engine's two climate tables are read back directly, without going through the
            ' window.
            Dim mesice = EngineTable("SELECT * FROM Klima13788 WHERE Fk_Projekt = ?", pk)
            Dim obdobi = EngineTable("SELECT * FROM Klima730540 WHERE Fk_Projekt = ?", pk)
            Assert.Equal(12, mesice.Rows.Count)
            Assert.Equal(12, obdobi.Rows.Count)
            For i As Integer = 1 To 12
                ' Each month number 1 to 12 appears exactly once in the monthly table.
                Assert.Single(mesice.Select("Mesic_Cislo=" & i))
                ' The day count of each period equals MyMath.DnuVMesici for that month number, for
                ' example period 1 against month 1.
                Assert.Equal(MyMath.DnuVMesici(i), CDbl(obdobi.Select("Období_Cislo=" & i).Single()("Pocet_Dni")))
            Next
            ' The design-values table holds exactly one row for the project, and its t_ext is
            ' Praha's design value of -12.
            Assert.Equal(-12.0, CDbl(EngineTable("SELECT * FROM Klima_VypoctoveHodnoty WHERE Fk_Projekt = ?", pk).Rows.Cast(Of DataRow).Single()("t_ext")))
            Assert.Equal("0,1", Sql("SELECT Rsi FROM Klima_Vypocet WHERE Fk_Projekt = ?", pk))

            ' A hand edit saved again replaces the rows.
            f.UcKlima1.grd.Rows(0).Cells("t_ext").Value = -5
            f.btnSaveKlima.PerformClick()
            ' The second save must not show any message that begins with "Description".
            Assert.DoesNotContain(Program.Messages, Function(m) m.StartsWith("Description"))
            ' The count stays at 12 rather than growing to 24, so the second save replaces the
            ' project's rows instead of adding to them.
            Assert.Equal("12", Sql("SELECT COUNT(*) FROM Klima13788 WHERE Fk_Projekt = ?", pk))
            Assert.Equal("-5", Sql("SELECT t_ext FROM Klima13788 WHERE Mesic_Cislo = 1 AND Fk_Projekt = ?", pk))

            ' Clearing the window empties the grid, so the values seen after opening can only come
            ' from the database.
            f.mnuSmaz.PerformClick()
            Assert.Equal(0, f.UcKlima1.grd.Rows.Count)
            ' The project name is registered as the answer before the open menu is clicked, so the
            ' chooser shown by the open picks it.
            Program.ChooseProject("Klima")
            f.mnuOpen.PerformClick()
            Assert.Equal(12, f.UcKlima1.grd.Rows.Count)
            Assert.Equal(12, f.UcKlima1.grd730540.Rows.Count)
            ' The design value, Rse and locality all come back from the saved project along with
            ' the two twelve-row grids.
            Assert.Equal(-12.0, f.UcKlima1.grdNavrhove.Rows(0).Cells("t_ext").Value)
            Assert.Equal("0,04", f.UcKlima1.txtRse.Text)
            Assert.Equal("Praha", f.txtEko_Lokalita.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClimateFromAnotherProjectIsCopiedWithItsFields()
        Using p As New Program
            Dim a = ProjectOfType(p, 1)
            ' The humidity class 2 used here lets the copy be checked against a value that is not
            ' the offered default.
            Wizard(a, "Jihlava", Messages.msg(319), 2)
            a.txtProjektName.Text = "Zdroj"
            a.btnSaveKlima.PerformClick()
            ' Nineteen text boxes are read in a fixed order: the first 14 hold the climate fields
            ' and the last 5 hold the soil fields.
            Dim fields = Function(f As frmProject) {f.txtEko_mnm, f.txtEko_T_Amp_Anual, f.txtEko_Exterier, f.txtEko_T_Prum_Anual, f.txtEko_Lokalita, f.txtEko_Oblast,
                                                    f.txtEko_RhInt, f.txtEko_RhTrida, f.txtEko_Tem, f.txtEko_Ti_n, f.txtEko_Vytapeni, f.txtEkot_DelkaOtop, f.txtEkot_Ext,
                                                    f.txtEkot_Int, f.txtEko_TypZemina, f.txtEko_LambdaZemina, f.txtEko_cRoZemina, f.txtEko_ObvodKce, f.txtEko_CelkW}.Select(Function(t) t.Text).ToArray()
            Dim source = fields(a)

            ' A new project window is opened from the main menu, and its construction type is set
            ' to the same type as the source.
            p.Main().mnuNew.PerformClick()
            Dim b = ProjectOfType(p, 1)
            Program.ChooseProject("Zdroj")
            b.TabMain.SelectedTab = b.tabKlima
            b.btnKlimaLoad.PerformClick()
            ' The 14 climate fields of the copy match the source one for one.
            Assert.Equal(source.Take(14), fields(b).Take(14))
            ' The soil fields were empty; their boxes save an empty value as 0.
            Assert.Equal({"0", "0", "0", "0", "0"}, fields(b).Skip(14))
            Assert.Equal(12, b.UcKlima1.grd.Rows.Count)
            Assert.Equal(Messages.msg(Messages.Menu.ZmenaQ), b.txtStav.Text)
            b.txtProjektName.Text = "Kopie"
            b.btnSaveKlima.PerformClick()
            ' For each of the three climate tables, the t_ext/Rh_int pairs concatenated for the
            ' copy must equal those of the source.
            For Each table In {"Klima13788", "Klima730540", "Klima_VypoctoveHodnoty"}
                Assert.Equal(Sql("SELECT group_concat(t_ext || '/' || Rh_int) FROM " & table & " WHERE Fk_Projekt = ?", a.PK_Project),
                             Sql("SELECT group_concat(t_ext || '/' || Rh_int) FROM " & table & " WHERE Fk_Projekt = ?", b.PK_Project))
            Next
            ' The source project still has exactly 12 monthly rows after the copy is saved.
            Assert.Equal("12", Sql("SELECT COUNT(*) FROM Klima13788 WHERE Fk_Projekt = ?", a.PK_Project))
            ' The humidity class is copied into the new project's saved fields as well.
            Assert.Equal("2 - Kanceláře a obchody s nucenou výměnou vzduchu", Sql("SELECT RhTrida FROM Projekt_Ekonomika WHERE Fk_Projekt = ?", b.PK_Project))
        End Using
    End Sub

    <Fact>
    Public Sub ChangingTheConstructionTypeDropsTheClimate()
        Using p As New Program
            Dim f = ProjectOfType(p, 1)
            Wizard(f, "Praha", Messages.msg(319), 0)
            f.txtProjektName.Text = "Typ"
            f.btnSaveKlima.PerformClick()
            ' Index 3 is construction type 4, which is the value asserted as stored in
            ' Klima_Vypocet.
            f.cboTypKonstrukce.SelectedIndex = 3
            ' Changing the type shows message 126 and empties the grids and the Rse box.
            Assert.Contains(Messages.msg(126), Program.Messages)
            Assert.Equal(0, f.UcKlima1.grd.Rows.Count)
            Assert.Equal(0, f.UcKlima1.grdNavrhove.Rows.Count)
            Assert.Equal("", f.UcKlima1.txtRse.Text)
            ' Saving after the drop leaves no monthly rows for the project but stores the new
            ' construction type.
            f.btnSaveKlima.PerformClick()
            Assert.Equal("0", Sql("SELECT COUNT(*) FROM Klima13788 WHERE Fk_Projekt = ?", f.PK_Project))
            Assert.Equal("4", Sql("SELECT Typ_Kce FROM Klima_Vypocet WHERE Fk_Projekt = ?", f.PK_Project))
        End Using
    End Sub

    <Fact>
    Public Sub CancelledWizardChangesNothing()
        Using p As New Program
            Dim f = ProjectOfType(p, 1)
            Wizard(f, "Jihlava", Messages.msg(319), 0)
            ' This run is cancelled on the last step, with a different locality, exterior and
            ' class, so any leak of those values would show.
            Wizard(f, "Praha", Messages.msg(321), 1, cancel:=True)
            ' The exterior step has no Zrušit: its window is closed.
            Program.WhenShown(Function(x) TypeOf x Is frmKlimaLokalita, Sub(x) f.frmKlimaLokalita1.btnOK.PerformClick())
            ' Closing the exterior dialog instead of confirming it ends the wizard early.
            Program.WhenShown(Function(x) TypeOf x Is frmKlimaVenkovni, Sub(x) x.Close())
            f.btnKlimaPruvodce.PerformClick()
            ' The design value, Rse and fields all still hold the Jihlava run's values after both
            ' aborted runs.
            Assert.Equal(-15.0, f.UcKlima1.grdNavrhove.Rows(0).Cells("t_ext").Value)
            Assert.Equal("0,04", f.UcKlima1.txtRse.Text)
            Assert.Equal({"Jihlava", "525", Messages.msg(319), "4 - Běžné obytné budovy, kuchyně, jídelny"},
                         {f.txtEko_Lokalita.Text, f.txtEko_mnm.Text, f.txtEko_Exterier.Text, f.txtEko_RhTrida.Text})
        End Using
    End Sub

    <Fact>
    Public Sub WizardWithoutAConstructionTypeAsksForIt()
        Using p As New Program
            Dim f = p.Project()
            f.TabMain.SelectedTab = f.tabKlima
            ' The wizard is started on a fresh project with no construction type set.
            f.btnKlimaPruvodce.PerformClick()
            Assert.Contains(Messages.msg(310), Program.Messages)
            ' The wizard shows message 310, returns the user to the input tab and never shows the
            ' locality dialog.
            Assert.Same(f.tabVstupni, f.TabMain.SelectedTab)
            Assert.False(f.frmKlimaLokalita1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub WizardOffersTheProjectsHumidityClass()
        Using p As New Program
            Dim f = ProjectOfType(p, 1)
            ' Class 2 is saved so that the later run with class 0, which takes the offered class,
            ' can show where the offer comes from.
            Wizard(f, "Praha", Messages.msg(319), 2)
            f.txtProjektName.Text = "Třída"
            f.btnSaveKlima.PerformClick()
            ' January's indoor humidity is kept so it can be compared with the value in the
            ' reopened project.
            Dim rhInt = f.UcKlima1.grd.Rows(0).Cells("Rh_int").Value
            p.Main().mnuNew.PerformClick()
            Dim g = ProjectOfType(p, 1)
            Program.ChooseProject("Třída")
            g.mnuOpen.PerformClick()
            ' The wizard is run again on the reopened project without choosing a class, so the
            ' class it offers is the project's saved class.
            Wizard(g, "Praha", Messages.msg(319), 0)
            Assert.Equal("2 - Kanceláře a obchody s nucenou výměnou vzduchu", g.txtEko_RhTrida.Text)
            Assert.Equal(rhInt, g.UcKlima1.grd.Rows(0).Cells("Rh_int").Value)
        End Using
    End Sub

    <Fact>
    Public Sub FloorOnSoilTakesTheSoilClimate()
        Using p As New Program
            ' Construction type 3 is the one whose exterior step takes a soil type, as the
            ' venkovni callback below fills it.
            Dim f = ProjectOfType(p, 3)
            Wizard(f, "Praha", Messages.msg(325), 0, venkovni:=Sub(d)
                                                                   d.cboTypZemina.SelectedItem = Messages.msg(339)
                                                                   d.txtPlochaKce.Text = "100"
                                                                   d.txtObvodKce.Text = "40"
                                                                   d.txtCelkW.Text = "0,3"
                                                               End Sub)
            Dim rows = f.UcKlima1.grd.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow)
            ' Every month gets the same exterior temperature, 9,2, and the same humidity, 100 %.
            ' The 9,2 matches the annual mean asserted in txtEko_T_Prum_Anual.
            Assert.Equal({9.2}, rows.Select(Function(r) CDbl(r.Cells("t_ext").Value)).Distinct())
            Assert.Equal({100.0}, rows.Select(Function(r) CDbl(r.Cells("Rh_ext").Value)).Distinct())
            ' Rse is 0 and Rsi is 0,17 for this case, instead of the 0,04 and 0,1 seen for type 1.
            Assert.Equal("0", f.UcKlima1.txtRse.Text)
            Assert.Equal("0,17", f.UcKlima1.txtRsi.Text)
            ' The area typed as txtPlochaKce appears in txtEko_Plocha_Strechy, and the chosen soil
            ' brings its own lambda and c·ρ values.
            Assert.Equal({Messages.msg(339), "2", "2000000", "100", "40", "0,3", "9,2"},
                         {f.txtEko_TypZemina.Text, f.txtEko_LambdaZemina.Text, f.txtEko_cRoZemina.Text, f.txtEko_Plocha_Strechy.Text, f.txtEko_ObvodKce.Text, f.txtEko_CelkW.Text, f.txtEko_T_Prum_Anual.Text})
        End Using
    End Sub
End Class
