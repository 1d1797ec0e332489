' Runs the project form's main cycle: closing with an unsaved-changes prompt, opening a project
' picked in a selection dialog, resetting to a blank project with default values, and saving. The
' layer grid shows only a fixed set of columns, labels them and attaches material and thickness
' drop-downs. Picking a material copies its constants and price into the layer row. SaveData
' checks the name, then inserts or updates the project header depending on m_STATE, renumbers the
' layers and writes the project key into the layer and economics rows. It then saves those rows
' and the calculation and climate parts before switching to update state. m_STATE, PK_Project,
' dataDir and the txtStav text, which marks pending changes, are shared across these handlers.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ClearForm sets this to "-1" for a new project, and SaveData replaces it with the key
    ''' returned by InsertProjectHeader. An empty value makes SaveData stop before any rows are
    ''' written.
    ''' </summary>
    Public Property PK_Project() As String
        Get
            Return m_PK_Project
        End Get
        Set(ByVal Value As String)
            m_PK_Project = Value
        End Set
    End Property

    ''' <summary>
    ''' Wraps the field fm. mnuOpen_Click declares its own local fm, which hides this field inside
    ''' that method.
    ''' </summary>
    Public Property fm1() As frmOptions
        Get
            Return fm
        End Get
        Set(ByVal Value As frmOptions)
            fm = Value
        End Set
    End Property

#Region "Nacitani"
    Private Sub frmProject_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The flag is cleared before any prompt, so it stays cleared even when the user then
        ' cancels the close.
        Me.m_bIsCalculating = False

        Dim s As DialogResult
        ' The menu caption doubles as the running-calculation marker. While it shows the stop
        ' text, the worker thread is aborted and the database connection is closed and opened
        ' again.
        If Me.mnuVypocti.Text = INIAccess.INIRead(frmMain.INIPath, Me.Name, "mnuVypoctiStop", "Zastav výpočet") Then
            Me.m_WorkerThread1.Abort()

            ClassShared.ADO.DisConnect()
            ClassShared.ADO.Connect()
        End If

        ' txtStav holding the change message means there are unsaved edits. Answering No cancels
        ' the close and keeps the form.
        If Me.txtStav.Text = Mess.Messages.msg(Mess.Messages.Menu.ZmenaQ) Then
            s = SVC.mboxq(Mess.Messages.msg(0))
            If s = DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        Me.Dispose()
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        ' The question is asked only when changes are pending and a project name is present. Any
        ' answer other than Yes keeps the current project.
        If Me.txtStav.Text = Mess.Messages.msg(Mess.Messages.Menu.ZmenaQ) Then
            If Me.txtProjektName.Text <> "" Then
                Dim r As DialogResult
                r = SVC.mboxq(Mess.Messages.msg(1) & vbCrLf & Mess.Messages.msg(2))
                If r <> DialogResult.Yes Then
                    Exit Sub
                End If
            End If
        End If

        ' The tab switch and graph clearing happen before the calculation check, so they take
        ' effect even when opening is refused.
        Me.TabMain.SelectedTab = Me.tabVstupni
        ClearGraphs()
        If Me.m_bIsCalculating Then
            SVC.mbox(Mess.Messages.msg(3))
            Exit Sub
        End If

        Dim fm As New frmProjectSelect
        fm.ShowDialog()

        ' An empty PK means the dialog returned no project. The notice is skipped when the tise
        ' setting is on.
        If fm.PK = "" Then
            If Not frmOptions.MySettings.tise Then
                SVC.mbox(Mess.Messages.msg(4))
            End If
            Exit Sub
        End If

        Me.LoadProjekt(fm.PK)
    End Sub

    Private Sub OnCtrlChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Every change of a bound control goes to SetUpdate, together with the justLoading flag.
        Me.SetUpdate(True, Me.justLoading)
    End Sub

#End Region

#Region "PUBLIC FUNCTIONS"
    ''' <summary>
    ''' Hides each band-0 column whose key is not in valueList, compared in upper case, so
    ''' "FK_MATERIAL" matches Fk_Material while Kr_Roztec is hidden. Columns are never unhidden
    ''' here.
    ''' </summary>
    Private Sub HideCols()
        Dim bfound As Boolean

        Dim valueList() As String = {"Cislo_Vrstvy", "Fk_Material", "Tloustka_Vrstvy", "Souc_Tepelne_Vodivosti", _
                       "Fak_Dif_Odporu", "Sd", "ed", "eh", "Hustota", "Vlhkost", "Cena_Izolace"}

        Dim col As UltraGridColumn
        For Each col In Me.grd.DisplayLayout.Bands(0).Columns
            bfound = False
            For Each s As String In valueList
                If UCase(col.Key) = UCase(s) Then
                    bfound = True
                    Exit For
                End If
            Next

            If bfound = False Then col.Hidden = True
        Next
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim fm As New frmAbout
        fm.ShowDialog()
    End Sub

    Private Sub mnuSmaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSmaz.Click
        ' Clearing is refused while a calculation runs.
        If Me.m_bIsCalculating Then
            SVC.mbox(Mess.Messages.msg(6))
            Exit Sub
        End If

        Me.ClearForm()
        Me.EnableTabs(True)

    End Sub

    ''' <summary>
    ''' Resets the form to a new project. "-1" is passed to LoadProjekt and LoadEKO and stored as
    ''' PK_Project, and insert_state makes the next SaveData insert a new header.
    ''' </summary>
    Private Sub ClearForm()
        Me.m_bIsCalculatingFinished = False
        Me.m_bPrintingFinished = False
        Me.txtProjektName.Text = ""
        Me.Text = "Nový projekt (neuloženo)"
        Me.txtDatumTvorby.Text = Date.Now.ToShortDateString()
        Me.ctrl.ClearControls()
        Me.LoadProjekt("-1")
        LoadEKO("-1")
        Me.PK_Project = "-1"
        dataDir = ""

        'Ekonomika
        Me.txtEko_Cena_Tepla.Text = "0"
        ' The guard matters because setting SelectedIndex to 0 on an empty list would throw.
        If Me.cboEko_Cena_Tepla_MJ.Items.Count > 0 Then Me.cboEko_Cena_Tepla_MJ.SelectedIndex = 0

        Me.txtEko_Udrzba.Text = "0"
        Me.txtEko_Urok.Text = "0"
        Me.txtEko_Uver.Text = "0"
        Me.txtEko_DobaSplatnostiUveru.Text = "0"
        ' Decimal defaults are written with a comma separator, as in "2,5" and "20,6".
        Me.txtEko_Inflace.Text = "2,5"
        Me.txtEko_Rocni_Rust_Tepla.Text = "5"

        Me.txtEkot_Int.Text = "20,6"
        Me.txtEkot_Ext.Text = "3,8"
        Me.txtEkot_DelkaOtop.Text = "242"
        Me.txtEko_Plocha_Strechy.Text = "1"
        Me.txtEkoZivotnost.Text = "50"
        Me.txtEko_Ucinnost.Text = "55"
        Me.txtEko_Diskont.Text = "5"

        Me.chkBilance13788.Checked = True
        Me.chkBilance730540.Checked = True
        Me.chkBilanceNavrhove.Checked = True
        Me.chkDimenzeU2D.Checked = True
        Me.chkDimenzeVlhkost2D.Checked = True
        Me.chkDimenze3DTeplota.Checked = True
        Me.chkSorpce.Checked = False

        ' The Integer 1 is converted implicitly to the text "1".
        Me.txtCyklusLet.Text = 1

        'Krovy
        Me.txtLatLIzolace.Text = ""
        Me.txtLatMIzolace.Text = ""
        Me.txtKrLIzolace.Text = ""
        Me.txtKrMIzolace.Text = ""

        'Rse, Rsi
        Me.UcKlima1.txtRse.Text = ""
        Me.UcKlima1.txtRsi.Text = ""

        ClearGraphs()
        ' In insert_state, SaveData calls InsertProjectHeader rather than UpdateProjectHeader.
        Me.m_STATE = DBE.rec_state.insert_state
        Me.TabMain.SelectedTab = Me.tabVstupni
        EnableTabs(True)
        EnableDisbaleTAB("")
    End Sub

#End Region

#Region "GRID"
    Private Sub grd_AfterCellListCloseUp(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grd.AfterCellListCloseUp
        ' The value is read before UpdateData commits the drop-down choice. Comparing it with the
        ' committed value tells a new material from re-picking the same one.
        Dim before As Object = grd.ActiveRow.Cells("fk_material").Value
        grd.UpdateData()
        ' A material picked for the row shows its group box and its thicknesses at once.
        Dim material As Object = grd.ActiveRow.Cells("fk_material").Value
        Me.EnableDisbaleTAB(ClassUF.nlTXT(material))
        Me.UpdateTloustkamaterialuCBOvGridu(ClassUF.nlTXT(material))
        If Not IsDBNull(material) Then
            ' A newly picked material fills the layer's constants, which the user may then overwrite.
            If Not material.Equals(before) Then
                ' The first row of dtMaterialFULL with this key supplies the constants, each
                ' passed through nlNUM.
                Dim m As DataRow = dtMaterialFULL.Select("Pk_Material= " & material)(0)
                For Each col As String In {"Souc_Tepelne_Vodivosti", "Fak_Dif_Odporu", "Sd", "ed", "eh", "Hustota", "Vlhkost"}
                    grd.ActiveRow.Cells(col).Value = ClassUF.nlNUM(m(col))
                Next
            End If
            If CInt(material) = 8 Or CInt(material) = 9 Then
                ' Rafters and battens are priced from their group box, with the new thickness; their
                ' own price-list rows only give the thickness list.
                KalkulaceCenyKr()
                KalkulaceCenyLat()
            Else
                ' The price list's price of the material, narrowed by the thickness as in KalkulaceCenyKr.
                Dim row() As DataRow = dtCenik.Select("fk_material = " & material)
                ' When the price list has several rows for the material, the layer thickness,
                ' converted with CInt, picks one. For example, rows for 100 and 120 with a cell
                ' value of 120 leave one row. Only a single match sets Cena_Izolace; no match or
                ' several matches leave the price as it was.
                If row.Length > 1 Then row = dtCenik.Select("fk_material = " & material & " And " & "Tloustka =" & CInt(ClassUF.nlNUM(grd.ActiveRow.Cells("Tloustka_Vrstvy").Value)))
                If row.Length = 1 Then grd.ActiveRow.Cells("Cena_Izolace").Value = ClassUF.nlNUM(row(0)("Cena (Kc/m2)"))
            End If
        End If
        ' Restores the default cursor once the updates are done.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout
        ' Columns are hidden first; the captions and widths below apply only to the columns that
        ' stay visible.
        HideCols()

        e.Layout.Bands(0).Columns("Cislo_Vrstvy").Header.Caption = Mess.Messages.msg(301)
        e.Layout.Bands(0).Columns("Fk_Material").Header.Caption = Mess.Messages.msg(302)
        e.Layout.Bands(0).Columns("Tloustka_Vrstvy").Header.Caption = "d (mm)"
        ' With the Symbol font, the Latin letters "l" and "m" in these captions render as Greek
        ' letters.
        e.Layout.Bands(0).Columns("Souc_Tepelne_Vodivosti").Header.Appearance.FontData.Name = "Symbol"
        e.Layout.Bands(0).Columns("Souc_Tepelne_Vodivosti").Header.Caption = "l  2)"
        e.Layout.Bands(0).Columns("Fak_Dif_Odporu").Header.Appearance.FontData.Name = "Symbol"
        e.Layout.Bands(0).Columns("Fak_Dif_Odporu").Header.Caption = "m  3)"
        e.Layout.Bands(0).Columns("Sd").Header.Caption = "Sd  3)"
        e.Layout.Bands(0).Columns("ed").Header.Caption = "ed  4)"
        e.Layout.Bands(0).Columns("eh").Header.Caption = "eh  4)"
        e.Layout.Bands(0).Columns("Hustota").Header.Caption = Mess.Messages.msg(303)
        e.Layout.Bands(0).Columns("Vlhkost").Header.Caption = "u  5)"
        e.Layout.Bands(0).Columns("Cena_Izolace").Header.Caption = Mess.Messages.msg(304)

        ' The query's WHERE 1=2 returns no rows, so the thickness list starts empty. The returned
        ' list is kept in valueListTloustka.
        valueListTloustka = ClassUltraFunc.CreateComboBoxColumns(Me.grd, _
                        e.Layout.Bands(0).Columns("Tloustka_Vrstvy"), _
                        "SELECT Nazev_Materialu, Pk_Material FROM material WHERE 1=2", _
                        "Nazev_Materialu", _
                        "Pk_Material")

        ' The material column takes its choices from UltraDropDown1, with the drop-down button
        ' always shown.
        Me.grd.DisplayLayout.Bands(0).Columns("fk_material").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDown
        Me.grd.DisplayLayout.Bands(0).Columns("fk_material").ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        Me.grd.DisplayLayout.Bands(0).Columns("fk_material").ValueList = UltraDropDown1

        e.Layout.AutoFitColumns = True
        e.Layout.Bands(0).Columns("Cislo_Vrstvy").Width = 60
        e.Layout.Bands(0).Columns("Fk_Material").Width = 230
        e.Layout.Bands(0).Columns("Tloustka_Vrstvy").Width = 60
        e.Layout.Bands(0).Columns("Souc_Tepelne_Vodivosti").Width = 40
        e.Layout.Bands(0).Columns("Sd").Width = 40
        e.Layout.Bands(0).Columns("ed").Width = 40
        e.Layout.Bands(0).Columns("eh").Width = 40
        e.Layout.Bands(0).Columns("Fak_Dif_Odporu").Width = 40
        e.Layout.Bands(0).Columns("Hustota").Width = 70
        e.Layout.Bands(0).Columns("Vlhkost").Width = 40
        e.Layout.Bands(0).Columns("Cena_Izolace").Width = 60

    End Sub

    Private Sub grd_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.AfterRowActivate
        ' Price recalculation is switched off while the tab state, thickness lists and bound
        ' controls are refreshed for the new row. It is switched back on only after
        ' ctrl.OnDataGridPosChanged.
        bPrekalkulovatCeny = False
        Dim row_ As DataRow = ClassUF.GetActiveRow(grd)

        If Not IsNothing(row_) Then
            Me.EnableDisbaleTAB(ClassUF.nlTXT(row_("fk_material")))
        Else
            ' With no active row, -1 is passed to the tab logic and an empty material to the
            ' thickness list.
            EnableDisbaleTAB(-1)
        End If

        Me.UpdateTloustkamaterialuCBOvGridu(If(IsNothing(row_), "", ClassUF.nlTXT(row_("fk_material"))))
        ' Both thickness combos are emptied on every row change.
        Me.cboLatTloustka_Vrstvy.Items.Clear()
        Me.cboKrTloustkaIzolace.Items.Clear()
        ctrl.OnDataGridPosChanged(grd)
        bPrekalkulovatCeny = True
    End Sub

#End Region

#Region "Ukladani"
    Private Sub btnSaveProjekt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveProjekt.Click
        Try
            ' The success message is shown unless the tise setting is on.
            SaveData(Not frmOptions.MySettings.tise)
        Catch ex As Exception
            SVC.gShowError(ex, "save")
        End Try
    End Sub

    ''' <summary>
    ''' Finds the material name by a linear scan of dtMaterial, comparing keys as text. DBNull, an
    ''' empty value or an unknown key all give "".
    ''' </summary>
    Private Function GetMaterial(ByVal val_ As Object) As String
        Dim value As String
        If IsDBNull(val_) Then
            Return ""
        End If

        value = val_

        If value = "" Then
            Return ""
        End If

        Dim row_ As DataRow

        For Each row_ In Me.dtMaterial.Rows
            If ClassUF.nlTXT(row_("pk_material")) = value Then
                Return ClassUF.nlTXT(row_("Nazev_Materialu"))
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Walks the grid rows and compares, by reference, the DataRow behind each row's DataRowView
    ''' with row_. The first match is activated and selected. Returns False when no grid row wraps
    ''' that DataRow.
    ''' </summary>
    Public Function _SelectRowByDataRow(ByVal row_ As DataRow) As Boolean
        Dim dr As UltraGridRow
        Dim row As DataRowView

        For Each dr In Me.grd.Rows
            row = dr.ListObject
            If row.Row Is row_ Then
                dr.Activate()
                dr.Selected = True
                Return True
            End If
        Next
        Return False
    End Function

    Private Function SaveData(Optional ByVal bShowMessagebox As Boolean = True) As Boolean
        Try

            If Me.txtProjektName.Text = "" Then
                SVC.mbox(Mess.Messages.msg(57))
                Me.TabMain.SelectedTab = Me.tabVstupni
                Me.txtProjektName.Focus()
                Return False
            Else
                ' Apostrophes are removed from the name before it goes into the title, the header
                ' and dataDir.
                Me.txtProjektName.Text = Replace(Me.txtProjektName.Text, "'", "")
            End If

            ' The title is set and the control values are saved before ValidateData runs, so a
            ' failed validation still leaves both changed.
            Me.Text = Mess.Messages.msg(311) & txtProjektName.Text

            Me.ctrl.SaveControlList()

            If Me.ValidateData = False Then Return False

            If Me.m_STATE = DBE.rec_state.insert_state Then
                ' An insert returns the new header key; an update keeps the existing PK_Project.
                Me.PK_Project = InsertProjectHeader(Me.txtProjektName.Text)
            Else
                UpdateProjectHeader(Me.txtProjektName.Text)
            End If
            ' The data directory is the working directory plus the project name, e.g.
            ' WorkingDir\Roof1.
            dataDir = frmOptions.MySettings.WorkingDir & "\" & Me.txtProjektName.Text

            If Me.PK_Project = "" Then
                SVC.mboxEx("Error of aplication: PK_Projekt = NULL")
                Return False
            End If

            Dim row As UltraGridRow = Me.grd.ActiveRow

            ' The active row is cleared and set again while bEnable_EnableDisableTAB is False, so
            ' the tab switching is skipped in the meantime. The same row ends up active.
            If Not IsNothing(Me.grd.ActiveRow) Then
                bEnable_EnableDisableTAB = False
                Me.grd.ActiveRow = Nothing
                Me.grd.ActiveRow = row
                bEnable_EnableDisableTAB = True
            End If

            Dim iPoradoveCislo As Integer = 1
            ' Layers are visited in their current cislo_vrstvy order and numbered from 1 without
            ' gaps, e.g. 1, 3, 7 becomes 1, 2, 3.
            Dim dv As New DataView(Me.dtProjekt, "", "cislo_vrstvy", DataViewRowState.CurrentRows)
            Dim f As Integer
            For f = 0 To dv.Count - 1
                If dv(f).Row.RowState <> DataRowState.Deleted Then
                    dv(f).Row("cislo_vrstvy") = iPoradoveCislo
                    iPoradoveCislo = iPoradoveCislo + 1

                    ' CInt throws if PK_Project is not numeric, and the outer Catch then reports
                    ' the error.
                    dv(f).Row("fk_Projekt") = CInt(Me.PK_Project)
                    dv(f).Row("Material_Vrstvy") = GetMaterial(dv(f).Row("Fk_Material"))
                End If
            Next

            Dim row_ As DataRow
            For Each row_ In Me.dtEKO.Rows
                If row_.RowState <> DataRowState.Deleted Then
                    row_("fk_Projekt") = CInt(Me.PK_Project)
                End If
            Next


            ' This list gives the layer-table columns that ctrl.SaveData writes through daProjekt.
            Dim colsOrder As String() = {"Pk_Projekt_Vrstvy", "Fk_projekt", "Material_Vrstvy", "Cislo_Vrstvy", _
                                         "Fk_Material", _
                                         "Tloustka_Vrstvy", _
                                         "Souc_Tepelne_Vodivosti", "Fak_Dif_Odporu", "Sd", "ed", "eh", _
                                         "Vlhkost", _
                                         "Cena_Izolace", "Hustota", _
                                         "Kr_Roztec", "Kr_Sirka_Jedne", "Kr_LDreva", "Kr_MDreva", "Kr_VlhkostDreva", "Kr_Hustota_Dreva", _
                                         "Kr_Typ_Izolace", "Kr_LIzolace", "Kr_MIzolace", "Kr_Tloustka_Izolace", _
                                         "Kr_Mezera", _
                                         "Lat_LDreva", "Lat_MDreva", "Lat_VlhkostDreva", "Lat_Roztec", "Lat_Hustota_Dreva", "Lat_Sirka_Jedne", "Lat_Typ_Izolace", "Lat_LIzolace", "Lat_MIzolace", "Lat_Tloustka_Izolace", "Kr_Sd_Parobrzda", "Kr_Parobrzda"}


            ' A failed layer save stops here, before the economics, calculation and climate data
            ' are saved.
            If ctrl.SaveData(dtProjekt, "Projekt_Vrstvy", "Pk_Projekt_Vrstvy", colsOrder, daProjekt) = False Then
                Return False
            End If

            Dim colsOrderInfo As String() = {"Pk_Ekonomika", "Fk_projekt", _
                                        "Cena_Tepla", "Cena_Tepla_MJ", "Ucinnost", "Rocni_Rust_Tepla", "Inflace", "Udrzba", "Uver", "Diskont", "Doba_splatnosti_uveru", "Urok", "Plocha_Strechy", "Zivotnost", _
                                        "t_intVzduch", "t_Ext", "Delka_Otop_Obdobi", "Info", _
                                        "tem", "Lokalita", "Oblast", "Exterier", "nadmVyska", "Vytapeni", "RhTrida", "Ti_n", "RhInt", "TypZemina", "LambdaZemina", "cRoZemina", "CelkW", "ObvodKce", "T_Prum_Anual", "T_Amp_Anual"}

            ' Control values go into the first dtEKO row, so dtEKO must have at least one row.
            ctrlProjektInfo.SaveControlList(Me.dtEKO.Rows(0))
            If ctrlProjektInfo.SaveData(dtEKO, "Projekt_Ekonomika", "Pk_Ekonomika", colsOrderInfo, daEKO) = False Then Return False

            Me.c_Vypocet.SaveData()

            ' The climate control gets the project key before it saves, so its data follows a
            ' newly inserted header.
            Me.UcKlima1.PK_Project = Me.PK_Project
            Me.UcKlima1.SaveData()

            Me.EnableTabs(True)

            ' From now on, saves update this header. SetUpdate(False, False) clears the changed
            ' state.
            Me.m_STATE = DBE.rec_state.update_state
            SetUpdate(False, False)

            If bShowMessagebox Then
                SVC.mbox(Mess.Messages.msg(58))
            End If

            Return True
        Catch ex As Exception
            ' After an error, the Function ends without a Return and so gives False.
            SVC.gShowError(ex, "SaveData")
        End Try

    End Function

    ''' <summary>
    ''' Enables or disables five tabs together; tabVstupni is not among them and stays usable.
    ''' </summary>
    Private Sub EnableTabs(ByVal enable_ As Boolean)
        Me.tabKlima.Enabled = enable_
        Me.tabVypocet.Enabled = enable_
        Me.TabVysledky.Enabled = enable_
        Me.tabEkonomika.Enabled = enable_
        Me.TabControlGraf.Enabled = enable_
    End Sub
#End Region

End Class
