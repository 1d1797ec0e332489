Imports System.Reflection
Imports Strecha.Mess

''' <summary>
''' The project window (new project, the layers, save, save as, open,
''' delete, the calculation options, the description) and the price list, through the menus and buttons the user has.
''' </summary>
Public Class ProjectTests

    ''' <summary>No error report came up (the program's and DBE's both show the source).</summary>
    Private Shared Sub NoErrorReported()
        ' Program.Messages holds both the message boxes' texts and the error reports' texts,
        ' collected by the watch timer, so only the "Source: " mark tells a report from an
        ' ordinary message here.
        Assert.DoesNotContain(Program.Messages, Function(m) m.Contains("Source: "))
    End Sub

    ''' <summary>A rafter layer with its group box filled in.</summary>
    Private Shared Sub AddRafters(ByVal f As frmProject)
        ' With a conductivity given, AddLayer writes the thickness and conductivity cells
        ' directly; the group box's text boxes below only take values once the rafter row is
        ' active and the box is shown.
        Program.AddLayer(f, "Krokve", "160", "0,13")
        f.txtKrRoztec.Text = "900"
        f.txtKrSirkaJedne.Text = "80"
        f.txtKrLDreva.Text = "0,13"
        ' FindStringExact gives -1 for a text not in the list, and setting -1 just clears the
        ' selection, so a missing item shows up later as a wrong saved value rather than failing
        ' here.
        f.cboKrTypIzolace.SelectedIndex = f.cboKrTypIzolace.FindStringExact("Minerální vata skelná")
    End Sub

    ''' <summary>A named project of two layers, saved.</summary>
    Private Shared Function SavedProject(ByVal p As Program, ByVal name As String) As frmProject
        ' On a fresh Program the last MDI child is the project window that the main window's Load
        ' opened, so no menu click is needed first.
        Dim f = p.Project()
        AddRafters(f)
        ' The rafter layer comes first and the board second; other tests count these two layers
        ' and find the rafter row by Fk_Material 8.
        Program.AddLayer(f, "Sádrokartonová deska", "12,5", "0,22")
        f.txtProjektName.Text = name
        f.cboTypKonstrukce.SelectedIndex = 0
        ' The save's message box is modal, but the watch timer still ticks inside its message loop
        ' and answers it, so PerformClick returns once the save is done.
        f.btnSaveProjekt.PerformClick()
        Return f
    End Function

    ''' <summary>Answers the next input box (a plain form with a text box) with text.</summary>
    Private Shared Sub AnswerInput(ByVal text As String)
        ' Only a form whose exact type is Form matches, so the program's own dialogs, each a
        ' derived type, are never taken for the input box.
        Program.WhenShown(Function(f) f.GetType() Is GetType(Form),
                  Sub(f)
                      ' This runs inside the timer's Tick while the input box's modal loop is
                      ' running; the accept click closes the box and lets the menu click that
                      ' opened it return.
                      f.Controls.OfType(Of TextBox).First().Text = text
                      CType(f.AcceptButton, Button).PerformClick()
                  End Sub)
    End Sub

    <Fact>
    Public Sub NewProjectOpensAnEmptyWindowFromEitherMenu()
        ' Each test builds its own Program: the constructor deletes the user's data folder and
        ' resets the settings, and Dispose closes every form and disconnects the database, so no
        ' state carries between tests.
        Using p As New Program
            Dim main = p.Main()
            ' Three windows are expected: the one Load opened, one from the main menu, and one
            ' from the project window's own menu.
            main.mnuNew.PerformClick()
            Dim second = p.Project()
            second.mnuNew.PerformClick()
            Dim third = p.Project()
            Assert.Equal(3, main.MdiChildren.Length)
            Assert.NotSame(second, third)
            Assert.Equal("Nový projekt (neuloženo)", third.Text)
            Assert.Equal("", third.txtProjektName.Text)
            Assert.Equal(0, third.grd.Rows.Count)
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub ClearingTheFormStartsANewProjectThatSavesAsAnother()
        Using p As New Program
            Dim f = SavedProject(p, "První")
            ' mnuSmaz empties the same window into a new, unsaved project, so the next save must
            ' insert a second Projekt row instead of updating "První": two projects with 2 and 1
            ' layers.
            f.mnuSmaz.PerformClick()
            Assert.Equal("Nový projekt (neuloženo)", f.Text)
            Assert.Equal("", f.txtProjektName.Text)
            Assert.Equal(0, f.grd.Rows.Count)
            Program.AddLayer(f, "Sádrokartonová deska", "12,5", "0,22")
            f.txtProjektName.Text = "Druhý"
            f.btnSaveProjekt.PerformClick()
            Assert.Equal("2", Sql("SELECT COUNT(*) FROM Projekt"))
            Assert.Equal("2", Sql("SELECT COUNT(*) FROM Projekt_Vrstvy WHERE Fk_projekt = (SELECT PK_Projekt FROM Projekt WHERE Nazev_projektu = ?)", "První"))
            Assert.Equal("1", Sql("SELECT COUNT(*) FROM Projekt_Vrstvy WHERE Fk_projekt = (SELECT PK_Projekt FROM Projekt WHERE Nazev_projektu = ?)", "Druhý"))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub LayerGridTakesMaterialsRaftersAndPriceListThicknesses()
        Using p As New Program
            Dim f = p.Project()
            Program.AddLayer(f, "Minerální vata skelná", "100", "0,037")
            Dim thicknesses = CType(f.grd.DisplayLayout.Bands(0).Columns("Tloustka_Vrstvy").ValueList, Infragistics.Win.ValueList)
            Assert.Equal({"50", "100", "120", "140", "160", "200"}, thicknesses.ValueListItems.Cast(Of Infragistics.Win.ValueListItem).Select(Function(i) i.DisplayText))
            ' The rafter group box depends on the active layer: it is hidden for the insulation
            ' row and shown once the rafter row is added, while grbLate stays hidden.
            Assert.False(f.grbKrokve.Visible)
            AddRafters(f)
            Assert.True(f.grbKrokve.Visible)
            Assert.False(f.grbLate.Visible)
            f.cboKrTloustkaIzolace.Focus()
            Assert.Equal({"50", "100", "120", "140", "160", "200"}, f.cboKrTloustkaIzolace.Items.Cast(Of DBE.ClassList).Select(Function(i) i.TEXT))
            ' Index 4 of the six items just checked is "160", which is saved as
            ' Kr_Tloustka_Izolace 160.0.
            f.cboKrTloustkaIzolace.SelectedIndex = 4
            f.txtProjektName.Text = "Vrstvy"
            ' In the expected text, layers are ordered by Cislo_Vrstvy and separated by spaces,
            ' and the CASE appends the rafter fields only for Fk_Material 8. Example: the rafter
            ' row reads 8|160.0|0.13, followed by spacing 900, width 80, wood 0.13, insulation
            ' type 3, thickness 160 and price 167.64.
            f.btnSaveProjekt.PerformClick()
            ' The rafter layer's price: 184 Kč/m2 of the insulation on 820 of every 900 mm.
            Assert.Equal("1|3|100.0|0.037 2|8|160.0|0.13|900.0|80.0|0.13|3.0|160.0|167.64",
                         Sql("SELECT group_concat(v, ' ') FROM (SELECT Cislo_Vrstvy || '|' || Fk_Material || '|' || Tloustka_Vrstvy || '|' || Souc_Tepelne_Vodivosti || " &
                             "CASE Fk_Material WHEN 8 THEN '|' || Kr_Roztec || '|' || Kr_Sirka_Jedne || '|' || Kr_LDreva || '|' || Kr_Typ_Izolace || '|' || Kr_Tloustka_Izolace || '|' || round(Cena_Izolace, 2) ELSE '' END AS v " &
                             "FROM Projekt_Vrstvy ORDER BY Cislo_Vrstvy)"))
            ' A thickness picked from the rafter layer's list keeps the group box's price, the barrier
            ' now over 900 + 200 mm: 184·820/900 + 14·1100/900 (not the price list's rafter row, 160).
            f.grd.Rows(1).Activate()
            f.cboKrParobrzda.SelectedIndex = f.cboKrParobrzda.FindStringExact("Parozábrana PE fólie")
            ' The thickness goes through the cell's own list (BeginEdit on Tloustka_Vrstvy of the
            ' current row) rather than a direct Value, because that list is the path the comment
            ' above is about.
            Program.PickThickness(f, "200")
            f.btnSaveProjekt.PerformClick()
            ' 167.64 + 14·1100/900 = 167.64 + 17.11, which rounds to 184.76.
            Assert.Equal("200.0|184.76", Sql("SELECT Tloustka_Vrstvy || '|' || round(Cena_Izolace, 2) FROM Projekt_Vrstvy WHERE Fk_Material = 8"))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub PickedMaterialGivesTheLayerItsConstantsAndPriceListPrice()
        Using p As New Program
            Dim f = p.Project()
            ' With no conductivity given, AddLayer only picks the thickness, so every constant
            ' checked below must come from the chosen material.
            Program.AddLayer(f, "Pěnový polystyren EPS 100", "160")
            Dim cells = {"Souc_Tepelne_Vodivosti", "Fak_Dif_Odporu", "Sd", "ed", "eh", "Hustota", "Vlhkost", "Cena_Izolace"}
            ' The cells show decimal commas while the database returns decimal points (0,037
            ' against 0.037), since the SQL concatenation yields SQLite's own number text.
            Assert.Equal({"0,037", "50", "0", "0,9", "0,9", "20", "0", "178"}, cells.Select(Function(c) f.grd.ActiveRow.Cells(c).Text))
            f.txtProjektName.Text = "Z ceníku"
            f.btnSaveProjekt.PerformClick()
            Assert.Equal("160.0|0.037|50.0|0.0|0.9|0.9|20.0|0.0|178.0", Sql("SELECT Tloustka_Vrstvy || '|' || " & String.Join(" || '|' || ", cells) & " FROM Projekt_Vrstvy"))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheProjectAndThenUpdatesIt()
        Using p As New Program
            Dim f = SavedProject(p, "Střecha")
            Assert.Contains(Messages.msg(58), Program.Messages)
            Assert.Equal("Formulář projektu: Střecha", f.Text)
            Assert.Equal(Messages.msg(Messages.Menu.NutnoUlozitQ), f.txtStav.Text)
            Assert.Equal("Střecha", Sql("SELECT Nazev_projektu FROM Projekt"))
            Assert.Equal("2", Sql("SELECT COUNT(*) FROM Projekt_Vrstvy WHERE Fk_projekt = ?", f.PK_Project))
            Assert.Equal("1", Sql("SELECT COUNT(*) FROM Projekt_Ekonomika WHERE Fk_Projekt = ?", f.PK_Project))
            Assert.Equal("1", Sql("SELECT Typ_Kce FROM Klima_Vypocet WHERE Fk_Projekt = ?", f.PK_Project))

            ' Changing a field sets the status to ZmenaQ; mnuSave must then update the existing
            ' rows, which is why the counts stay at 1, 2 and 1.
            f.txtEko_Inflace.Text = "3,5"
            Assert.Equal(Messages.msg(Messages.Menu.ZmenaQ), f.txtStav.Text)
            f.mnuSave.PerformClick()
            Assert.Equal("1", Sql("SELECT COUNT(*) FROM Projekt"))
            Assert.Equal("2", Sql("SELECT COUNT(*) FROM Projekt_Vrstvy"))
            Assert.Equal("1", Sql("SELECT COUNT(*) FROM Klima_Vypocet"))
            Assert.Equal("3,5", Sql("SELECT Inflace FROM Projekt_Ekonomika"))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub SaveAsWritesACopyUnderTheNewName()
        Using p As New Program
            Dim f = SavedProject(p, "Originál")
            Dim original As String = f.PK_Project
            ' The answer must be armed before the click, because mnuSaveAS opens the input box
            ' modally and does not return until the timer fills it in and accepts it.
            AnswerInput("Kopie")
            f.mnuSaveAS.PerformClick()
            Assert.NotEqual(original, f.PK_Project)
            Assert.Equal("Formulář projektu: Kopie", f.Text)
            Assert.Equal("Kopie", Sql("SELECT Nazev_projektu FROM Projekt WHERE PK_Projekt = ?", f.PK_Project))
            ' For each dependent table the copy has as many rows as the original, and the original
            ' still keeps its two layers, so Save As copies the rows rather than moving them.
            For Each table In {"Projekt_Vrstvy", "Projekt_Ekonomika", "Klima_Vypocet"}
                Assert.Equal(Sql("SELECT COUNT(*) FROM " & table & " WHERE Fk_Projekt = ?", original),
                             Sql("SELECT COUNT(*) FROM " & table & " WHERE Fk_Projekt = ?", f.PK_Project))
            Next
            Assert.Equal("2", Sql("SELECT COUNT(*) FROM Projekt_Vrstvy WHERE Fk_Projekt = ?", original))
            Assert.Equal("900", Sql("SELECT Kr_Roztec FROM Projekt_Vrstvy WHERE Fk_Material = 8 AND Fk_Projekt = ?", f.PK_Project))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub OpenLoadsTheProjectChosenFromTheList()
        Using p As New Program
            ' The project is saved from the first window and then opened into a second, new
            ' window, so its values can only come from the database.
            SavedProject(p, "Uložený")
            p.Main().mnuNew.PerformClick()
            Dim f = p.Project()
            Dim rows As New List(Of String)
            ' ChooseProject arms a timer for the modal list: it records each row's visible cells
            ' joined by " | ", selects the row with the matching name and clicks btnOpen. Single
            ' requires exactly one project in the list.
            Program.ChooseProject("Uložený", rows)
            f.mnuOpen.PerformClick()
            Assert.StartsWith("Uložený | " & CDate(Sql("SELECT Datum_Vytvoreni FROM Projekt")).ToShortDateString(), rows.Single())
            Assert.Equal("Formulář projektu: Uložený", f.Text)
            Assert.Equal("Uložený", f.txtProjektName.Text)
            Assert.Equal(2, f.grd.Rows.Count)
            ' The rafter group box and its values appear only after the rafter row (row 0) is
            ' activated.
            f.grd.Rows(0).Activate()
            Assert.True(f.grbKrokve.Visible)
            Assert.Equal("900", f.txtKrRoztec.Text)
            Assert.Equal("Minerální vata skelná", f.cboKrTypIzolace.Text)
            Assert.Equal(Messages.msg(Messages.Menu.Ulozeno), f.txtStav.Text)
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub CalculationOptionsAreSavedWithTheProject()
        Using p As New Program
            Dim f = SavedProject(p, "Volby")
            f.TabMain.SelectedTab = f.tabVypocet
            f.chkDimenzeU3D.Checked = True
            f.chkDimenze2DTeplota.Checked = True
            f.chkBilance730540.Checked = False
            f.chkSorpce.Checked = True
            f.txtCyklusLet.Text = "3"
            ' btnSave3 saves the options, and mnuSmaz clears them, so after reopening the check
            ' boxes can only come from the saved project. chkBilance13788 is never set by this
            ' test, yet it must read True.
            f.btnSave3.PerformClick()
            f.mnuSmaz.PerformClick()
            Program.ChooseProject("Volby")
            f.mnuOpen.PerformClick()
            Assert.Equal(New Object() {True, True, False, True, True, "3"},
                         New Object() {f.chkDimenzeU3D.Checked, f.chkDimenze2DTeplota.Checked, f.chkBilance730540.Checked, f.chkSorpce.Checked, f.chkBilance13788.Checked, f.txtCyklusLet.Text})
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub DescriptionIsSavedWithTheProject()
        Using p As New Program
            Dim f = SavedProject(p, "Popsaný")
            ' RichTextBox.Text uses a lone line feed for line breaks, so the vbLf text can be
            ' compared exactly after the round trip.
            f.RtfEditor.rtbDoc.Text = "Šikmá střecha" & vbLf & "nad obytným podkrovím"
            f.btnSaveProjekt.PerformClick()
            f.mnuSmaz.PerformClick()
            Assert.Equal("", f.RtfEditor.rtbDoc.Text)
            Program.ChooseProject("Popsaný")
            f.mnuOpen.PerformClick()
            Assert.Equal("Šikmá střecha" & vbLf & "nad obytným podkrovím", f.RtfEditor.rtbDoc.Text)
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheProjectOnlyAfterItsQuestion()
        Using p As New Program
            Dim f = SavedProject(p, "Smazat")
            ' WorkingDir's backslashes are turned into slashes for this platform. The folder gets
            ' a file so that the delete has to remove a folder that is not empty.
            Dim folder As String = Path.Combine(frmOptions.MySettings.WorkingDir.Replace("\", "/"), "Smazat")
            Directory.CreateDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "Naklady.dat"), "")
            Program.ChooseProject("Smazat")
            f.mnuOpen.PerformClick()
            ' The first delete question takes No and the project stays; the second question finds
            ' the queue empty and gets the default Yes.
            Program.Answers.Enqueue(DialogResult.No)
            f.mnuProjektRemove.PerformClick()
            Assert.Equal("1", Sql("SELECT COUNT(*) FROM Projekt"))
            f.mnuProjektRemove.PerformClick()
            Assert.False(Directory.Exists(folder))
            For Each table In {"Projekt", "Projekt_Vrstvy", "Projekt_Ekonomika", "Klima_Vypocet"}
                Assert.Equal("0", Sql("SELECT COUNT(*) FROM " & table))
            Next
            Assert.Contains(Messages.msg(Messages.Common.ZaznamSmazanInfo), Program.Messages)
            Assert.Equal("Nový projekt (neuloženo)", f.Text)
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub DeleteLeavesTheFolderOfTheProjectOpenedBefore()
        Using p As New Program
            Dim f = SavedProject(p, "Otevřený")
            Program.ChooseProject("Otevřený")
            f.mnuOpen.PerformClick()
            f.mnuSmaz.PerformClick()
            Program.AddLayer(f, "Sádrokartonová deska", "12,5", "0,22")
            f.txtProjektName.Text = "Nový"
            f.btnSaveProjekt.PerformClick()
            Dim work As String = frmOptions.MySettings.WorkingDir.Replace("\", "/")
            Directory.CreateDirectory(Path.Combine(work, "Otevřený"))
            Directory.CreateDirectory(Path.Combine(work, "Nový"))
            ' Remove acts on the project that was saved last ("Nový") and deletes its folder,
            ' while the folder of the project opened earlier in the same window stays.
            f.mnuProjektRemove.PerformClick()
            Assert.True(Directory.Exists(Path.Combine(work, "Otevřený")))
            Assert.False(Directory.Exists(Path.Combine(work, "Nový")))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub DeletingALayerKeepsTheNextLayersOwnValues()
        Using p As New Program
            Dim f = SavedProject(p, "Latě")
            Program.AddLayer(f, "Latě", "40", "0,13")
            f.txtLatRoztecLati.Text = "300"
            f.txtLatSirkaJedne.Text = "60"
            f.grd.Rows(0).Activate()
            f.grd.Rows(0).Selected = True
            ' ProcessDataGridViewKey, the grid's non-public key handler, deletes the selected
            ' rafter row as a pressed Delete key would. The lath row's 300 must stay with material
            ' 9, not move onto the board (40) that now precedes it.
            GetType(DataGridView).GetMethod("ProcessDataGridViewKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.grd, {New KeyEventArgs(Keys.Delete)})
            f.btnSaveProjekt.PerformClick()
            Assert.Equal("40|0.0 9|300.0", Sql("SELECT group_concat(Fk_Material || '|' || Lat_Roztec, ' ') FROM (SELECT * FROM Projekt_Vrstvy ORDER BY Cislo_Vrstvy)"))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub NumberFieldsTakeADecimalComma()
        Using p As New Program
            Dim f = p.Project()
            ' OnKeyPress is called directly on the text box: neither key may be swallowed, and a
            ' point must come out as a comma.
            Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic)
            For Each key In {","c, "."c}
                Dim e As New KeyPressEventArgs(key)
                onKeyPress.Invoke(f.txtKrLDreva, {e})
                Assert.False(e.Handled)
                Assert.Equal(","c, e.KeyChar)
            Next
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub UpAndDownMoveTheActiveLayer()
        Using p As New Program
            Dim f = p.Project()
            ' The grid must end left of the move buttons, so that the buttons do not cover it.
            Assert.True(f.grd.Right < f.btnUP.Left)
            Program.AddLayer(f, "Asfaltový pás", "4", "0,21")
            Program.AddLayer(f, "OSB deska", "15", "0,13")
            Program.AddLayer(f, "Sádrokartonová deska", "12,5", "0,22")
            ' The active row is the last one added. Trace with layers 47, 75, 40: UP gives 47, 40,
            ' 75; UP again gives 40, 47, 75; with row 1 active, Down gives 40, 75, 47, with
            ' thicknesses 12.5, 15 and 4.
            f.btnUP.PerformClick()
            f.btnUP.PerformClick()
            f.grd.Rows(1).Activate()
            f.btnDown.PerformClick()
            f.txtProjektName.Text = "Pořadí"
            f.btnSaveProjekt.PerformClick()
            Assert.Equal("40 75 47", Sql("SELECT group_concat(Fk_Material, ' ') FROM (SELECT Fk_Material FROM Projekt_Vrstvy ORDER BY Cislo_Vrstvy)"))
            Assert.Equal("12.5 15.0 4.0", Sql("SELECT group_concat(Tloustka_Vrstvy, ' ') FROM (SELECT Tloustka_Vrstvy FROM Projekt_Vrstvy ORDER BY Cislo_Vrstvy)"))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub PriceListIsSavedOnlyWithItsPassword()
        Using p As New Program
            p.Main().mnuCenik.PerformClick()
            ' The price list opens without blocking, since it is found open after the menu click
            ' has returned.
            Dim cenik = Application.OpenForms.OfType(Of frmCenik).Single()
            Dim grid As DataGridView = cenik.grd
            Dim price = grid.Columns("Cena (Kc/m2)").Index
            grid.CurrentCell = grid.Rows(0).Cells(price)
            grid.CurrentCell.Value = 70
            ' Moving the current cell to the next row takes the edit out of row 0 before saving.
            grid.CurrentCell = grid.Rows(1).Cells(price)
            AnswerInput("heslo")
            cenik.btnSaveProjekt.PerformClick()
            ' After the refused input the message is recorded and row 1 keeps its stored price of
            ' 62.
            Assert.Contains("Špatné heslo", Program.Messages)
            Assert.Equal("62", Sql("SELECT ""Cena (Kc/m2)"" FROM Cenik WHERE Pk_Cenik = 1"))
            ' With the second answer the same edited value of 70 is written.
            AnswerInput("grace")
            cenik.btnSaveProjekt.PerformClick()
            Assert.Equal("70", Sql("SELECT ""Cena (Kc/m2)"" FROM Cenik WHERE Pk_Cenik = 1"))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub SaveRefusesAProjectWithoutAName()
        Using p As New Program
            Dim f = p.Project()
            Program.AddLayer(f, "OSB deska", "15", "0,13")
            ' Without a name the save shows msg(57) and writes no project.
            f.btnSaveProjekt.PerformClick()
            Assert.Contains(Messages.msg(57), Program.Messages)
            Assert.Equal("0", Sql("SELECT COUNT(*) FROM Projekt"))
            NoErrorReported()
        End Using
    End Sub

    <Fact>
    Public Sub RaftersWithoutSpacingAreRefused()
        Using p As New Program
            Dim f = p.Project()
            Program.AddLayer(f, "OSB deska", "15", "0,13")
            Program.AddLayer(f, "Krokve", "160", "0,13")
            Dim rafters = f.grd.ActiveRow
            Dim grid As DataGridView = f.grd
            ' Leaving the rafter row without a spacing shows the spacing message once and keeps
            ' the rafter row active.
            grid.CurrentCell = grid.Rows(0).Cells("Tloustka_Vrstvy")
            Assert.Equal(1, Program.Messages.Where(Function(m) m = Messages.msg(Messages.Valid.EmptyRoztecKrokvi)).Count())
            ' The rafters stay the active row, so their spacing can still be filled in.
            Assert.Same(rafters, f.grd.ActiveRow)
            f.txtProjektName.Text = "Bez rozteče"
            ' The save repeats the same message, a second time, and writes no project.
            f.btnSaveProjekt.PerformClick()
            Assert.Equal(2, Program.Messages.Where(Function(m) m = Messages.msg(Messages.Valid.EmptyRoztecKrokvi)).Count())
            Assert.Equal("0", Sql("SELECT COUNT(*) FROM Projekt"))
            NoErrorReported()
        End Using
    End Sub
End Class
