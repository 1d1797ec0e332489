Imports Strecha.Mess
Imports DBE

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

#Region "Nacitani"
    ''' <summary>
    ''' Loads the materials and the price list, fills the lists, registers the bound controls with
    ''' the data object of their table and starts an empty project.
    ''' </summary>
    Private Sub frmProject_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If frmOptions.MySettings.Language <> "Cesky" Then
            Call INIAccess.Translate(Me)
        End If
        c_Vypocet = New clsProject(Me)

        ClassShared.ADO.GetDataTable("SELECT * FROM Material ORDER BY Nazev_Materialu", dtMaterial)
        dtMaterialFULL = dtMaterial
        ClassShared.ADO.GetDataTable("SELECT * FROM Cenik", dtCenik)
        Me.UltraDropDown1.DataSource = dtMaterial
        Me.UltraDropDown1.DisplayMember = "Nazev_Materialu"
        Me.UltraDropDown1.ValueMember = "Pk_Material"
        Me.grd.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        ' Mono widens the anchored grid by the tab page's growth before it scales it, so that it
        ' covers btnUP and btnDown; it ends beside them, as designed.
        Me.grd.Width = Me.btnUP.Left - 2 - Me.grd.Left

        ' Typ_Kce is the position in this list, 1 to 5.
        For i As Integer = 380 To 384
            Me.cboTypKonstrukce.Items.Add(New ClassList(Messages.msg(i), CStr(i - 379)))
        Next
        ' Cena_Tepla_MJ: 0 is a price per kWh, 1 per MJ.
        Me.cboEko_Cena_Tepla_MJ.Items.Add(New ClassList(Messages.msg(141), "0"))
        Me.cboEko_Cena_Tepla_MJ.Items.Add(New ClassList(Messages.msg(142), "1"))
        ' The air-gap states are the codes the calculation switches on.
        Me.cboKr_Mezera.Items.Add(New ClassList(Messages.msg(Message.I203T), "33"))
        Me.cboKr_Mezera.Items.Add(New ClassList(Messages.msg(Message.I204T), "2"))
        Me.cboKr_Mezera.Items.Add(New ClassList(Messages.msg(Message.I205T), "6"))
        Me.cboKr_Mezera.Items.Add(New ClassList(Messages.msg(Message.I206T), "13"))
        ' Kr_Parobrzda 0 means no vapour barrier.
        Me.cboKrParobrzda.Items.Add(New ClassList("žádná", "0"))
        For Each r As DataRow In dtMaterial.Rows
            If ClassUF.nlBOOL(r("Je_Izolace")) Then
                Me.cboKrTypIzolace.Items.Add(New ClassList(ClassUF.nlTXT(r("Nazev_Materialu")), ClassUF.nlTXT(r("Pk_Material"))))
                Me.cboLatTypIzolace.Items.Add(New ClassList(ClassUF.nlTXT(r("Nazev_Materialu")), ClassUF.nlTXT(r("Pk_Material"))))
            End If
            If ClassUF.nlBOOL(r("Je_Folie")) Then
                Me.cboKrParobrzda.Items.Add(New ClassList(ClassUF.nlTXT(r("Nazev_Materialu")), ClassUF.nlTXT(r("Pk_Material"))))
            End If
        Next

        Dim tables(2) As DataTable
        ClassShared.ADO.GetDataTable("SELECT * FROM Projekt_Vrstvy WHERE 1=2", tables(0))
        ClassShared.ADO.GetDataTable("SELECT * FROM Projekt_Ekonomika WHERE 1=2", tables(1))
        ClassShared.ADO.GetDataTable("SELECT * FROM Klima_Vypocet WHERE 1=2", tables(2))
        Dim objs() As ClassDataObj = {ctrl, ctrlProjektInfo, c_Vypocet.ctrl4}
        AddControls(Me, tables, objs)
        For Each o As ClassDataObj In objs
            AddHandler o.ControlValueChanged, AddressOf OnCtrlChanged
        Next

        ClearForm()
    End Sub

    ''' <summary>
    ''' Registers each bound control below parent, except those of the climate control, with the
    ''' data object of the first table that has its _DataField.
    ''' </summary>
    Private Sub AddControls(ByVal parent As Control, ByVal tables() As DataTable, ByVal objs() As ClassDataObj)
        For Each c As Object In parent.Controls
            If TypeOf c Is IDBEDataControl AndAlso c._DataField <> "" Then
                For i As Integer = 0 To tables.Length - 1
                    If tables(i).Columns.Contains(c._DataField) Then
                        objs(i).AddControl(c)
                        Exit For
                    End If
                Next
            End If
            If Not c Is Me.UcKlima1 Then AddControls(c, tables, objs)
        Next
    End Sub

    ''' <summary>
    ''' Loads the project's layers, calculation settings and climate; "-1" gives an empty project,
    ''' whose header and economics row ClearForm sets up.
    ''' </summary>
    Private Sub LoadProjekt(ByVal PK As String)
        justLoading = True
        dtProjekt = ClassShared.GetDataTable("SELECT * FROM Projekt_Vrstvy WHERE Fk_projekt = ? ORDER BY Cislo_Vrstvy", PK, daProjekt)
        Me.grd.DataSource = dtProjekt
        c_Vypocet.LoadData(PK)

        If PK <> "-1" Then
            Dim dt As DataTable = ClassShared.GetDataTable("SELECT Nazev_projektu, Datum_Vytvoreni FROM Projekt WHERE PK_Projekt = ?", PK)
            Me.txtProjektName.Text = ClassUF.nlTXT(dt.Rows(0)("Nazev_projektu"))
            If Not IsDBNull(dt.Rows(0)("Datum_Vytvoreni")) Then Me.txtDatumTvorby.Text = CDate(dt.Rows(0)("Datum_Vytvoreni")).ToShortDateString()
            Me.Text = Messages.msg(311) & Me.txtProjektName.Text
            dataDir = frmOptions.MySettings.WorkingDir & "\" & Me.txtProjektName.Text
            LoadEKO(PK)
            Me.m_STATE = DBE.rec_state.update_state
        End If

        Me.PK_Project = PK
        Me.UcKlima1.PK_Project = PK
        Me.UcKlima1.LoadProjectData(False, PK)
        EnableTabs(True)
        justLoading = False
        SetUpdate(False, True)
    End Sub

    ''' <summary>
    ''' Loads the project's economics row, a new one when it has none, with its description.
    ''' </summary>
    Private Sub LoadEKO(ByVal PK As String)
        dtEKO = ClassShared.GetDataTable("SELECT * FROM Projekt_Ekonomika WHERE Fk_Projekt = ?", PK, daEKO)
        If dtEKO.Rows.Count = 0 Then dtEKO.Rows.Add(dtEKO.NewRow())
        ctrlProjektInfo.ShowControls(dtEKO.Rows(0))
        If Me.txtProjektInfo.Text.StartsWith("{\rtf") Then
            Me.RtfEditor.rtbDoc.Rtf = Me.txtProjektInfo.Text
        Else
            Me.RtfEditor.rtbDoc.Text = Me.txtProjektInfo.Text
        End If
    End Sub
#End Region

#Region "Validace"
    ''' <summary>
    ''' Rafters (8) and battens (9) need their spacing and width before the layers can be saved.
    ''' </summary>
    Private Function ValidateData() As Boolean
        For Each r As DataRow In dtProjekt.Rows
            If r.RowState <> DataRowState.Deleted Then
                Select Case ClassUF.nlTXT(r("Fk_Material"))
                    Case "8"
                        If ClassUF.nlNUM(r("Kr_Roztec")) <= 0 Or ClassUF.nlNUM(r("Kr_Sirka_Jedne")) <= 0 Then
                            SVC.mbox(Messages.msg(Messages.Valid.EmptyRoztecKrokvi))
                            Return False
                        End If
                    Case "9"
                        If ClassUF.nlNUM(r("Lat_Roztec")) <= 0 Or ClassUF.nlNUM(r("Lat_Sirka_Jedne")) <= 0 Then
                            SVC.mbox(Messages.msg(Messages.Valid.EmptyRoztecLati))
                            Return False
                        End If
                End Select
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The rafter group box shows for a rafter layer (8), the batten one for a batten layer (9).
    ''' </summary>
    Private Sub EnableDisbaleTAB(ByVal fk_material As Object)
        If Not bEnable_EnableDisableTAB Then Exit Sub
        Me.grbKrokve.Visible = (CStr(fk_material) = "8")
        Me.grbLate.Visible = (CStr(fk_material) = "9")
    End Sub
#End Region

#Region "Ukladani"
    ''' <summary>
    ''' Saves a copy under a new name: a new header, and every row written again as a new row of
    ''' the copy.
    ''' </summary>
    Private Sub SaveAs()
        Dim name As String = SVC.mboxIn(Messages.msg(305), Me.txtProjektName.Text)
        If name = "" Then Exit Sub
        Me.txtProjektName.Text = name
        For Each dt As DataTable In New DataTable() {dtProjekt, dtEKO}
            dt.AcceptChanges()
            For Each r As DataRow In dt.Rows
                ' The grid may write into its active row while another row changes.
                r.AcceptChanges()
                r.SetAdded()
            Next
        Next
        c_Vypocet.SetAdded()
        Me.m_STATE = DBE.rec_state.insert_state
        SaveData(Not frmOptions.MySettings.tise)
    End Sub

    ''' <summary>
    ''' Writes the protocol of the finished calculation to protokolPath in the chosen format, unless
    ''' the options keep no protocol, marks it printed and opens it when the options ask for that.
    ''' </summary>
    Private Sub Print()
        If frmOptions.MySettings.ukladat >= 2 Or protokolPath = "" Then Exit Sub
        Dim protokol As String = Messages.msg(311) & Me.txtProjektName.Text & vbCrLf & Date.Now.ToString() & vbCrLf & vbCrLf & Me.rtb.Text
        If frmOptions.MySettings.formatUkladani = "rtf" Then
            Dim doc As New frmRTB.RtfTextBox
            doc.Text = protokol
            IO.File.WriteAllText(protokolPath, doc.Rtf)
        Else
            IO.File.WriteAllText(protokolPath, protokol, System.Text.Encoding.UTF8)
        End If
        m_bPrintingFinished = True
        If frmOptions.MySettings.OpenProtokol Then OpenProtokol()
    End Sub
#End Region

End Class
