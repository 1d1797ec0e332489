Partial Class frmProject
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProject))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuProjekt = New System.Windows.Forms.MenuItem
        Me.mnuSmaz = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuEnd = New System.Windows.Forms.MenuItem
        Me.mnuOpen = New System.Windows.Forms.MenuItem
        Me.mnuClose = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuSave = New System.Windows.Forms.MenuItem
        Me.mnuSaveAS = New System.Windows.Forms.MenuItem
        Me.mnuProjektRemove = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.mnuGrafy = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuVypocti = New System.Windows.Forms.MenuItem
        Me.mnupreCalc = New System.Windows.Forms.MenuItem
        Me.mnuExportExcel = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblCenaPaliva = New System.Windows.Forms.Label
        Me.statusbar1 = New System.Windows.Forms.StatusBar
        Me.panel1 = New System.Windows.Forms.StatusBarPanel
        Me.panel2 = New System.Windows.Forms.StatusBarPanel
        Me.lblT_ext = New System.Windows.Forms.Label
        Me.txtKrSdParobrzdy = New DBEClassTextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lblTIntVzduch = New System.Windows.Forms.Label
        Me.cboKr_Mezera = New DBE.ClassCombo
        Me.txtKrHustotaDreva = New DBEClassTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtKrMDreva = New DBEClassTextBox
        Me.txtKrMIzolace = New DBEClassTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtKrLDreva = New DBEClassTextBox
        Me.txtKrLIzolace = New DBEClassTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLatLDreva = New DBEClassTextBox
        Me.txtLatLIzolace = New DBEClassTextBox
        Me.txtLatHustotaDreva = New DBEClassTextBox
        Me.txtLatMDreva = New DBEClassTextBox
        Me.txtLatMIzolace = New DBEClassTextBox
        Me.chkDimenzeVlhkost3D = New DBE.ClassRadio
        Me.txtEkot_Ext = New DBEClassTextBox
        Me.txtEkot_Int = New DBEClassTextBox
        Me.lblInflaceTepla = New System.Windows.Forms.Label
        Me.lblInflace = New System.Windows.Forms.Label
        Me.lblUdrzba = New System.Windows.Forms.Label
        Me.lblUver = New System.Windows.Forms.Label
        Me.lblDobaSplatnostiUveru = New System.Windows.Forms.Label
        Me.lblUrok = New System.Windows.Forms.Label
        Me.cboEko_Cena_Tepla_MJ = New DBE.ClassCombo
        Me.txtEko_Rocni_Rust_Tepla = New DBEClassTextBox
        Me.txtEko_Inflace = New DBEClassTextBox
        Me.txtEko_Cena_Tepla = New DBEClassTextBox
        Me.txtEko_Urok = New DBEClassTextBox
        Me.txtEko_DobaSplatnostiUveru = New DBEClassTextBox
        Me.txtEko_Uver = New DBEClassTextBox
        Me.txtEko_Udrzba = New DBEClassTextBox
        Me.txtEko_Lokalita = New DBEClassTextBox
        Me.lblEko_Lokalita = New System.Windows.Forms.Label
        Me.txtEko_Tem = New DBEClassTextBox
        Me.lblEko_Tem = New System.Windows.Forms.Label
        Me.txtEko_TypZemina = New DBEClassTextBox
        Me.lblEko_TypZemina = New System.Windows.Forms.Label
        Me.txtEko_ObvodKce = New DBEClassTextBox
        Me.lblEko_ObvodKce = New System.Windows.Forms.Label
        Me.txtEko_CelkW = New DBEClassTextBox
        Me.lblEko_CelkW = New System.Windows.Forms.Label
        Me.txtEko_LambdaZemina = New DBEClassTextBox
        Me.lblEko_LambdaZemina = New System.Windows.Forms.Label
        Me.txtEko_cRoZemina = New DBEClassTextBox
        Me.lblEko_cRoZemina = New System.Windows.Forms.Label
        Me.txtEko_T_Prum_Anual = New DBEClassTextBox
        Me.lblEko_T_Prum_Anual = New System.Windows.Forms.Label
        Me.txtEko_T_Amp_Anual = New DBEClassTextBox
        Me.lblEko_T_Amp_anual = New System.Windows.Forms.Label
        Me.txtEko_Exterier = New DBEClassTextBox
        Me.lblEko_Exterier = New System.Windows.Forms.Label
        Me.txtEko_Oblast = New DBEClassTextBox
        Me.lblEko_Oblast = New System.Windows.Forms.Label
        Me.txtEko_mnm = New DBEClassTextBox
        Me.lblEko_mnm = New System.Windows.Forms.Label
        Me.txtEko_RhTrida = New DBEClassTextBox
        Me.lblEko_RhTrida = New System.Windows.Forms.Label
        Me.txtEko_RhInt = New DBEClassTextBox
        Me.lblEko_RhInt = New DBE.ClassLabel
        Me.txtEko_Ti_n = New DBEClassTextBox
        Me.lblEko_Ti_n = New DBE.ClassLabel
        Me.txtEko_Vytapeni = New DBEClassTextBox
        Me.lblEko_Vytapeni = New System.Windows.Forms.Label
        Me.lblEko_Pozn = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkDimenzeU3D = New DBE.ClassRadio
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboKrParobrzda = New DBE.ClassCombo
        Me.txtKrRoztec = New DBEClassTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkBilanceNavrhove = New DBE.ClassCheckBox
        Me.chkBilance730540 = New DBE.ClassCheckBox
        Me.chkBilance13788 = New DBE.ClassCheckBox
        Me.btnSaveKlima = New System.Windows.Forms.Button
        Me.txtEkoZivotnost = New DBEClassTextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.btnProchazetVlhkost = New System.Windows.Forms.RadioButton
        Me.btnProchazetTlak = New System.Windows.Forms.RadioButton
        Me.btnProchazetTeplotu = New System.Windows.Forms.RadioButton
        Me.btnSchemaRez = New System.Windows.Forms.RadioButton
        Me.btnSchemaRezSit = New System.Windows.Forms.RadioButton
        Me.btnDalsiMesic = New System.Windows.Forms.Button
        Me.btnMinulyMesic = New System.Windows.Forms.Button
        Me.btnAnimateVlhkost = New System.Windows.Forms.Button
        Me.btnIzotermy = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.btnSchemaTeOplt = New System.Windows.Forms.RadioButton
        Me.btnPovrchTeplota = New System.Windows.Forms.RadioButton
        Me.btnPovrchVlhkost = New System.Windows.Forms.RadioButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtKrVlhkostDreva = New DBEClassTextBox
        Me.txtLatVlhkostDreva = New DBEClassTextBox
        Me.txtEko_Ucinnost = New DBEClassTextBox
        Me.cboTypKonstrukce = New DBE.ClassCombo
        Me.chkSorpce = New DBE.ClassCheckBox
        Me.txtCyklusLet = New DBEClassTextBox
        Me.lblCyklusLet = New System.Windows.Forms.Label
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.lblTypKce = New System.Windows.Forms.Label
        Me.btnKlimaLoad = New System.Windows.Forms.Button
        Me.btnKlimaPruvodce = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnUP = New System.Windows.Forms.Button
        Me.btnVypocet = New System.Windows.Forms.Button
        Me.btnpreCalc = New System.Windows.Forms.Button
        Me.btnSave3 = New System.Windows.Forms.Button
        Me.txtEkot_DelkaOtop = New DBEClassTextBox
        Me.txtEko_Investice = New DBEClassTextBox
        Me.txtEko_Diskont = New DBEClassTextBox
        Me.UltraDropDown1 = New Infragistics.Win.UltraWinGrid.UltraDropDown
        Me.lblUcinnost = New System.Windows.Forms.Label
        Me.lblInvestice = New System.Windows.Forms.Label
        Me.lblDiskont = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.tabKlima = New System.Windows.Forms.TabPage
        Me.UcKlima1 = New Strecha.ucKlima
        Me.frmKlimaLokalita1 = New Strecha.frmKlimaLokalita
        Me.frmKlimaVnitrni1 = New Strecha.frmKlimaVnitrni
        Me.frmIzotermy = New Strecha.frmIzotermy
        Me.frmKlimaVenkovni1 = New Strecha.frmKlimaVenkovni
        Me.cboKrTloustkaIzolace = New DBE.ClassCombo
        Me.cboLatTloustka_Vrstvy = New DBE.ClassCombo
        Me.Label29 = New System.Windows.Forms.Label
        Me.TabMain = New System.Windows.Forms.TabControl
        Me.tabVstupni = New System.Windows.Forms.TabPage
        Me.tabProtokolInfo = New System.Windows.Forms.TabPage
        Me.lblInfo = New System.Windows.Forms.Label
        Me.txtProjektInfo = New DBEClassTextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtStav = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtDatumTvorby = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnSaveProjekt = New System.Windows.Forms.Button
        Me.txtProjektName = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.grbKrokve = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.lblmiKrIzol = New System.Windows.Forms.Label
        Me.rtb = New Strecha.frmRTB.RtfTextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cboKrTypIzolace = New DBE.ClassCombo
        Me.txtKrSirkaJedne = New DBEClassTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.grbLate = New System.Windows.Forms.GroupBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblmiLatIzol = New System.Windows.Forms.Label
        Me.cboLatTypIzolace = New DBE.ClassCombo
        Me.txtLatSirkaJedne = New DBEClassTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtLatRoztecLati = New DBEClassTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.tabEkonomika = New System.Windows.Forms.TabPage
        Me.gbTepZtraty = New System.Windows.Forms.GroupBox
        Me.gbEkonPosouzeni = New System.Windows.Forms.GroupBox
        Me.lblOtopObd = New System.Windows.Forms.Label
        Me.txtEko_Plocha_Strechy = New DBEClassTextBox
        Me.btnKlimaPruvodce2 = New System.Windows.Forms.Button
        Me.grbExterier = New System.Windows.Forms.GroupBox
        Me.grbInterier = New System.Windows.Forms.GroupBox
        Me.tabVypocet = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.chkDimenzeVlhkost2D = New DBE.ClassRadio
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkDimenzeU2D = New DBE.ClassRadio
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.RtfEditor = New frmRTB
        Me.chkDimenze3DTeplota = New DBE.ClassRadio
        Me.chkDimenze2DTeplota = New DBE.ClassRadio
        Me.TabVysledky = New System.Windows.Forms.TabPage
        Me.TabControlGraf = New System.Windows.Forms.TabControl
        Me.TabPageGrafRezy = New System.Windows.Forms.TabPage
        Me.pbGrafRezy = New System.Windows.Forms.PictureBox
        Me.pbBilanceVlhkosti = New System.Windows.Forms.PictureBox
        Me.TabPageGrafBilanceVlhkosti = New System.Windows.Forms.TabPage
        Me.btnBilance13788 = New System.Windows.Forms.RadioButton
        Me.btnBilance730540 = New System.Windows.Forms.RadioButton
        Me.pbGrafTeOpltSchema = New System.Windows.Forms.PictureBox
        Me.pbEkonomika = New System.Windows.Forms.PictureBox
        Me.pbGrafTeOplt = New System.Windows.Forms.PictureBox
        Me.tabPageGrafPovrchTeOplt = New System.Windows.Forms.TabPage
        Me.tabPageGrafEkonomika = New System.Windows.Forms.TabPage
        Me.tabPageRTB = New System.Windows.Forms.TabPage
        Me.btnEkonomika = New System.Windows.Forms.Button
        Me.btnEkonomikaReset = New System.Windows.Forms.Button
        Me.btnResetGraf = New System.Windows.Forms.Button
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.TimerProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.TimerEkonomika = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAnimace = New System.Windows.Forms.Timer(Me.components)
        Me.pbdape2 = New System.Windows.Forms.PictureBox
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabKlima.SuspendLayout()
        Me.TabMain.SuspendLayout()
        Me.tabVstupni.SuspendLayout()
        Me.tabProtokolInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grbKrokve.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.grbLate.SuspendLayout()
        Me.tabEkonomika.SuspendLayout()
        Me.gbTepZtraty.SuspendLayout()
        Me.gbEkonPosouzeni.SuspendLayout()
        Me.grbExterier.SuspendLayout()
        Me.grbInterier.SuspendLayout()
        Me.tabVypocet.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabVysledky.SuspendLayout()
        Me.TabControlGraf.SuspendLayout()
        Me.TabPageGrafRezy.SuspendLayout()
        Me.TabPageGrafBilanceVlhkosti.SuspendLayout()
        Me.tabPageGrafPovrchTeOplt.SuspendLayout()
        Me.tabPageGrafEkonomika.SuspendLayout()
        Me.tabPageRTB.SuspendLayout()
        Me.SuspendLayout()
        '
        'statusbar1
        '
        Me.statusbar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.statusbar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.panel1, Me.panel2})
        Me.statusbar1.ShowPanels = True
        Me.statusbar1.Text = ""
        '
        'panel1
        '
        Me.panel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.panel1.MinWidth = 100
        Me.panel1.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.Sunken
        Me.panel1.Style = System.Windows.Forms.StatusBarPanelStyle.Text
        '
        'panel2
        '
        Me.panel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.panel2.MinWidth = 700
        Me.panel2.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.Sunken
        Me.panel2.Style = System.Windows.Forms.StatusBarPanelStyle.Text
        '
        'mnuProjekt
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuProjekt})
        Me.mnuProjekt.Index = 0
        Me.mnuProjekt.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuSmaz, Me.mnuOpen, Me.mnuClose, Me.MenuItem8, Me.mnuSave, Me.mnuSaveAS, Me.mnuProjektRemove, Me.MenuItem33, Me.mnuPrint, Me.mnuGrafy, Me.MenuItem2, Me.mnuVypocti, Me.mnupreCalc, Me.MenuItem3, Me.mnuExportExcel, Me.MenuItem4, Me.mnuEnd})
        Me.mnuProjekt.MergeOrder = 0
        Me.mnuProjekt.Text = "Projekt"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNew.Text = "Nový projekt v novém okně"
        '
        'mnuSmaz
        '
        Me.mnuSmaz.Index = 2
        Me.mnuSmaz.Text = "Vyčistit formulář v aktivním okně"
        '
        'mnuEnd
        '
        Me.mnuEnd.Index = 17
        Me.mnuEnd.Text = "Konec"
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 1
        Me.mnuOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuOpen.Text = "Projekt z databáze otevřít v aktivním okně"
        '
        'mnuClose
        '
        Me.mnuClose.Index = 3
        Me.mnuClose.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.mnuClose.Text = "Zavřít aktivní okno"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 4
        Me.MenuItem8.Text = "-"
        '
        'mnuSave
        '
        Me.mnuSave.Index = 5
        Me.mnuSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuSave.Text = "Uložit projekt"
        '
        'mnuSaveAS
        '
        Me.mnuSaveAS.Index = 6
        Me.mnuSaveAS.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftS
        Me.mnuSaveAS.Text = "Uložit projekt jako..."
        '
        'mnuProjektRemove
        '
        Me.mnuProjektRemove.Index = 7
        Me.mnuProjektRemove.Shortcut = System.Windows.Forms.Shortcut.CtrlDel
        Me.mnuProjektRemove.Text = "Odstranit projekt z databáze"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 8
        Me.MenuItem33.Text = "-"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 9
        Me.mnuPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuPrint.Text = "Otevřít &protokol"
        '
        'mnuGrafy
        '
        Me.mnuGrafy.Index = 10
        Me.mnuGrafy.Shortcut = System.Windows.Forms.Shortcut.CtrlG
        Me.mnuGrafy.Text = "Zobrazit &grafy"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 11
        Me.MenuItem2.Text = "-"
        '
        'mnuVypocti
        '
        Me.mnuVypocti.Index = 12
        Me.mnuVypocti.Shortcut = System.Windows.Forms.Shortcut.CtrlF9
        Me.mnuVypocti.Text = INIAccess.INIRead(My.Forms.frmMain.INIPath, Me.Name, "mnuVypocti", "Přesný výpočet")
        '
        'mnupreCalc
        '
        Me.mnupreCalc.Index = 13
        Me.mnupreCalc.Shortcut = System.Windows.Forms.Shortcut.F9
        Me.mnupreCalc.Name = "mnupreCalc"
        Me.mnupreCalc.Text = "Orientační výpočet"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 14
        Me.MenuItem3.Text = "-"
        '
        'mnuExportExcel
        '
        Me.mnuExportExcel.Index = 15
        Me.mnuExportExcel.Checked = False
        Me.mnuExportExcel.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mnuExportExcel.Text = "&Export řezů do tabulky Excel"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 16
        Me.MenuItem4.Text = "-"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 60000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 100
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(273, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "typ izolace: "
        Me.ToolTip1.SetToolTip(Me.Label4, "U izolace Ursa označení skupiny tepelné vodivosti dle DIN 18 165")
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(255, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 15)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "typ izolace: "
        Me.ToolTip1.SetToolTip(Me.Label21, "U izolace Ursa označení skupiny tepelné vodivosti dle DIN 18 165.")
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(273, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 15)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "mezera nad izolací: "
        Me.ToolTip1.SetToolTip(Me.Label23, "Mezera mezi trámy v případě, že tloušťka izolace je menší než výška trámů.")
        '
        'lblCenaPaliva
        '
        Me.lblCenaPaliva.Location = New System.Drawing.Point(14, 149)
        Me.lblCenaPaliva.Name = "lblCenaPaliva"
        Me.lblCenaPaliva.Size = New System.Drawing.Size(150, 16)
        Me.lblCenaPaliva.TabIndex = 59
        Me.lblCenaPaliva.Text = "Současná cena tepla: "
        Me.ToolTip1.SetToolTip(Me.lblCenaPaliva, "Aktuální cena tepla.")
        '
        'lblT_ext
        '
        Me.lblT_ext.Location = New System.Drawing.Point(14, 53)
        Me.lblT_ext.Name = "lblT_ext"
        Me.lblT_ext.Size = New System.Drawing.Size(210, 15)
        Me.lblT_ext.TabIndex = 60
        Me.lblT_ext.Text = "Střední teplota exteriéru v otop. obd.:"
        Me.ToolTip1.SetToolTip(Me.lblT_ext, "Střední teplota prostředí na vnější straně konstrukce během otopného období.")
        '
        'txtKrSdParobrzdy
        '
        Me.txtKrSdParobrzdy._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtKrSdParobrzdy._DataField = "Kr_Sd_Parobrzda"
        Me.txtKrSdParobrzdy._EntryLength = CType(15, Short)
        Me.txtKrSdParobrzdy._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtKrSdParobrzdy._IsChanged = False
        Me.txtKrSdParobrzdy._SelectTextOnGotFocus = True
        Me.txtKrSdParobrzdy._SendTabAfterEnter = True
        Me.txtKrSdParobrzdy.Location = New System.Drawing.Point(361, 17)
        Me.txtKrSdParobrzdy.Name = "txtKrSdParobrzdy"
        Me.txtKrSdParobrzdy.Size = New System.Drawing.Size(30, 20)
        Me.txtKrSdParobrzdy.TabIndex = 3
        Me.txtKrSdParobrzdy.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtKrSdParobrzdy, "Ekvivalentní difusní tloušťka parobrzdy použité při rekontrukci shora.")
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(11, 133)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(130, 15)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "hustota trámu (kg/m3):"
        Me.ToolTip1.SetToolTip(Me.Label40, "Hustota je důležitá pro výpočet sorpčních vlastnosti dřeva a zabudované vlhkosti.")
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(11, 133)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(130, 15)
        Me.Label44.TabIndex = 5
        Me.Label44.Text = "hustota trámu (kg/m3):"
        Me.ToolTip1.SetToolTip(Me.Label44, "Hustota je důležitá pro výpočet sorpčních vlastnosti dřeva a zabudované vlhkosti.")
        Me.Label44.Visible = False
        '
        'lblTIntVzduch
        '
        Me.lblTIntVzduch.Location = New System.Drawing.Point(14, 29)
        Me.lblTIntVzduch.Name = "lblTIntVzduch"
        Me.lblTIntVzduch.Size = New System.Drawing.Size(183, 15)
        Me.lblTIntVzduch.TabIndex = 59
        Me.lblTIntVzduch.Text = "Střední teplota vzduchu vnitřní (°C):"
        Me.ToolTip1.SetToolTip(Me.lblTIntVzduch, "Střední teplota vnitřního vzduchu během otopného období.")
        '
        'cboKr_Mezera
        '
        Me.cboKr_Mezera._ClearItem = -1
        Me.cboKr_Mezera._ComboSaveMember = DBE.ClassCombo.enComboSaveMember.Value
        Me.cboKr_Mezera._DataField = "Kr_Mezera"
        Me.cboKr_Mezera._IsChanged = False
        Me.cboKr_Mezera.DisplayMember = "TEXT"
        Me.cboKr_Mezera.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKr_Mezera.DropDownWidth = 300
        Me.cboKr_Mezera.Location = New System.Drawing.Point(386, 67)
        Me.cboKr_Mezera.Name = "cboKr_Mezera"
        Me.cboKr_Mezera.Size = New System.Drawing.Size(140, 21)
        Me.cboKr_Mezera.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cboKr_Mezera, "Mezera mezi trámy nad tepelnou izolací (pokud je tloušťka izolace menší než výška t" & _
                "rámů).")
        Me.cboKr_Mezera.ValueMember = "VAL"
        '
        'txtKrHustotaDreva
        '
        Me.txtKrHustotaDreva._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtKrHustotaDreva._DataField = "Kr_Hustota_Dreva"
        Me.txtKrHustotaDreva._EntryLength = CType(15, Short)
        Me.txtKrHustotaDreva._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtKrHustotaDreva._IsChanged = False
        Me.txtKrHustotaDreva._SelectTextOnGotFocus = True
        Me.txtKrHustotaDreva._SendTabAfterEnter = True
        Me.txtKrHustotaDreva.Location = New System.Drawing.Point(168, 128)
        Me.txtKrHustotaDreva.Name = "txtKrHustotaDreva"
        Me.txtKrHustotaDreva.Size = New System.Drawing.Size(64, 20)
        Me.txtKrHustotaDreva.TabIndex = 11
        Me.txtKrHustotaDreva.Text = "450"
        Me.ToolTip1.SetToolTip(Me.txtKrHustotaDreva, "Hustota je důležitá pro výpočet sorpčních vlastnosti dřeva a zabudované vlhkosti.")
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(264, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 15)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Sd parobrzdy (m):"
        Me.ToolTip1.SetToolTip(Me.Label14, "Ekvivalentní difusní tloušťka parobrzdy použité při rekontrukci shora.")
        '
        'txtKrMDreva
        '
        Me.txtKrMDreva._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtKrMDreva._DataField = "Kr_MDreva"
        Me.txtKrMDreva._EntryLength = CType(15, Short)
        Me.txtKrMDreva._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtKrMDreva._IsChanged = False
        Me.txtKrMDreva._SelectTextOnGotFocus = True
        Me.txtKrMDreva._SendTabAfterEnter = True
        Me.txtKrMDreva.Location = New System.Drawing.Point(168, 80)
        Me.txtKrMDreva.Name = "txtKrMDreva"
        Me.txtKrMDreva.Size = New System.Drawing.Size(64, 20)
        Me.txtKrMDreva.TabIndex = 9
        Me.txtKrMDreva.Text = "150"
        Me.ToolTip1.SetToolTip(Me.txtKrMDreva, "Faktor difusního odporu trámu.")
        '
        'txtKrMIzolace
        '
        Me.txtKrMIzolace._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtKrMIzolace._DataField = "Kr_MIzolace"
        Me.txtKrMIzolace._EntryLength = CType(15, Short)
        Me.txtKrMIzolace._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtKrMIzolace._IsChanged = False
        Me.txtKrMIzolace._SelectTextOnGotFocus = True
        Me.txtKrMIzolace._SendTabAfterEnter = True
        Me.txtKrMIzolace.Location = New System.Drawing.Point(386, 120)
        Me.txtKrMIzolace.Name = "txtKrMIzolace"
        Me.txtKrMIzolace.Size = New System.Drawing.Size(64, 20)
        Me.txtKrMIzolace.TabIndex = 21
        Me.txtKrMIzolace.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtKrMIzolace, "Faktor difusního odporu izolace mezi trámy.")
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(22, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 15)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "trámu :"
        Me.ToolTip1.SetToolTip(Me.Label8, "Faktor difusního odporu trámu.")
        '
        'txtKrLDreva
        '
        Me.txtKrLDreva._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtKrLDreva._DataField = "Kr_LDreva"
        Me.txtKrLDreva._EntryLength = CType(15, Short)
        Me.txtKrLDreva._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtKrLDreva._IsChanged = False
        Me.txtKrLDreva._SelectTextOnGotFocus = True
        Me.txtKrLDreva._SendTabAfterEnter = True
        Me.txtKrLDreva.Location = New System.Drawing.Point(168, 55)
        Me.txtKrLDreva.Name = "txtKrLDreva"
        Me.txtKrLDreva.Size = New System.Drawing.Size(64, 20)
        Me.txtKrLDreva.TabIndex = 8
        Me.txtKrLDreva.Text = "0.18"
        Me.ToolTip1.SetToolTip(Me.txtKrLDreva, "Součinitel tepelné vodivosti trámu.")
        '
        'txtKrLIzolace
        '
        Me.txtKrLIzolace._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtKrLIzolace._DataField = "Kr_LIzolace"
        Me.txtKrLIzolace._EntryLength = CType(15, Short)
        Me.txtKrLIzolace._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtKrLIzolace._IsChanged = False
        Me.txtKrLIzolace._SelectTextOnGotFocus = True
        Me.txtKrLIzolace._SendTabAfterEnter = True
        Me.txtKrLIzolace.Location = New System.Drawing.Point(386, 94)
        Me.txtKrLIzolace.Name = "txtKrLIzolace"
        Me.txtKrLIzolace.Size = New System.Drawing.Size(64, 20)
        Me.txtKrLIzolace.TabIndex = 20
        Me.txtKrLIzolace.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtKrLIzolace, "Součinitel tepelné vodivosti izolace mezi trámy.")
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label9.Location = New System.Drawing.Point(21, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "trámu :"
        Me.ToolTip1.SetToolTip(Me.Label9, "Součinitel tepelné vodivosti trámu.")
        '
        'txtLatLDreva
        '
        Me.txtLatLDreva._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtLatLDreva._DataField = "Lat_LDreva"
        Me.txtLatLDreva._EntryLength = CType(15, Short)
        Me.txtLatLDreva._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtLatLDreva._IsChanged = False
        Me.txtLatLDreva._SelectTextOnGotFocus = True
        Me.txtLatLDreva._SendTabAfterEnter = True
        Me.txtLatLDreva.Location = New System.Drawing.Point(178, 59)
        Me.txtLatLDreva.Name = "txtLatLDreva"
        Me.txtLatLDreva.Size = New System.Drawing.Size(64, 20)
        Me.txtLatLDreva.TabIndex = 2
        Me.txtLatLDreva.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtLatLDreva, "Součinitel tepelné vodivosti latě.")
        '
        'txtLatLIzolace
        '
        Me.txtLatLIzolace._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtLatLIzolace._DataField = "Lat_LIzolace"
        Me.txtLatLIzolace._EntryLength = CType(15, Short)
        Me.txtLatLIzolace._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtLatLIzolace._IsChanged = False
        Me.txtLatLIzolace._SelectTextOnGotFocus = True
        Me.txtLatLIzolace._SendTabAfterEnter = True
        Me.txtLatLIzolace.Location = New System.Drawing.Point(372, 62)
        Me.txtLatLIzolace.Name = "txtLatLIzolace"
        Me.txtLatLIzolace.Size = New System.Drawing.Size(64, 20)
        Me.txtLatLIzolace.TabIndex = 8
        Me.txtLatLIzolace.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtLatLIzolace, "Součinitel tepelné vodivosti latě.")
        '
        'txtLatHustotaDreva
        '
        Me.txtLatHustotaDreva._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtLatHustotaDreva._DataField = "Lat_Hustota_Dreva"
        Me.txtLatHustotaDreva._EntryLength = CType(15, Short)
        Me.txtLatHustotaDreva._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtLatHustotaDreva._IsChanged = False
        Me.txtLatHustotaDreva._SelectTextOnGotFocus = True
        Me.txtLatHustotaDreva._SendTabAfterEnter = True
        Me.txtLatHustotaDreva.Location = New System.Drawing.Point(178, 128)
        Me.txtLatHustotaDreva.Name = "txtLatHustotaDreva"
        Me.txtLatHustotaDreva.Size = New System.Drawing.Size(64, 20)
        Me.txtLatHustotaDreva.TabIndex = 5
        Me.txtLatHustotaDreva.Text = "450"
        Me.ToolTip1.SetToolTip(Me.txtLatHustotaDreva, "Hustota je důležitá pro výpočet sorpčních vlastnosti dřeva a zabudované vlhkosti.")
        Me.txtLatHustotaDreva.Visible = False
        '
        'txtLatMDreva
        '
        Me.txtLatMDreva._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtLatMDreva._DataField = "Lat_MDreva"
        Me.txtLatMDreva._EntryLength = CType(15, Short)
        Me.txtLatMDreva._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtLatMDreva._IsChanged = False
        Me.txtLatMDreva._SelectTextOnGotFocus = True
        Me.txtLatMDreva._SendTabAfterEnter = True
        Me.txtLatMDreva.Location = New System.Drawing.Point(178, 82)
        Me.txtLatMDreva.Name = "txtLatMDreva"
        Me.txtLatMDreva.Size = New System.Drawing.Size(64, 20)
        Me.txtLatMDreva.TabIndex = 3
        Me.txtLatMDreva.Text = "150"
        Me.ToolTip1.SetToolTip(Me.txtLatMDreva, "Faktor difusního odporu latě.")
        '
        'txtLatMIzolace
        '
        Me.txtLatMIzolace._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtLatMIzolace._DataField = "Lat_MIzolace"
        Me.txtLatMIzolace._EntryLength = CType(15, Short)
        Me.txtLatMIzolace._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtLatMIzolace._IsChanged = False
        Me.txtLatMIzolace._SelectTextOnGotFocus = True
        Me.txtLatMIzolace._SendTabAfterEnter = True
        Me.txtLatMIzolace.Location = New System.Drawing.Point(372, 85)
        Me.txtLatMIzolace.Name = "txtLatMIzolace"
        Me.txtLatMIzolace.Size = New System.Drawing.Size(64, 20)
        Me.txtLatMIzolace.TabIndex = 9
        Me.txtLatMIzolace.Text = "150"
        Me.ToolTip1.SetToolTip(Me.txtLatMIzolace, "Faktor difusního odporu izolace v příčném roštu.")
        '
        'chkDimenzeVlhkost3D
        '
        Me.chkDimenzeVlhkost3D._CheckedValue = "True"
        Me.chkDimenzeVlhkost3D._ClearChecked = False
        Me.chkDimenzeVlhkost3D._DataField = "BilanceOkraj3D"
        Me.chkDimenzeVlhkost3D._IsChanged = False
        Me.chkDimenzeVlhkost3D._NotCheckedValue = "False"
        Me.chkDimenzeVlhkost3D.Location = New System.Drawing.Point(16, 48)
        Me.chkDimenzeVlhkost3D.Name = "chkDimenzeVlhkost3D"
        Me.chkDimenzeVlhkost3D.Size = New System.Drawing.Size(440, 22)
        Me.chkDimenzeVlhkost3D.TabIndex = 1
        Me.chkDimenzeVlhkost3D.Text = "Zateplení v příčném roštu uvažovat jako nestejnorodou vrstvu (3D model)"
        Me.ToolTip1.SetToolTip(Me.chkDimenzeVlhkost3D, "3D výpočet kondenzace je časově náročnější!")
        '
        'txtEkot_Ext
        '
        Me.txtEkot_Ext._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEkot_Ext._DataField = "t_Ext"
        Me.txtEkot_Ext._EntryLength = CType(15, Short)
        Me.txtEkot_Ext._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEkot_Ext._IsChanged = False
        Me.txtEkot_Ext._SelectTextOnGotFocus = True
        Me.txtEkot_Ext._SendTabAfterEnter = True
        Me.txtEkot_Ext.Location = New System.Drawing.Point(222, 50)
        Me.txtEkot_Ext.Name = "txtEkot_Ext"
        Me.txtEkot_Ext.Size = New System.Drawing.Size(40, 20)
        Me.txtEkot_Ext.TabIndex = 1
        Me.txtEkot_Ext.Text = ""
        Me.txtEkot_Ext.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEkot_Ext, "Střední teplota prostředí na vnější straně konstrukce během otopného období.")
        '
        'txtEkot_Int
        '
        Me.txtEkot_Int._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEkot_Int._DataField = "t_intVzduch"
        Me.txtEkot_Int._EntryLength = CType(15, Short)
        Me.txtEkot_Int._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEkot_Int._IsChanged = False
        Me.txtEkot_Int._SelectTextOnGotFocus = True
        Me.txtEkot_Int._SendTabAfterEnter = True
        Me.txtEkot_Int.Location = New System.Drawing.Point(222, 26)
        Me.txtEkot_Int.Name = "txtEkot_Int"
        Me.txtEkot_Int.Size = New System.Drawing.Size(40, 20)
        Me.txtEkot_Int.TabIndex = 0
        Me.txtEkot_Int.Text = "20,6"
        Me.txtEkot_Int.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEkot_Int, "Střední teplota vnitřního vzduchu během otopného období.")
        '
        'lblInflaceTepla
        '
        Me.lblInflaceTepla.Location = New System.Drawing.Point(14, 173)
        Me.lblInflaceTepla.Name = "lblInflaceTepla"
        Me.lblInflaceTepla.Size = New System.Drawing.Size(200, 16)
        Me.lblInflaceTepla.TabIndex = 60
        Me.lblInflaceTepla.Text = "Očekávaná inflace ceny tepla (% p.a.):"
        Me.ToolTip1.SetToolTip(Me.lblInflaceTepla, "Předpokládaný roční růst ceny tepla.")
        '
        'lblInflace
        '
        Me.lblInflace.Location = New System.Drawing.Point(14, 245)
        Me.lblInflace.Name = "lblInflace"
        Me.lblInflace.Size = New System.Drawing.Size(150, 16)
        Me.lblInflace.TabIndex = 60
        Me.lblInflace.Text = "Očekávaná inflace (% p.a.):"
        Me.ToolTip1.SetToolTip(Me.lblInflace, "Předpokládaný roční růst cen.")
        '
        'lblUdrzba
        '
        Me.lblUdrzba.Location = New System.Drawing.Point(14, 221)
        Me.lblUdrzba.Name = "lblUdrzba"
        Me.lblUdrzba.Size = New System.Drawing.Size(200, 16)
        Me.lblUdrzba.TabIndex = 60
        Me.lblUdrzba.Text = "Náklady na údržbu (tis. Kč/rok)."
        Me.ToolTip1.SetToolTip(Me.lblUdrzba, "Roční náklady na údržbu konstrukce.")
        '
        'lblUver
        '
        Me.lblUver.Location = New System.Drawing.Point(14, 53)
        Me.lblUver.Name = "lblUver"
        Me.lblUver.Size = New System.Drawing.Size(150, 16)
        Me.lblUver.TabIndex = 60
        Me.lblUver.Text = "Úvěr (tis. Kč):"
        Me.ToolTip1.SetToolTip(Me.lblUver, "Částka hrazená úvěrem")
        '
        'lblDobaSplatnostiUveru
        '
        Me.lblDobaSplatnostiUveru.Location = New System.Drawing.Point(14, 101)
        Me.lblDobaSplatnostiUveru.Name = "lblDobaSplatnostiUveru"
        Me.lblDobaSplatnostiUveru.Size = New System.Drawing.Size(200, 16)
        Me.lblDobaSplatnostiUveru.TabIndex = 60
        Me.lblDobaSplatnostiUveru.Text = "Doba splatnosti úvěru (let):"
        Me.ToolTip1.SetToolTip(Me.lblDobaSplatnostiUveru, "Doba splatnosti úvěru v letech.")
        '
        'lblUrok
        '
        Me.lblUrok.Location = New System.Drawing.Point(14, 77)
        Me.lblUrok.Name = "lblUrok"
        Me.lblUrok.Size = New System.Drawing.Size(150, 16)
        Me.lblUrok.TabIndex = 60
        Me.lblUrok.Text = "Úrok úvěru (% p.a.)"
        Me.ToolTip1.SetToolTip(Me.lblUrok, "Nominální úrok úvěru, ze kterého je projekt financován.")
        '
        'cboEko_Cena_Tepla_MJ
        '
        Me.cboEko_Cena_Tepla_MJ._ClearItem = -1
        Me.cboEko_Cena_Tepla_MJ._ComboSaveMember = DBE.ClassCombo.enComboSaveMember.Value
        Me.cboEko_Cena_Tepla_MJ._DataField = "Cena_Tepla_MJ"
        Me.cboEko_Cena_Tepla_MJ._IsChanged = False
        Me.cboEko_Cena_Tepla_MJ.DisplayMember = "TEXT"
        Me.cboEko_Cena_Tepla_MJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEko_Cena_Tepla_MJ.Location = New System.Drawing.Point(267, 146)
        Me.cboEko_Cena_Tepla_MJ.Name = "cboEko_Cena_Tepla_MJ"
        Me.cboEko_Cena_Tepla_MJ.Size = New System.Drawing.Size(77, 21)
        Me.cboEko_Cena_Tepla_MJ.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboEko_Cena_Tepla_MJ, "Vyberte jednotky, ve kterých je udána cena tepla.")
        Me.cboEko_Cena_Tepla_MJ.ValueMember = "VAL"
        '
        'txtEko_Rocni_Rust_Tepla
        '
        Me.txtEko_Rocni_Rust_Tepla._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Rocni_Rust_Tepla._DataField = "Rocni_Rust_Tepla"
        Me.txtEko_Rocni_Rust_Tepla._EntryLength = CType(15, Short)
        Me.txtEko_Rocni_Rust_Tepla._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Rocni_Rust_Tepla._IsChanged = False
        Me.txtEko_Rocni_Rust_Tepla._SelectTextOnGotFocus = True
        Me.txtEko_Rocni_Rust_Tepla._SendTabAfterEnter = True
        Me.txtEko_Rocni_Rust_Tepla.Location = New System.Drawing.Point(222, 170)
        Me.txtEko_Rocni_Rust_Tepla.Name = "txtEko_Rocni_Rust_Tepla"
        Me.txtEko_Rocni_Rust_Tepla.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Rocni_Rust_Tepla.TabIndex = 2
        Me.txtEko_Rocni_Rust_Tepla.Text = "5"
        Me.ToolTip1.SetToolTip(Me.txtEko_Rocni_Rust_Tepla, "Předpokládaný roční růst ceny tepla (inflace ceny tepla).")
        '
        'txtEko_Inflace
        '
        Me.txtEko_Inflace._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Inflace._DataField = "Inflace"
        Me.txtEko_Inflace._EntryLength = CType(15, Short)
        Me.txtEko_Inflace._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Inflace._IsChanged = False
        Me.txtEko_Inflace._SelectTextOnGotFocus = True
        Me.txtEko_Inflace._SendTabAfterEnter = True
        Me.txtEko_Inflace.Location = New System.Drawing.Point(222, 242)
        Me.txtEko_Inflace.Name = "txtEko_Inflace"
        Me.txtEko_Inflace.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Inflace.TabIndex = 2
        Me.txtEko_Inflace.Text = "2,5"
        Me.ToolTip1.SetToolTip(Me.txtEko_Inflace, "Předpokládaný roční růst cen.")
        '
        'txtEko_Cena_Tepla
        '
        Me.txtEko_Cena_Tepla._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Cena_Tepla._DataField = "Cena_Tepla"
        Me.txtEko_Cena_Tepla._EntryLength = CType(15, Short)
        Me.txtEko_Cena_Tepla._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Cena_Tepla._IsChanged = False
        Me.txtEko_Cena_Tepla._SelectTextOnGotFocus = True
        Me.txtEko_Cena_Tepla._SendTabAfterEnter = True
        Me.txtEko_Cena_Tepla.Location = New System.Drawing.Point(222, 146)
        Me.txtEko_Cena_Tepla.Name = "txtEko_Cena_Tepla"
        Me.txtEko_Cena_Tepla.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Cena_Tepla.TabIndex = 0
        Me.txtEko_Cena_Tepla.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtEko_Cena_Tepla, "Aktuální cena tepla.")
        '
        'txtEko_Urok
        '
        Me.txtEko_Urok._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Urok._DataField = "Urok"
        Me.txtEko_Urok._EntryLength = CType(15, Short)
        Me.txtEko_Urok._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Urok._IsChanged = False
        Me.txtEko_Urok._SelectTextOnGotFocus = True
        Me.txtEko_Urok._SendTabAfterEnter = True
        Me.txtEko_Urok.Location = New System.Drawing.Point(222, 74)
        Me.txtEko_Urok.Name = "txtEko_Urok"
        Me.txtEko_Urok.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Urok.TabIndex = 2
        Me.txtEko_Urok.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtEko_Urok, "Nominální úrok úvěru, ze kterého je projekt financován.")
        '
        'txtEko_DobaSplatnostiUveru
        '
        Me.txtEko_DobaSplatnostiUveru._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_DobaSplatnostiUveru._DataField = "Doba_Splatnosti_Uveru"
        Me.txtEko_DobaSplatnostiUveru._EntryLength = CType(15, Short)
        Me.txtEko_DobaSplatnostiUveru._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_DobaSplatnostiUveru._IsChanged = False
        Me.txtEko_DobaSplatnostiUveru._SelectTextOnGotFocus = True
        Me.txtEko_DobaSplatnostiUveru._SendTabAfterEnter = True
        Me.txtEko_DobaSplatnostiUveru.Location = New System.Drawing.Point(222, 98)
        Me.txtEko_DobaSplatnostiUveru.Name = "txtEko_DobaSplatnostiUveru"
        Me.txtEko_DobaSplatnostiUveru.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_DobaSplatnostiUveru.TabIndex = 2
        Me.txtEko_DobaSplatnostiUveru.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtEko_DobaSplatnostiUveru, "Doba splatnosti úvěru (roků):")
        '
        'txtEko_Uver
        '
        Me.txtEko_Uver._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Uver._DataField = "Uver"
        Me.txtEko_Uver._EntryLength = CType(15, Short)
        Me.txtEko_Uver._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Uver._IsChanged = False
        Me.txtEko_Uver._SelectTextOnGotFocus = True
        Me.txtEko_Uver._SendTabAfterEnter = True
        Me.txtEko_Uver.Location = New System.Drawing.Point(222, 50)
        Me.txtEko_Uver.Name = "txtEko_Uver"
        Me.txtEko_Uver.Size = New System.Drawing.Size(70, 20)
        Me.txtEko_Uver.TabIndex = 2
        Me.txtEko_Uver.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtEko_Uver, "Částka hrazená úvěrem")
        '
        'txtEko_Udrzba
        '
        Me.txtEko_Udrzba._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Udrzba._DataField = "Udrzba"
        Me.txtEko_Udrzba._EntryLength = CType(15, Short)
        Me.txtEko_Udrzba._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Udrzba._IsChanged = False
        Me.txtEko_Udrzba._SelectTextOnGotFocus = True
        Me.txtEko_Udrzba._SendTabAfterEnter = True
        Me.txtEko_Udrzba.Location = New System.Drawing.Point(222, 218)
        Me.txtEko_Udrzba.Name = "txtEko_Udrzba"
        Me.txtEko_Udrzba.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Udrzba.TabIndex = 2
        Me.txtEko_Udrzba.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtEko_Udrzba, "Roční náklady na údržbu konstrukce.")
        '
        'txtEko_Lokalita
        '
        Me.txtEko_Lokalita._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Lokalita._DataField = "Lokalita"
        Me.txtEko_Lokalita._EntryType = DBE.ClassTextBox.enEntryType.Str
        Me.txtEko_Lokalita._IsChanged = False
        Me.txtEko_Lokalita._SelectTextOnGotFocus = True
        Me.txtEko_Lokalita._SendTabAfterEnter = True
        Me.txtEko_Lokalita.Location = New System.Drawing.Point(172, 25)
        Me.txtEko_Lokalita.Name = "txtEko_Lokalita"
        Me.txtEko_Lokalita.Size = New System.Drawing.Size(200, 20)
        Me.txtEko_Lokalita.TabIndex = 1
        Me.txtEko_Lokalita.Text = ""
        Me.txtEko_Lokalita.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_Lokalita, "Lokalita stavby")
        '
        'lblEko_Lokalita
        '
        Me.lblEko_Lokalita.Location = New System.Drawing.Point(16, 29)
        Me.lblEko_Lokalita.Name = "lblEko_Lokalita"
        Me.lblEko_Lokalita.Size = New System.Drawing.Size(150, 15)
        Me.lblEko_Lokalita.TabIndex = 59
        Me.lblEko_Lokalita.Text = "Lokalita stavby:"
        '
        'txtEko_Tem
        '
        Me.txtEko_Tem._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Tem._DataField = "tem"
        Me.txtEko_Tem._EntryLength = CType(15, Short)
        Me.txtEko_Tem._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Tem._IsChanged = False
        Me.txtEko_Tem._SelectTextOnGotFocus = True
        Me.txtEko_Tem._SendTabAfterEnter = True
        Me.txtEko_Tem.Location = New System.Drawing.Point(222, 122)
        Me.txtEko_Tem.Name = "txtEko_tem"
        Me.txtEko_Tem.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Tem.TabIndex = 1
        Me.txtEko_Tem.Text = ""
        Me.txtEko_Tem.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_Tem, "Venkovní teplota při zahájení otopného období")
        '
        'lblEko_Tem
        '
        Me.lblEko_Tem.Location = New System.Drawing.Point(16, 125)
        Me.lblEko_Tem.Name = "lblEko_tem"
        Me.lblEko_Tem.Size = New System.Drawing.Size(150, 15)
        Me.lblEko_Tem.TabIndex = 59
        Me.lblEko_Tem.Text = "tem:"
        Me.ToolTip1.SetToolTip(Me.lblEko_Tem, "Venkovní teplota při zahájení otopného období")
        '
        'txtEko_TypZemina
        '
        Me.txtEko_TypZemina._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_TypZemina._DataField = "TypZemina"
        Me.txtEko_TypZemina._EntryLength = CType(15, Short)
        Me.txtEko_TypZemina._EntryType = DBE.ClassTextBox.enEntryType.Str
        Me.txtEko_TypZemina._IsChanged = False
        Me.txtEko_TypZemina._SelectTextOnGotFocus = True
        Me.txtEko_TypZemina._SendTabAfterEnter = True
        Me.txtEko_TypZemina.Location = New System.Drawing.Point(222, 150)
        Me.txtEko_TypZemina.Name = "txtEko_TypZemina"
        Me.txtEko_TypZemina.Size = New System.Drawing.Size(150, 20)
        Me.txtEko_TypZemina.TabIndex = 1
        Me.txtEko_TypZemina.Text = ""
        Me.txtEko_TypZemina.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_TypZemina, "typ zeminy v okolí konstrukce")
        '
        'lblEko_TypZemina
        '
        Me.lblEko_TypZemina.Location = New System.Drawing.Point(14, 153)
        Me.lblEko_TypZemina.Name = "lblEko_TypZemina"
        Me.lblEko_TypZemina.Size = New System.Drawing.Size(200, 15)
        Me.lblEko_TypZemina.TabIndex = 59
        Me.lblEko_TypZemina.Text = "Typ zeminy:"
        Me.ToolTip1.SetToolTip(Me.lblEko_TypZemina, "typ zeminy v okolí konstrukce")
        '
        'txtEko_ObvodKce
        '
        Me.txtEko_ObvodKce._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_ObvodKce._DataField = "ObvodKce"
        Me.txtEko_ObvodKce._EntryLength = CType(15, Short)
        Me.txtEko_ObvodKce._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_ObvodKce._IsChanged = False
        Me.txtEko_ObvodKce._SelectTextOnGotFocus = True
        Me.txtEko_ObvodKce._SendTabAfterEnter = True
        Me.txtEko_ObvodKce.Location = New System.Drawing.Point(222, 246)
        Me.txtEko_ObvodKce.Name = "txtEko_Obvodkce"
        Me.txtEko_ObvodKce.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_ObvodKce.TabIndex = 1
        Me.txtEko_ObvodKce.Text = ""
        Me.txtEko_ObvodKce.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_ObvodKce, "Obvod podlahy (vnější)(m)")
        '
        'lblEko_ObvodKce
        '
        Me.lblEko_ObvodKce.Location = New System.Drawing.Point(14, 249)
        Me.lblEko_ObvodKce.Name = "lblEko_Obvodkce"
        Me.lblEko_ObvodKce.Size = New System.Drawing.Size(200, 15)
        Me.lblEko_ObvodKce.TabIndex = 59
        Me.lblEko_ObvodKce.Text = "Obvod podlahy (vnější) (m):"
        Me.ToolTip1.SetToolTip(Me.lblEko_ObvodKce, "Obvod podlahy")
        '
        'txtEko_CelkW
        '
        Me.txtEko_CelkW._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_CelkW._DataField = "CelkW"
        Me.txtEko_CelkW._EntryLength = CType(15, Short)
        Me.txtEko_CelkW._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_CelkW._IsChanged = False
        Me.txtEko_CelkW._SelectTextOnGotFocus = True
        Me.txtEko_CelkW._SendTabAfterEnter = True
        Me.txtEko_CelkW.Location = New System.Drawing.Point(222, 222)
        Me.txtEko_CelkW.Name = "txtEko_celkw"
        Me.txtEko_CelkW.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_CelkW.TabIndex = 1
        Me.txtEko_CelkW.Text = ""
        Me.txtEko_CelkW.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_CelkW, "Tlouštka obvodových zdí kolem podlahy")
        '
        'lblEko_CelkW
        '
        Me.lblEko_CelkW.Location = New System.Drawing.Point(14, 225)
        Me.lblEko_CelkW.Name = "lblEko_celkw"
        Me.lblEko_CelkW.Size = New System.Drawing.Size(200, 15)
        Me.lblEko_CelkW.TabIndex = 59
        Me.lblEko_CelkW.Text = "Tlouštka obvodových zdí (m):"
        Me.ToolTip1.SetToolTip(Me.lblEko_CelkW, "Tlouštka obvodových zdí kolem podlahy")
        '
        'txtEko_LambdaZemina
        '
        Me.txtEko_LambdaZemina._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_LambdaZemina._DataField = "LambdaZemina"
        Me.txtEko_LambdaZemina._EntryLength = CType(15, Short)
        Me.txtEko_LambdaZemina._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_LambdaZemina._IsChanged = False
        Me.txtEko_LambdaZemina._SelectTextOnGotFocus = True
        Me.txtEko_LambdaZemina._SendTabAfterEnter = True
        Me.txtEko_LambdaZemina.Location = New System.Drawing.Point(222, 174)
        Me.txtEko_LambdaZemina.Name = "txtEko_lambdaZemina"
        Me.txtEko_LambdaZemina.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_LambdaZemina.TabIndex = 1
        Me.txtEko_LambdaZemina.Text = ""
        Me.txtEko_LambdaZemina.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_LambdaZemina, "Součinitel tepelné vodivosti zeminy")
        '
        'lblEko_LambdaZemina
        '
        Me.lblEko_LambdaZemina.Location = New System.Drawing.Point(14, 177)
        Me.lblEko_LambdaZemina.Name = "lblEko_lambdaZemina"
        Me.lblEko_LambdaZemina.Size = New System.Drawing.Size(200, 15)
        Me.lblEko_LambdaZemina.TabIndex = 59
        Me.lblEko_LambdaZemina.Text = "Souč. tepelné vodivosti zeminy:"
        Me.ToolTip1.SetToolTip(Me.lblEko_LambdaZemina, "Součinitel tepelné vodivosti zeminy")
        '
        'txtEko_cRoZemina
        '
        Me.txtEko_cRoZemina._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_cRoZemina._DataField = "cRoZemina"
        Me.txtEko_cRoZemina._EntryLength = CType(15, Short)
        Me.txtEko_cRoZemina._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_cRoZemina._IsChanged = False
        Me.txtEko_cRoZemina._SelectTextOnGotFocus = True
        Me.txtEko_cRoZemina._SendTabAfterEnter = True
        Me.txtEko_cRoZemina.Location = New System.Drawing.Point(222, 198)
        Me.txtEko_cRoZemina.Name = "txtEko_cRoZemina"
        Me.txtEko_cRoZemina.Size = New System.Drawing.Size(150, 20)
        Me.txtEko_cRoZemina.TabIndex = 1
        Me.txtEko_cRoZemina.Text = ""
        Me.txtEko_cRoZemina.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_cRoZemina, "Objemová tepelná kapacita zeminy")
        '
        'lblEko_cRoZemina
        '
        Me.lblEko_cRoZemina.Location = New System.Drawing.Point(14, 201)
        Me.lblEko_cRoZemina.Name = "lblEko_cRoZemina"
        Me.lblEko_cRoZemina.Size = New System.Drawing.Size(200, 15)
        Me.lblEko_cRoZemina.TabIndex = 59
        Me.lblEko_cRoZemina.Text = "Objemová tepelná kapacita zeminy:"
        Me.ToolTip1.SetToolTip(Me.lblEko_cRoZemina, "Objemová tepelná kapacita zeminy")
        '
        'txtEko_T_Prum_Anual
        '
        Me.txtEko_T_Prum_Anual._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_T_Prum_Anual._DataField = "T_Prum_Anual"
        Me.txtEko_T_Prum_Anual._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_T_Prum_Anual._IsChanged = False
        Me.txtEko_T_Prum_Anual._SelectTextOnGotFocus = True
        Me.txtEko_T_Prum_Anual._SendTabAfterEnter = True
        Me.txtEko_T_Prum_Anual.Location = New System.Drawing.Point(273, 133)
        Me.txtEko_T_Prum_Anual.Name = "txtEko_T_Prum_anual"
        Me.txtEko_T_Prum_Anual.Size = New System.Drawing.Size(100, 20)
        Me.txtEko_T_Prum_Anual.TabIndex = 1
        Me.txtEko_T_Prum_Anual.Text = ""
        Me.txtEko_T_Prum_Anual.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_T_Prum_Anual, "Roční průměrná teplota venkovního vzduchu")
        '
        'lblEko_T_Prum_Anual
        '
        Me.lblEko_T_Prum_Anual.Location = New System.Drawing.Point(16, 137)
        Me.lblEko_T_Prum_Anual.Name = "lblEko_T_Prum_anual"
        Me.lblEko_T_Prum_Anual.Size = New System.Drawing.Size(250, 15)
        Me.lblEko_T_Prum_Anual.TabIndex = 59
        Me.lblEko_T_Prum_Anual.Text = "Roční průměrná teplota venkovního vzduchu:"
        '
        'txtEko_T_Amp_Anual
        '
        Me.txtEko_T_Amp_Anual._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_T_Amp_Anual._DataField = "T_amp_Anual"
        Me.txtEko_T_Amp_Anual._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_T_Amp_Anual._IsChanged = False
        Me.txtEko_T_Amp_Anual._SelectTextOnGotFocus = True
        Me.txtEko_T_Amp_Anual._SendTabAfterEnter = True
        Me.txtEko_T_Amp_Anual.Location = New System.Drawing.Point(273, 160)
        Me.txtEko_T_Amp_Anual.Name = "txtEko_T_amp_Anual"
        Me.txtEko_T_Amp_Anual.Size = New System.Drawing.Size(100, 20)
        Me.txtEko_T_Amp_Anual.TabIndex = 1
        Me.txtEko_T_Amp_Anual.BackColor = System.Drawing.Color.LightGray
        Me.txtEko_T_Amp_Anual.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtEko_T_Amp_Anual, "Roční amplituda kolísání teploty venkovního vzduchu")
        '
        'lblEko_T_Amp_anual
        '
        Me.lblEko_T_Amp_anual.Location = New System.Drawing.Point(16, 164)
        Me.lblEko_T_Amp_anual.Name = "lblEko_T_amp_Anual"
        Me.lblEko_T_Amp_anual.Size = New System.Drawing.Size(250, 15)
        Me.lblEko_T_Amp_anual.TabIndex = 59
        Me.lblEko_T_Amp_anual.Text = "Roční amplituda teploty venkovního vzduchu:"
        '
        'txtEko_Exterier
        '
        Me.txtEko_Exterier._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Exterier._DataField = "Exterier"
        Me.txtEko_Exterier._EntryType = DBE.ClassTextBox.enEntryType.Str
        Me.txtEko_Exterier._IsChanged = False
        Me.txtEko_Exterier._SelectTextOnGotFocus = True
        Me.txtEko_Exterier._SendTabAfterEnter = True
        Me.txtEko_Exterier.Location = New System.Drawing.Point(172, 106)
        Me.txtEko_Exterier.Name = "txtEko_Exterier"
        Me.txtEko_Exterier.Size = New System.Drawing.Size(200, 20)
        Me.txtEko_Exterier.TabIndex = 1
        Me.txtEko_Exterier.Text = ""
        Me.txtEko_Exterier.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_Exterier, "Prostředí na venkovní straně")
        '
        'lblEko_Exterier
        '
        Me.lblEko_Exterier.Location = New System.Drawing.Point(16, 110)
        Me.lblEko_Exterier.Name = "lblEko_Exterier"
        Me.lblEko_Exterier.Size = New System.Drawing.Size(150, 15)
        Me.lblEko_Exterier.TabIndex = 59
        Me.lblEko_Exterier.Text = "Prostředí na venkovní straně:"
        '
        'txtEko_Oblast
        '
        Me.txtEko_Oblast._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Oblast._DataField = "Oblast"
        Me.txtEko_Oblast._EntryType = DBE.ClassTextBox.enEntryType.First
        Me.txtEko_Oblast._IsChanged = False
        Me.txtEko_Oblast._SelectTextOnGotFocus = True
        Me.txtEko_Oblast._SendTabAfterEnter = True
        Me.txtEko_Oblast.Location = New System.Drawing.Point(172, 52)
        Me.txtEko_Oblast.Name = "txtEko_Oblast"
        Me.txtEko_Oblast.Size = New System.Drawing.Size(90, 20)
        Me.txtEko_Oblast.TabIndex = 1
        Me.txtEko_Oblast.Text = ""
        Me.txtEko_Oblast.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_Oblast, "Oblast stavby")
        '
        'lblEko_Oblast
        '
        Me.lblEko_Oblast.Location = New System.Drawing.Point(16, 56)
        Me.lblEko_Oblast.Name = "lblEko_Oblast"
        Me.lblEko_Oblast.Size = New System.Drawing.Size(150, 15)
        Me.lblEko_Oblast.TabIndex = 59
        Me.lblEko_Oblast.Text = "Klimatická oblast:"
        '
        'txtEko_mnm
        '
        Me.txtEko_mnm._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_mnm._DataField = "nadmVyska"
        Me.txtEko_mnm._EntryLength = CType(15, Short)
        Me.txtEko_mnm._EntryType = DBE.ClassTextBox.enEntryType.First
        Me.txtEko_mnm._IsChanged = False
        Me.txtEko_mnm._SelectTextOnGotFocus = True
        Me.txtEko_mnm._SendTabAfterEnter = True
        Me.txtEko_mnm.Location = New System.Drawing.Point(172, 79)
        Me.txtEko_mnm.Name = "txtEko_mnm"
        Me.txtEko_mnm.Size = New System.Drawing.Size(90, 20)
        Me.txtEko_mnm.TabIndex = 1
        Me.txtEko_mnm.Text = ""
        Me.txtEko_mnm.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_mnm, "Nadmořská výška")
        '
        'lblEko_mnm
        '
        Me.lblEko_mnm.Location = New System.Drawing.Point(16, 83)
        Me.lblEko_mnm.Name = "lblEko_mnm"
        Me.lblEko_mnm.Size = New System.Drawing.Size(150, 15)
        Me.lblEko_mnm.TabIndex = 59
        Me.lblEko_mnm.Text = "Nadmořská výška:"
        '
        'txtEko_RhTrida
        '
        Me.txtEko_RhTrida._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_RhTrida._DataField = "RhTrida"
        Me.txtEko_RhTrida._EntryType = DBE.ClassTextBox.enEntryType.Str
        Me.txtEko_RhTrida._IsChanged = False
        Me.txtEko_RhTrida._SelectTextOnGotFocus = True
        Me.txtEko_RhTrida._SendTabAfterEnter = True
        Me.txtEko_RhTrida.Location = New System.Drawing.Point(172, 52)
        Me.txtEko_RhTrida.Name = "txtEko_RhTrida"
        Me.txtEko_RhTrida.Size = New System.Drawing.Size(200, 20)
        Me.txtEko_RhTrida.TabIndex = 1
        Me.txtEko_RhTrida.Text = ""
        Me.txtEko_RhTrida.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_RhTrida, "Vlhkostní třída interieru")
        '
        'lblEko_RhTrida
        '
        Me.lblEko_RhTrida.Location = New System.Drawing.Point(16, 56)
        Me.lblEko_RhTrida.Name = "lblEko_RhTrida"
        Me.lblEko_RhTrida.Size = New System.Drawing.Size(150, 15)
        Me.lblEko_RhTrida.TabIndex = 59
        Me.lblEko_RhTrida.Text = "Vlhkostní třída:"
        '
        'txtEko_RhInt
        '
        Me.txtEko_RhInt._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_RhInt._DataField = "RhInt"
        Me.txtEko_RhInt._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_RhInt._IsChanged = False
        Me.txtEko_RhInt._SelectTextOnGotFocus = True
        Me.txtEko_RhInt._SendTabAfterEnter = True
        Me.txtEko_RhInt.Location = New System.Drawing.Point(172, 79)
        Me.txtEko_RhInt.Name = "txtEko_RhInt"
        Me.txtEko_RhInt.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_RhInt.TabIndex = 1
        Me.txtEko_RhInt.Text = ""
        Me.txtEko_RhInt.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_RhInt, "Vlhkost návrhová vnitřní (%)")
        '
        'lblEko_RhInt
        '
        Me.lblEko_RhInt.Location = New System.Drawing.Point(16, 83)
        Me.lblEko_RhInt.Name = "lblEko_RhInt"
        Me.lblEko_RhInt.Size = New System.Drawing.Size(150, 15)
        Me.lblEko_RhInt.TabIndex = 59
        Me.lblEko_RhInt.Text = "Vlhkost návrhová vnitřní (%):"
        '
        'txtEko_Ti_n
        '
        Me.txtEko_Ti_n._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Ti_n._DataField = "Ti_n"
        Me.txtEko_Ti_n._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Ti_n._IsChanged = False
        Me.txtEko_Ti_n._SelectTextOnGotFocus = True
        Me.txtEko_Ti_n._SendTabAfterEnter = True
        Me.txtEko_Ti_n.Location = New System.Drawing.Point(172, 106)
        Me.txtEko_Ti_n.Name = "txtEko_Ti_n"
        Me.txtEko_Ti_n.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Ti_n.TabIndex = 1
        Me.txtEko_Ti_n.Text = ""
        Me.txtEko_Ti_n.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_Ti_n, "Teplota návrhová vnitřní (°C)")
        '
        'lblEko_Ti_n
        '
        Me.lblEko_Ti_n.Location = New System.Drawing.Point(16, 110)
        Me.lblEko_Ti_n.Name = "lblEko_Ti_n"
        Me.lblEko_Ti_n.Size = New System.Drawing.Size(150, 15)
        Me.lblEko_Ti_n.TabIndex = 59
        Me.lblEko_Ti_n.Text = "Teplota návrhová vnitřní (°C):"
        '
        'txtEko_Vytapeni
        '
        Me.txtEko_Vytapeni._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Vytapeni._DataField = "Vytapeni"
        Me.txtEko_Vytapeni._EntryType = DBE.ClassTextBox.enEntryType.Str
        Me.txtEko_Vytapeni._IsChanged = False
        Me.txtEko_Vytapeni._SelectTextOnGotFocus = True
        Me.txtEko_Vytapeni._SendTabAfterEnter = True
        Me.txtEko_Vytapeni.Location = New System.Drawing.Point(172, 25)
        Me.txtEko_Vytapeni.Name = "txtEko_Vytapeni"
        Me.txtEko_Vytapeni.Size = New System.Drawing.Size(200, 20)
        Me.txtEko_Vytapeni.TabIndex = 1
        Me.txtEko_Vytapeni.Text = ""
        Me.txtEko_Vytapeni.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_Vytapeni, "Způsob vytápění")
        '
        'lblEko_Vytapeni
        '
        Me.lblEko_Vytapeni.Location = New System.Drawing.Point(16, 29)
        Me.lblEko_Vytapeni.Name = "lblEko_Vytapeni"
        Me.lblEko_Vytapeni.Size = New System.Drawing.Size(150, 15)
        Me.lblEko_Vytapeni.TabIndex = 59
        Me.lblEko_Vytapeni.Text = "Způsob vytápění:"
        '
        'lblEko_Pozn
        '
        Me.lblEko_Pozn.Location = New System.Drawing.Point(450, 400)
        Me.lblEko_Pozn.Name = "lblEko_Pozn"
        Me.lblEko_Pozn.Size = New System.Drawing.Size(300, 50)
        Me.lblEko_Pozn.TabIndex = 59
        Me.lblEko_Pozn.Text = "Hodnoty v šedých textových polích doporučujeme kvůli zachování konzistence dat měn" & _
            "it jen pomocí 'Průvodce'!!!"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(273, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 15)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "tloušťka izolace (mm): "
        Me.ToolTip1.SetToolTip(Me.Label13, "U izolace Ursa označení skupiny tepelné vodivosti dle DIN 18 165.")
        '
        'chkDimenzeU3D
        '
        Me.chkDimenzeU3D._CheckedValue = "True"
        Me.chkDimenzeU3D._ClearChecked = False
        Me.chkDimenzeU3D._DataField = "Dimenze3D"
        Me.chkDimenzeU3D._IsChanged = False
        Me.chkDimenzeU3D._NotCheckedValue = "False"
        Me.chkDimenzeU3D.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkDimenzeU3D.Location = New System.Drawing.Point(16, 57)
        Me.chkDimenzeU3D.Name = "chkDimenzeU3D"
        Me.chkDimenzeU3D.Size = New System.Drawing.Size(446, 22)
        Me.chkDimenzeU3D.TabIndex = 1
        Me.chkDimenzeU3D.Text = "Zateplení v příčném roštu uvažovat jako nestejnorodou vrstvu (3D model)"
        Me.ToolTip1.SetToolTip(Me.chkDimenzeU3D, "3D výpočet  je časově  náročný!")
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(256, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(111, 15)
        Me.Label15.TabIndex = 45
        Me.Label15.Text = "tloušťka izolace (mm): "
        Me.ToolTip1.SetToolTip(Me.Label15, "U izolace Ursa označení skupiny tepelné vodivosti dle DIN 18 165.")
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(9, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Parobrzda: "
        Me.ToolTip1.SetToolTip(Me.Label18, "Parobrzda při rekonstrukci shora")
        '
        'cboKrParobrzda
        '
        Me.cboKrParobrzda._ClearItem = -1
        Me.cboKrParobrzda._ComboSaveMember = DBE.ClassCombo.enComboSaveMember.Value
        Me.cboKrParobrzda._DataField = "Kr_Parobrzda"
        Me.cboKrParobrzda._IsChanged = False
        Me.cboKrParobrzda.DisplayMember = "TEXT"
        Me.cboKrParobrzda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKrParobrzda.Location = New System.Drawing.Point(114, 19)
        Me.cboKrParobrzda.Name = "cboKrParobrzda"
        Me.cboKrParobrzda.Size = New System.Drawing.Size(140, 21)
        Me.cboKrParobrzda.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboKrParobrzda, "Parobrzda při rekonstrukci shora")
        Me.cboKrParobrzda.ValueMember = "VAL"
        '
        'txtKrRoztec
        '
        Me.txtKrRoztec._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtKrRoztec._DataField = "Kr_Roztec"
        Me.txtKrRoztec._EntryLength = CType(15, Short)
        Me.txtKrRoztec._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtKrRoztec._IsChanged = False
        Me.txtKrRoztec._SelectTextOnGotFocus = True
        Me.txtKrRoztec._SendTabAfterEnter = True
        Me.txtKrRoztec.Location = New System.Drawing.Point(168, 8)
        Me.txtKrRoztec.Name = "txtKrRoztec"
        Me.txtKrRoztec.Size = New System.Drawing.Size(64, 20)
        Me.txtKrRoztec.TabIndex = 6
        Me.txtKrRoztec.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtKrRoztec, "Osová vzdálenost trámů.")
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(9, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "rozteč trámů (mm):  "
        Me.ToolTip1.SetToolTip(Me.Label6, "Osová vzdálenost trámů.")
        '
        'chkBilanceNavrhove
        '
        Me.chkBilanceNavrhove._ClearChecked = False
        Me.chkBilanceNavrhove._DataField = "BilanceOkraj"
        Me.chkBilanceNavrhove._IsChanged = False
        Me.chkBilanceNavrhove.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkBilanceNavrhove.Location = New System.Drawing.Point(16, 136)
        Me.chkBilanceNavrhove.Name = "chkBilanceNavrhove"
        Me.chkBilanceNavrhove.Size = New System.Drawing.Size(216, 16)
        Me.chkBilanceNavrhove.TabIndex = 4
        Me.chkBilanceNavrhove.Text = "pro návrhové okrajové podmínky"
        Me.ToolTip1.SetToolTip(Me.chkBilanceNavrhove, "Bilance vlhkosti v návrhových podmínkách se vypočte vždy, když se počítá jakákoliv" & _
                " bilance vlhkosti.")
        '
        'chkBilance730540
        '
        Me.chkBilance730540._ClearChecked = False
        Me.chkBilance730540._DataField = "Bilance730540"
        Me.chkBilance730540._IsChanged = True
        Me.chkBilance730540.Checked = True
        Me.chkBilance730540.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBilance730540.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkBilance730540.Location = New System.Drawing.Point(16, 112)
        Me.chkBilance730540.Name = "chkBilance730540"
        Me.chkBilance730540.Size = New System.Drawing.Size(142, 18)
        Me.chkBilance730540.TabIndex = 3
        Me.chkBilance730540.Text = "podle ČSN 73 05 40"
        Me.ToolTip1.SetToolTip(Me.chkBilance730540, "Bilance vlhkosti podle ČSN 730540.")
        '
        'chkBilance13788
        '
        Me.chkBilance13788._ClearChecked = False
        Me.chkBilance13788._DataField = "Bilance13788"
        Me.chkBilance13788._IsChanged = True
        Me.chkBilance13788.Checked = True
        Me.chkBilance13788.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBilance13788.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkBilance13788.Location = New System.Drawing.Point(16, 88)
        Me.chkBilance13788.Name = "chkBilance13788"
        Me.chkBilance13788.Size = New System.Drawing.Size(166, 18)
        Me.chkBilance13788.TabIndex = 2
        Me.chkBilance13788.Text = "podle ČSN EN ISO 13788"
        Me.ToolTip1.SetToolTip(Me.chkBilance13788, "Bilance vlhkosti podle ČSN EN ISO 13788.")
        '
        'btnSaveKlima
        '
        Me.btnSaveKlima.Image = CType(resources.GetObject("btnSaveKlima.Image"), System.Drawing.Image)
        Me.btnSaveKlima.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveKlima.Location = New System.Drawing.Point(673, 468)
        Me.btnSaveKlima.Name = "btnSaveKlima"
        Me.btnSaveKlima.Size = New System.Drawing.Size(134, 25)
        Me.btnSaveKlima.TabIndex = 2
        Me.btnSaveKlima.Text = "Ulož projekt"
        Me.ToolTip1.SetToolTip(Me.btnSaveKlima, "Uloží klimatická data do projektu.")
        '
        'txtEkoZivotnost
        '
        Me.txtEkoZivotnost._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEkoZivotnost._DataField = "Zivotnost"
        Me.txtEkoZivotnost._EntryLength = CType(15, Short)
        Me.txtEkoZivotnost._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEkoZivotnost._IsChanged = False
        Me.txtEkoZivotnost._SelectTextOnGotFocus = True
        Me.txtEkoZivotnost._SendTabAfterEnter = True
        Me.txtEkoZivotnost.Location = New System.Drawing.Point(222, 265)
        Me.txtEkoZivotnost.Name = "txtEkoZivotnost"
        Me.txtEkoZivotnost.Size = New System.Drawing.Size(40, 20)
        Me.txtEkoZivotnost.TabIndex = 4
        Me.txtEkoZivotnost.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtEkoZivotnost, "Předpokládaná doba životnosti konstrukce.")
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(14, 268)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(149, 16)
        Me.Label30.TabIndex = 63
        Me.Label30.Text = "Posuzovaná doba (roky)"
        Me.ToolTip1.SetToolTip(Me.Label30, "Předpokládaná doba životnosti konstrukce.")
        '
        'btnProchazetVlhkost
        '
        Me.btnProchazetVlhkost.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnProchazetVlhkost.Location = New System.Drawing.Point(9, 80)
        Me.btnProchazetVlhkost.Name = "btnProchazetVlhkost"
        Me.btnProchazetVlhkost.Size = New System.Drawing.Size(68, 16)
        Me.btnProchazetVlhkost.TabIndex = 3
        Me.btnProchazetVlhkost.Text = "Vlhkost"
        Me.ToolTip1.SetToolTip(Me.btnProchazetVlhkost, "Zobrazí vlhkost v řezu konstrukcí.")
        '
        'btnProchazetTlak
        '
        Me.btnProchazetTlak.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnProchazetTlak.Location = New System.Drawing.Point(9, 140)
        Me.btnProchazetTlak.Name = "btnProchazetTlak"
        Me.btnProchazetTlak.Size = New System.Drawing.Size(68, 16)
        Me.btnProchazetTlak.TabIndex = 3
        Me.btnProchazetTlak.Text = "Rh"
        Me.ToolTip1.SetToolTip(Me.btnProchazetTlak, "Zobrazí relativní parciální tlak vodních par v řezu konstrukcí.")
        '
        'btnProchazetTeplotu
        '
        Me.btnProchazetTeplotu.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnProchazetTeplotu.Location = New System.Drawing.Point(9, 110)
        Me.btnProchazetTeplotu.Name = "btnProchazetteplotu"
        Me.btnProchazetTeplotu.Size = New System.Drawing.Size(68, 16)
        Me.btnProchazetTeplotu.TabIndex = 3
        Me.btnProchazetTeplotu.Text = "Teplota"
        Me.ToolTip1.SetToolTip(Me.btnProchazetTeplotu, "Zobrazí teplotu v řezu konstrukcí.")
        '
        'btnSchemaRez
        '
        Me.btnSchemaRez.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnSchemaRez.Location = New System.Drawing.Point(9, 20)
        Me.btnSchemaRez.Name = "btnSchemaRez"
        Me.btnSchemaRez.Size = New System.Drawing.Size(68, 16)
        Me.btnSchemaRez.TabIndex = 3
        Me.btnSchemaRez.Text = "Schema"
        Me.ToolTip1.SetToolTip(Me.btnSchemaRez, "Schema řezu konstrukcí")
        '
        'btnSchemaRezSit
        '
        Me.btnSchemaRezSit.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnSchemaRezSit.Location = New System.Drawing.Point(9, 50)
        Me.btnSchemaRezSit.Name = "btnSchemaRezSit"
        Me.btnSchemaRezSit.Size = New System.Drawing.Size(90, 16)
        Me.btnSchemaRezSit.TabIndex = 11
        Me.btnSchemaRezSit.Text = "Schema + síť"
        Me.ToolTip1.SetToolTip(Me.btnSchemaRezSit, "Schema řezu konstrukcí spolu s diskreditační sítí")
        '
        'btnDalsiMesic
        '
        Me.btnDalsiMesic.Image = CType(resources.GetObject("btnDalsiMesic.Image"), System.Drawing.Image)
        Me.btnDalsiMesic.Location = New System.Drawing.Point(720, 415)
        Me.btnDalsiMesic.Name = "btnDalsiMesic"
        Me.btnDalsiMesic.Size = New System.Drawing.Size(50, 23)
        Me.btnDalsiMesic.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnDalsiMesic, "Další měsíc.")
        '
        'btnMinulyMesic
        '
        Me.btnMinulyMesic.Image = CType(resources.GetObject("btnMinulyMesic.Image"), System.Drawing.Image)
        Me.btnMinulyMesic.Location = New System.Drawing.Point(660, 415)
        Me.btnMinulyMesic.Name = "btnMinulyMesic"
        Me.btnMinulyMesic.Size = New System.Drawing.Size(50, 23)
        Me.btnMinulyMesic.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnMinulyMesic, "Předešlý měsíc.")
        '
        'btnAnimateVlhkost
        '
        Me.btnAnimateVlhkost.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnAnimateVlhkost.Location = New System.Drawing.Point(660, 448)
        Me.btnAnimateVlhkost.Name = "btnAnimateVlhkost"
        Me.btnAnimateVlhkost.Size = New System.Drawing.Size(110, 25)
        Me.btnAnimateVlhkost.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnAnimateVlhkost, "Spustí animaci průběhu vlhkosti, tlaku resp. tlaku během celého roku.")
        '
        'btnIzotermy
        '
        Me.btnIzotermy.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnIzotermy.Location = New System.Drawing.Point(660, 481)
        Me.btnIzotermy.Name = "btnIzotermy"
        Me.btnIzotermy.Size = New System.Drawing.Size(110, 25)
        Me.btnIzotermy.TabIndex = 3
        Me.btnIzotermy.Text = "Izotermy dřeva"
        Me.btnIzotermy.Visible = False
        Me.ToolTip1.SetToolTip(Me.btnIzotermy, "Zobrazí izotermy stavebního dřeva.")
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnSchemaRezSit)
        Me.GroupBox8.Controls.Add(Me.btnSchemaRez)
        Me.GroupBox8.Controls.Add(Me.btnProchazetTlak)
        Me.GroupBox8.Controls.Add(Me.btnProchazetTeplotu)
        Me.GroupBox8.Controls.Add(Me.btnProchazetVlhkost)
        Me.GroupBox8.Location = New System.Drawing.Point(660, 243)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(110, 165)
        Me.GroupBox8.TabIndex = 12
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Zobrazit"
        '
        'btnSchemaTeOplt
        '
        Me.btnSchemaTeOplt.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnSchemaTeOplt.Location = New System.Drawing.Point(660, 450)
        Me.btnSchemaTeOplt.Name = "btnSchemaTeOplt"
        Me.btnSchemaTeOplt.Size = New System.Drawing.Size(110, 18)
        Me.btnSchemaTeOplt.TabIndex = 1
        Me.btnSchemaTeOplt.Text = "Schema"
        Me.ToolTip1.SetToolTip(Me.btnSchemaTeOplt, "Zobrazí polohu krokví a latí z pohledu zevnitř.")
        '
        'btnPovrchTeplota
        '
        Me.btnPovrchTeplota.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnPovrchTeplota.Location = New System.Drawing.Point(660, 420)
        Me.btnPovrchTeplota.Name = "btnPovrchTeplota"
        Me.btnPovrchTeplota.Size = New System.Drawing.Size(110, 18)
        Me.btnPovrchTeplota.TabIndex = 1
        Me.btnPovrchTeplota.Visible = True
        Me.btnPovrchTeplota.Text = "Teplota"
        Me.ToolTip1.SetToolTip(Me.btnPovrchTeplota, "Zobrazí teplotu vnitřního povrchu.")
        '
        'btnPovrchVlhkost
        '
        Me.btnPovrchVlhkost.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.btnPovrchVlhkost.Location = New System.Drawing.Point(660, 387)
        Me.btnPovrchVlhkost.Name = "btnPovrchVlhkost"
        Me.btnPovrchVlhkost.Size = New System.Drawing.Size(110, 18)
        Me.btnPovrchVlhkost.TabIndex = 2
        Me.btnPovrchVlhkost.Text = "Rh"
        Me.ToolTip1.SetToolTip(Me.btnPovrchVlhkost, "Zobrazí relativní vlhkost vzduchu na vnitřním povrchu.")
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(287, 125)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 15)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "izolace :"
        Me.ToolTip1.SetToolTip(Me.Label20, "Faktor difusního odporu izolace mezi trámy.")
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label31.Location = New System.Drawing.Point(286, 98)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 15)
        Me.Label31.TabIndex = 15
        Me.Label31.Text = "izolace :"
        Me.ToolTip1.SetToolTip(Me.Label31, "Součinitel tepelné vodivosti izolace mezi trámy.")
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(273, 85)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(76, 15)
        Me.Label37.TabIndex = 48
        Me.Label37.Text = "izolace :"
        Me.ToolTip1.SetToolTip(Me.Label37, "Faktor difusního odporu izolace v příčném roštu.")
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label38.Location = New System.Drawing.Point(273, 62)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(76, 15)
        Me.Label38.TabIndex = 47
        Me.Label38.Text = "izolace :"
        Me.ToolTip1.SetToolTip(Me.Label38, "Součinitel tepelné vodivosti izolace v příčném roštu.")
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(11, 109)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(162, 15)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "vlhkost trámu (%kg/kg) :"
        Me.ToolTip1.SetToolTip(Me.Label22, "Zabudovaná vlhkost")
        '
        'txtKrVlhkostDreva
        '
        Me.txtKrVlhkostDreva._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtKrVlhkostDreva._DataField = "Kr_VlhkostDreva"
        Me.txtKrVlhkostDreva._EntryLength = CType(15, Short)
        Me.txtKrVlhkostDreva._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtKrVlhkostDreva._IsChanged = False
        Me.txtKrVlhkostDreva._SelectTextOnGotFocus = True
        Me.txtKrVlhkostDreva._SendTabAfterEnter = True
        Me.txtKrVlhkostDreva.Location = New System.Drawing.Point(168, 104)
        Me.txtKrVlhkostDreva.Name = "txtKrVlhkostDreva"
        Me.txtKrVlhkostDreva.Size = New System.Drawing.Size(64, 20)
        Me.txtKrVlhkostDreva.TabIndex = 10
        Me.txtKrVlhkostDreva.Text = "15"
        Me.ToolTip1.SetToolTip(Me.txtKrVlhkostDreva, "Zabudovaná vlhkost trámu")
        '
        'txtLatVlhkostDreva
        '
        Me.txtLatVlhkostDreva._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtLatVlhkostDreva._DataField = "Lat_VlhkostDreva"
        Me.txtLatVlhkostDreva._EntryLength = CType(15, Short)
        Me.txtLatVlhkostDreva._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtLatVlhkostDreva._IsChanged = False
        Me.txtLatVlhkostDreva._SelectTextOnGotFocus = True
        Me.txtLatVlhkostDreva._SendTabAfterEnter = True
        Me.txtLatVlhkostDreva.Location = New System.Drawing.Point(178, 105)
        Me.txtLatVlhkostDreva.Name = "txtLatVlhkostDreva"
        Me.txtLatVlhkostDreva.Size = New System.Drawing.Size(64, 20)
        Me.txtLatVlhkostDreva.TabIndex = 4
        Me.txtLatVlhkostDreva.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtLatVlhkostDreva, "Zabudovaná vlhkost dřeva příčného roštu se v této verzi nebere v úvahu")
        Me.txtLatVlhkostDreva.Visible = False
        '
        'txtEko_Ucinnost
        '
        Me.txtEko_Ucinnost._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Ucinnost._DataField = "Ucinnost"
        Me.txtEko_Ucinnost._EntryLength = CType(15, Short)
        Me.txtEko_Ucinnost._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Ucinnost._IsChanged = False
        Me.txtEko_Ucinnost._SelectTextOnGotFocus = True
        Me.txtEko_Ucinnost._SendTabAfterEnter = True
        Me.txtEko_Ucinnost.Location = New System.Drawing.Point(222, 194)
        Me.txtEko_Ucinnost.Name = "txtEko_Ucinnost"
        Me.txtEko_Ucinnost.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Ucinnost.TabIndex = 0
        Me.txtEko_Ucinnost.Text = "55"
        Me.ToolTip1.SetToolTip(Me.txtEko_Ucinnost, "Celková účinnost otopného systému." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "U zemního plynu nezapomeňte vzít v úv" & _
                "ahu," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "že cena plynu je vztažena na spalné teplo " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "zatímco účinnost kotlů na výhřevnost plynu.")
        '
        'cboTypKonstrukce
        '
        Me.cboTypKonstrukce._ClearItem = -1
        Me.cboTypKonstrukce._ComboSaveMember = DBE.ClassCombo.enComboSaveMember.Value
        Me.cboTypKonstrukce._DataField = "Typ_Kce"
        Me.cboTypKonstrukce._IsChanged = False
        Me.cboTypKonstrukce.BackColor = System.Drawing.Color.Pink
        Me.cboTypKonstrukce.DisplayMember = "TEXT"
        Me.cboTypKonstrukce.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypKonstrukce.DropDownWidth = 350
        Me.cboTypKonstrukce.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cboTypKonstrukce.Location = New System.Drawing.Point(10, 150)
        Me.cboTypKonstrukce.Name = "cboTypKonstrukce"
        Me.cboTypKonstrukce.Size = New System.Drawing.Size(287, 22)
        Me.cboTypKonstrukce.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cboTypKonstrukce, "U střech, stropů a podlah je pořadí vrstev v tabulce podobné jako ve skutečnosti (" & _
                "shora dolů)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " u svislých konstrukcí si zvolte způsob, který vám" & _
                " více vyhovuje.")
        Me.cboTypKonstrukce.ValueMember = "VAL"
        '
        'chkSorpce
        '
        Me.chkSorpce._ClearChecked = False
        Me.chkSorpce._DataField = "Je_Sorpce"
        Me.chkSorpce._IsChanged = True
        Me.chkSorpce.Checked = True
        Me.chkSorpce.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSorpce.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkSorpce.Location = New System.Drawing.Point(170, 88)
        Me.chkSorpce.Name = "chkSorpce"
        Me.chkSorpce.Size = New System.Drawing.Size(140, 18)
        Me.chkSorpce.TabIndex = 6
        Me.chkSorpce.Text = "Uvažovat sorpci"
        Me.ToolTip1.SetToolTip(Me.chkSorpce, "Uvažovat sorpci dřevěných konstrukčních prvků? " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Sorpce se bere v úv" & _
                "ahu pouze při výpočtu dle ČSN EN ISO 13788.)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Výpočet je časově náročný.")
        '
        'txtCyklusLet
        '
        Me.txtCyklusLet._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtCyklusLet._DataField = "Cyklus_Let"
        Me.txtCyklusLet._EntryLength = CType(15, Short)
        Me.txtCyklusLet._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtCyklusLet._IsChanged = False
        Me.txtCyklusLet._SelectTextOnGotFocus = True
        Me.txtCyklusLet._SendTabAfterEnter = True
        Me.txtCyklusLet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtCyklusLet.Location = New System.Drawing.Point(425, 88)
        Me.txtCyklusLet.Name = "txtCyklusLet"
        Me.txtCyklusLet.Size = New System.Drawing.Size(18, 20)
        Me.txtCyklusLet.TabIndex = 6
        Me.txtCyklusLet.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtCyklusLet, "Výpočet dle ČSN EN ISO 13788 lze provést pro více let." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ve výsledcích se zobrazí jen průběh" & _
                " posledního roku." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Výpočet je časově náročný.")
        '
        'lblCyklusLet
        '
        Me.lblCyklusLet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCyklusLet.Location = New System.Drawing.Point(320, 88)
        Me.lblCyklusLet.Name = "lblCyklusLet"
        Me.lblCyklusLet.Size = New System.Drawing.Size(100, 14)
        Me.lblCyklusLet.TabIndex = 65
        Me.lblCyklusLet.Text = "počet let výpočtu:"
        Me.ToolTip1.SetToolTip(Me.lblCyklusLet, "Výpočet dle ČSN EN ISO 13788 lze provést pro více let." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ve výsledcích se zobrazí jen průběh" & _
                " posledního roku." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Výpočet je časově náročný.")
        '
        'grd
        '
        Me.grd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grd.Location = New System.Drawing.Point(1, 0)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(840, 192)
        Me.grd.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.grd, "V této tabulce se definují jednotlivé vrstvy  konstrukce." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ve druhém sloupci tabulky je rozbal" & _
                "ovací roletka, která se objeví při klepnutí na tlačítko se šipkou." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Z roletky vyb" & _
                "erte materiál vrstvy. Tloušťku vrstvy je možné zvolit libovolnou, s vyjímkou někt" & _
                "erých materiálů," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "u kterých je nutno vybrat z výrobních tlouštěk v roletce ve třetím" & _
                " sloupci. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Materiálové konstanty vrstev je  možno upřesnit přepsáním v tabulce." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Zvláštním typem vrstev jsou" & _
                "  vrstva izolace mezi trámy a také vrstva tepelné izolace v příčném roštu (laťování):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "v této tabulce se vyplňuje" & _
                " pouze výška vrstvy, rozměry trámů (latí), jejich vlastnosti a druh izolace " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "je třeba z" & _
                "adat na kartách níže.")
        '
        'lblTypKce
        '
        Me.lblTypKce.Location = New System.Drawing.Point(10, 130)
        Me.lblTypKce.Name = "lblTypKce"
        Me.lblTypKce.Size = New System.Drawing.Size(88, 18)
        Me.lblTypKce.TabIndex = 6
        Me.lblTypKce.Text = "Typ konstrukce:"
        Me.ToolTip1.SetToolTip(Me.lblTypKce, "U střech, stropů a podlah je pořadí vrstev v tabulce podobné jako ve skutečnosti (" & _
                "shora dolů)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " u svislých konstrukcí si zvolte způsob, který vám" & _
                " více vyhovuje.")
        '
        'btnKlimaLoad
        '
        Me.btnKlimaLoad.Location = New System.Drawing.Point(673, 436)
        Me.btnKlimaLoad.Name = "btnKlimaLoad"
        Me.btnKlimaLoad.Size = New System.Drawing.Size(134, 25)
        Me.btnKlimaLoad.TabIndex = 1
        Me.btnKlimaLoad.Text = "Z jiného projektu"
        Me.ToolTip1.SetToolTip(Me.btnKlimaLoad, "Vloží  okrajové podmínky" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "z jiného projektu.")
        '
        'btnKlimaPruvodce
        '
        Me.btnKlimaPruvodce.Image = CType(resources.GetObject("btnKlimaPruvodce.Image"), System.Drawing.Image)
        Me.btnKlimaPruvodce.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnKlimaPruvodce.Location = New System.Drawing.Point(673, 400)
        Me.btnKlimaPruvodce.Name = "btnKlimaPruvodce"
        Me.btnKlimaPruvodce.Size = New System.Drawing.Size(134, 25)
        Me.btnKlimaPruvodce.TabIndex = 1
        Me.btnKlimaPruvodce.Text = "Průvodce"
        Me.ToolTip1.SetToolTip(Me.btnKlimaPruvodce, "Průvodce pro vytvoření nových okrajových podmínek")
        '
        'btnDown
        '
        Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
        Me.btnDown.Location = New System.Drawing.Point(843, 61)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(20, 58)
        Me.btnDown.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnDown, "Přesune vybranou vrstvu konstrukce směrem dolů.")
        '
        'btnUP
        '
        Me.btnUP.Image = CType(resources.GetObject("btnUP.Image"), System.Drawing.Image)
        Me.btnUP.Location = New System.Drawing.Point(843, 2)
        Me.btnUP.Name = "btnUP"
        Me.btnUP.Size = New System.Drawing.Size(20, 58)
        Me.btnUP.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnUP, "Přesune vybranou vrstvu konstrukce směrem vzhůru.")
        '
        'btnVypocet
        '
        Me.btnVypocet.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVypocet.Location = New System.Drawing.Point(496, 360)
        Me.btnVypocet.Name = "btnVypocet"
        Me.btnVypocet.Size = New System.Drawing.Size(134, 25)
        Me.btnVypocet.TabIndex = 4
        Me.btnVypocet.Text = "Přesný výpočet"
        Me.ToolTip1.SetToolTip(Me.btnVypocet, "Spustí přesný výpočet. Výpočet můžete spustit nebo zastavit také kombinací kláves " & _
                "ctrl+F9.")
        '
        'btnpreCalc
        '
        Me.btnpreCalc.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnpreCalc.Location = New System.Drawing.Point(496, 320)
        Me.btnpreCalc.Name = "btnpreCalc"
        Me.btnpreCalc.Size = New System.Drawing.Size(134, 25)
        Me.btnpreCalc.TabIndex = 4
        Me.btnpreCalc.Text = "Orientační výpočet"
        Me.ToolTip1.SetToolTip(Me.btnpreCalc, "Urychlovač nudného výpočtu. Lze  klávesou F9.")
        '
        'btnSave3
        '
        Me.btnSave3.Image = CType(resources.GetObject("btnSave3.Image"), System.Drawing.Image)
        Me.btnSave3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave3.Location = New System.Drawing.Point(496, 400)
        Me.btnSave3.Name = "btnSave3"
        Me.btnSave3.Size = New System.Drawing.Size(134, 25)
        Me.btnSave3.TabIndex = 3
        Me.btnSave3.Text = "Ulož projekt"
        Me.ToolTip1.SetToolTip(Me.btnSave3, "Uloží projekt do tatabáze.")
        '
        'txtEkot_DelkaOtop
        '
        Me.txtEkot_DelkaOtop._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEkot_DelkaOtop._DataField = "Delka_Otop_Obdobi"
        Me.txtEkot_DelkaOtop._EntryLength = CType(15, Short)
        Me.txtEkot_DelkaOtop._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEkot_DelkaOtop._IsChanged = False
        Me.txtEkot_DelkaOtop._SelectTextOnGotFocus = True
        Me.txtEkot_DelkaOtop._SendTabAfterEnter = True
        Me.txtEkot_DelkaOtop.Location = New System.Drawing.Point(222, 74)
        Me.txtEkot_DelkaOtop.Name = "txtEkot_DelkaOtop"
        Me.txtEkot_DelkaOtop.Size = New System.Drawing.Size(40, 20)
        Me.txtEkot_DelkaOtop.TabIndex = 2
        Me.txtEkot_DelkaOtop.Text = ""
        Me.txtEkot_DelkaOtop.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEkot_DelkaOtop, "Střední délka otopného období pro danou lokalitu.")
        '
        'txtEko_Investice
        '
        Me.txtEko_Investice._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Investice._DataField = "Investice"
        Me.txtEko_Investice._EntryLength = CType(15, Short)
        Me.txtEko_Investice._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Investice._IsChanged = False
        Me.txtEko_Investice._SelectTextOnGotFocus = True
        Me.txtEko_Investice._SendTabAfterEnter = True
        Me.txtEko_Investice.Location = New System.Drawing.Point(222, 26)
        Me.txtEko_Investice.Name = "txtEko_Investice"
        Me.txtEko_Investice.Size = New System.Drawing.Size(70, 20)
        Me.txtEko_Investice.TabIndex = 2
        Me.txtEko_Investice.Text = ""
        Me.txtEko_Investice.BackColor = System.Drawing.Color.LightGray
        Me.ToolTip1.SetToolTip(Me.txtEko_Investice, "Investiční náklady na konstrukci")
        '
        'txtEko_Diskont
        '
        Me.txtEko_Diskont._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Diskont._DataField = "Diskont"
        Me.txtEko_Diskont._EntryLength = CType(15, Short)
        Me.txtEko_Diskont._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Diskont._IsChanged = False
        Me.txtEko_Diskont._SelectTextOnGotFocus = True
        Me.txtEko_Diskont._SendTabAfterEnter = True
        Me.txtEko_Diskont.Location = New System.Drawing.Point(222, 122)
        Me.txtEko_Diskont.Name = "txtEko_Diskont"
        Me.txtEko_Diskont.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Diskont.TabIndex = 2
        Me.txtEko_Diskont.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtEko_Diskont, "Diskont - schopnost investora zhodnocovat investice")
        '
        'UltraDropDown1
        '
        Me.UltraDropDown1.DisplayMember = ""
        Me.UltraDropDown1.Location = New System.Drawing.Point(559, 410)
        Me.UltraDropDown1.Name = "UltraDropDown1"
        Me.UltraDropDown1.Size = New System.Drawing.Size(3, 6)
        Me.UltraDropDown1.TabIndex = 1
        Me.UltraDropDown1.ValueMember = ""
        Me.UltraDropDown1.Visible = False
        '
        'lblUcinnost
        '
        Me.lblUcinnost.Location = New System.Drawing.Point(14, 197)
        Me.lblUcinnost.Name = "lblUcinnost"
        Me.lblUcinnost.Size = New System.Drawing.Size(150, 16)
        Me.lblUcinnost.TabIndex = 59
        Me.lblUcinnost.Text = "Účinnost topné soustavy (%):"
        '
        'lblInvestice
        '
        Me.lblInvestice.Location = New System.Drawing.Point(14, 29)
        Me.lblInvestice.Name = "lblInvestice"
        Me.lblInvestice.Size = New System.Drawing.Size(150, 16)
        Me.lblInvestice.TabIndex = 59
        Me.lblInvestice.Text = "Investice (tis. Kč):"
        '
        'lblDiskont
        '
        Me.lblDiskont.Location = New System.Drawing.Point(14, 125)
        Me.lblDiskont.Name = "lblDiskont"
        Me.lblDiskont.Size = New System.Drawing.Size(150, 16)
        Me.lblDiskont.TabIndex = 59
        Me.lblDiskont.Text = "Diskont (%):"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(11, 110)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(160, 15)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "vlhkost trámu (%kg/kg) :"
        Me.Label43.Visible = False
        '
        'tabKlima
        '
        Me.tabKlima.Controls.Add(Me.UcKlima1)
        Me.tabKlima.Controls.Add(Me.btnKlimaLoad)
        Me.tabKlima.Controls.Add(Me.btnKlimaPruvodce)
        Me.tabKlima.Controls.Add(Me.btnSaveKlima)
        Me.tabKlima.Location = New System.Drawing.Point(4, 22)
        Me.tabKlima.Name = "tabKlima"
        Me.tabKlima.Size = New System.Drawing.Size(864, 528)
        Me.tabKlima.TabIndex = 2
        Me.tabKlima.Text = "Okrajové podmínky"
        '
        'UcKlima1
        '
        Me.UcKlima1.Location = New System.Drawing.Point(5, 5)
        Me.UcKlima1.Name = "UcKlima1"
        Me.UcKlima1.PK_Project = ""
        Me.UcKlima1.Size = New System.Drawing.Size(656, 494)
        Me.UcKlima1.TabIndex = 0
        '
        'cboKrTloustkaIzolace
        '
        Me.cboKrTloustkaIzolace._ClearItem = -1
        Me.cboKrTloustkaIzolace._ComboSaveMember = DBE.ClassCombo.enComboSaveMember.Value
        Me.cboKrTloustkaIzolace._DataField = "Kr_Tloustka_Izolace"
        Me.cboKrTloustkaIzolace._IsChanged = False
        Me.cboKrTloustkaIzolace.DisplayMember = "TEXT"
        Me.cboKrTloustkaIzolace.Location = New System.Drawing.Point(386, 38)
        Me.cboKrTloustkaIzolace.Name = "cboKrTloustkaIzolace"
        Me.cboKrTloustkaIzolace.Size = New System.Drawing.Size(140, 21)
        Me.cboKrTloustkaIzolace.TabIndex = 18
        Me.cboKrTloustkaIzolace.ValueMember = "VAL"
        '
        'cboLatTloustka_Vrstvy
        '
        Me.cboLatTloustka_Vrstvy._ClearItem = -1
        Me.cboLatTloustka_Vrstvy._ComboSaveMember = DBE.ClassCombo.enComboSaveMember.Value
        Me.cboLatTloustka_Vrstvy._DataField = "Tloustka_Vrstvy"
        Me.cboLatTloustka_Vrstvy._IsChanged = False
        Me.cboLatTloustka_Vrstvy.DisplayMember = "TEXT"
        Me.cboLatTloustka_Vrstvy.Location = New System.Drawing.Point(372, 37)
        Me.cboLatTloustka_Vrstvy.Name = "cboLatTloustka_Vrstvy"
        Me.cboLatTloustka_Vrstvy.Size = New System.Drawing.Size(140, 21)
        Me.cboLatTloustka_Vrstvy.Sorted = True
        Me.cboLatTloustka_Vrstvy.TabIndex = 7
        Me.cboLatTloustka_Vrstvy.ValueMember = "VAL"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(14, 101)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(148, 15)
        Me.Label29.TabIndex = 61
        Me.Label29.Text = "Plocha konstrukce (m2):"
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.tabVstupni)
        Me.TabMain.Controls.Add(Me.tabKlima)
        Me.TabMain.Controls.Add(Me.tabEkonomika)
        Me.TabMain.Controls.Add(Me.tabVypocet)
        Me.TabMain.Controls.Add(Me.tabProtokolInfo)
        Me.TabMain.Controls.Add(Me.TabVysledky)
        Me.TabMain.Location = New System.Drawing.Point(3, 7)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(872, 604)
        Me.TabMain.TabIndex = 0
        '
        'tabVstupni
        '
        Me.tabVstupni.Controls.Add(Me.pbdape2)
        Me.tabVstupni.Controls.Add(Me.lblInfo)
        Me.tabVstupni.Controls.Add(Me.UltraDropDown1)
        Me.tabVstupni.Controls.Add(Me.PictureBox2)
        Me.tabVstupni.Controls.Add(Me.grd)
        Me.tabVstupni.Controls.Add(Me.ProgressBar1)
        Me.tabVstupni.Controls.Add(Me.Label26)
        Me.tabVstupni.Controls.Add(Me.GroupBox1)
        Me.tabVstupni.Controls.Add(Me.grbKrokve)
        Me.tabVstupni.Controls.Add(Me.grbLate)
        Me.tabVstupni.Controls.Add(Me.btnDown)
        Me.tabVstupni.Controls.Add(Me.btnUP)
        Me.tabVstupni.Location = New System.Drawing.Point(4, 22)
        Me.tabVstupni.Name = "tabVstupni"
        Me.tabVstupni.Size = New System.Drawing.Size(864, 578)
        Me.tabVstupni.TabIndex = 0
        Me.tabVstupni.Text = "Skladba konstrukce"
        '
        'tabProtokolInfo
        '
        Me.RtfEditor.TopLevel = False
        Me.tabProtokolInfo.Controls.Add(Me.RtfEditor)
        Me.tabProtokolInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabProtokolInfo.Name = "tabProtokolInfo"
        Me.tabProtokolInfo.Size = New System.Drawing.Size(864, 578)
        Me.tabProtokolInfo.TabIndex = 0
        Me.tabProtokolInfo.Text = "Informace o projektu"
        '
        'RtfEditor
        '
        Me.RtfEditor.ClientSize = New System.Drawing.Size(863, 577)
        Me.RtfEditor.Location = New System.Drawing.Point(0, 0)
        Me.RtfEditor.Name = "rtbeditor"
        Me.RtfEditor.Visible = True
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblInfo.Location = New System.Drawing.Point(5, 439)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(552, 100)
        Me.lblInfo.TabIndex = 7
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(557, 404)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(303, 173)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(800, 507)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(62, 20)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 13
        Me.ProgressBar1.Visible = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(3, 194)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(854, 3)
        Me.Label26.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtStav)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtDatumTvorby)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.btnSaveProjekt)
        Me.GroupBox1.Controls.Add(Me.txtProjektName)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.cboTypKonstrukce)
        Me.GroupBox1.Controls.Add(Me.lblTypKce)
        Me.GroupBox1.Location = New System.Drawing.Point(557, 218)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 184)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informace o projektu"
        '
        'txtStav
        '
        Me.txtStav.BackColor = System.Drawing.Color.Gainsboro
        Me.txtStav.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtStav.Location = New System.Drawing.Point(109, 67)
        Me.txtStav.Name = "txtStav"
        Me.txtStav.Size = New System.Drawing.Size(186, 20)
        Me.txtStav.TabIndex = 2
        Me.txtStav.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(10, 70)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 18)
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "Stav"
        '
        'txtDatumTvorby
        '
        Me.txtDatumTvorby.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDatumTvorby.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtDatumTvorby.Location = New System.Drawing.Point(109, 42)
        Me.txtDatumTvorby.Name = "txtDatumTvorby"
        Me.txtDatumTvorby.Size = New System.Drawing.Size(186, 20)
        Me.txtDatumTvorby.TabIndex = 1
        Me.txtDatumTvorby.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(10, 45)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 18)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Datum vytvoření"
        '
        'btnSaveProjekt
        '
        Me.btnSaveProjekt.Image = CType(resources.GetObject("btnSaveProjekt.Image"), System.Drawing.Image)
        Me.btnSaveProjekt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveProjekt.Location = New System.Drawing.Point(162, 95)
        Me.btnSaveProjekt.Name = "btnSaveProjekt"
        Me.btnSaveProjekt.Size = New System.Drawing.Size(134, 25)
        Me.btnSaveProjekt.TabIndex = 3
        Me.btnSaveProjekt.Text = "Ulož projekt"
        '
        'txtProjektName
        '
        Me.txtProjektName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtProjektName.Location = New System.Drawing.Point(109, 18)
        Me.txtProjektName.Name = "txtProjektName"
        Me.txtProjektName.Size = New System.Drawing.Size(186, 20)
        Me.txtProjektName.TabIndex = 0
        Me.txtProjektName.Text = ""
        '
        'txtProjektInfo
        '
        Me.txtProjektInfo.Name = "txtProjektinfo"
        Me.txtProjektInfo.TabIndex = 0
        Me.txtProjektInfo._DataField = "Info"
        Me.txtProjektInfo._SendTabAfterEnter = True
        Me.txtProjektInfo.Visible = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 18)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Název projektu"
        '
        'grbKrokve
        '
        Me.grbKrokve.BackColor = System.Drawing.SystemColors.Control
        Me.grbKrokve.Controls.Add(Me.Label20)
        Me.grbKrokve.Controls.Add(Me.Label31)
        Me.grbKrokve.Controls.Add(Me.Label35)
        Me.grbKrokve.Controls.Add(Me.lblmiKrIzol)
        Me.grbKrokve.Controls.Add(Me.GroupBox7)
        Me.grbKrokve.Controls.Add(Me.cboKr_Mezera)
        Me.grbKrokve.Controls.Add(Me.txtKrVlhkostDreva)
        Me.grbKrokve.Controls.Add(Me.Label22)
        Me.grbKrokve.Controls.Add(Me.txtKrHustotaDreva)
        Me.grbKrokve.Controls.Add(Me.cboKrTypIzolace)
        Me.grbKrokve.Controls.Add(Me.Label4)
        Me.grbKrokve.Controls.Add(Me.txtKrMDreva)
        Me.grbKrokve.Controls.Add(Me.txtKrMIzolace)
        Me.grbKrokve.Controls.Add(Me.txtKrLIzolace)
        Me.grbKrokve.Controls.Add(Me.Label8)
        Me.grbKrokve.Controls.Add(Me.txtKrLDreva)
        Me.grbKrokve.Controls.Add(Me.Label40)
        Me.grbKrokve.Controls.Add(Me.Label9)
        Me.grbKrokve.Controls.Add(Me.txtKrSirkaJedne)
        Me.grbKrokve.Controls.Add(Me.Label7)
        Me.grbKrokve.Controls.Add(Me.txtKrRoztec)
        Me.grbKrokve.Controls.Add(Me.Label6)
        Me.grbKrokve.Controls.Add(Me.Label10)
        Me.grbKrokve.Controls.Add(Me.Label11)
        Me.grbKrokve.Controls.Add(Me.Label23)
        Me.grbKrokve.Controls.Add(Me.cboKrTloustkaIzolace)
        Me.grbKrokve.Controls.Add(Me.Label13)
        Me.grbKrokve.Location = New System.Drawing.Point(1, 218)
        Me.grbKrokve.Name = "grbKrokve"
        Me.grbKrokve.Size = New System.Drawing.Size(546, 215)
        Me.grbKrokve.TabIndex = 1
        Me.grbKrokve.Text = "Tepelná izolace mezi trámy"
        Me.grbKrokve.Visible = False
        Me.ToolTip1.SetToolTip(Me.grbKrokve, "Nehomogenní vrstva s lineárními tepelnými mosty obdélníkového průřezu." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Může obsahovat vzduchovo" & _
                "u mezeru nad izolací.")
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label35.Location = New System.Drawing.Point(275, 98)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(14, 15)
        Me.Label35.TabIndex = 39
        Me.Label35.Text = "l"
        '
        'lblmiKrIzol
        '
        Me.lblmiKrIzol.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblmiKrIzol.Location = New System.Drawing.Point(275, 124)
        Me.lblmiKrIzol.Name = "lblmiKrIzol"
        Me.lblmiKrIzol.Size = New System.Drawing.Size(14, 15)
        Me.lblmiKrIzol.TabIndex = 40
        Me.lblmiKrIzol.Text = "m"
        '
        'rtb
        '
        Me.rtb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb.Location = New System.Drawing.Point(0, 0)
        Me.rtb.Size = New System.Drawing.Size(800, 520)
        Me.rtb.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb.BackColor = System.Drawing.Color.White
        Me.rtb.HideSelection = True
        Me.rtb.Name = "rtb"
        Me.rtb.ReadOnly = True
        Me.rtb.TabIndex = 5
        Me.rtb.Visible = True
        Me.ToolTip1.SetToolTip(Me.rtb, "Zde se zobrazuje průběh výpočtu")
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.cboKrParobrzda)
        Me.GroupBox7.Controls.Add(Me.txtKrSdParobrzdy)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 156)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(438, 46)
        Me.GroupBox7.TabIndex = 22
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Při rekonstrukci shora:"
        '
        'cboKrTypIzolace
        '
        Me.cboKrTypIzolace._ClearItem = -1
        Me.cboKrTypIzolace._ComboSaveMember = DBE.ClassCombo.enComboSaveMember.Value
        Me.cboKrTypIzolace._DataField = "Kr_Typ_Izolace"
        Me.cboKrTypIzolace._IsChanged = False
        Me.cboKrTypIzolace.DisplayMember = "TEXT"
        Me.cboKrTypIzolace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKrTypIzolace.Location = New System.Drawing.Point(386, 10)
        Me.cboKrTypIzolace.Name = "cboKrTypIzolace"
        Me.cboKrTypIzolace.Size = New System.Drawing.Size(140, 21)
        Me.cboKrTypIzolace.DropDownWidth = 350
        Me.cboKrTypIzolace.TabIndex = 17
        Me.cboKrTypIzolace.ValueMember = "VAL"
        Me.ToolTip1.SetToolTip(Me.cboKrTypIzolace, "U izolace Ursa označení skupiny tepelné vodivosti dle DIN 18 165.")
        '
        'txtKrSirkaJedne
        '
        Me.txtKrSirkaJedne._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtKrSirkaJedne._DataField = "Kr_Sirka_Jedne"
        Me.txtKrSirkaJedne._EntryLength = CType(15, Short)
        Me.txtKrSirkaJedne._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtKrSirkaJedne._IsChanged = False
        Me.txtKrSirkaJedne._SelectTextOnGotFocus = True
        Me.txtKrSirkaJedne._SendTabAfterEnter = True
        Me.txtKrSirkaJedne.Location = New System.Drawing.Point(168, 32)
        Me.txtKrSirkaJedne.Name = "txtKrSirkaJedne"
        Me.txtKrSirkaJedne.Size = New System.Drawing.Size(64, 20)
        Me.txtKrSirkaJedne.TabIndex = 7
        Me.txtKrSirkaJedne.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(9, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "šířka trámu (mm):  "
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "l"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 85)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(14, 15)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "m"
        '
        'grbLate
        '
        Me.grbLate.BackColor = System.Drawing.SystemColors.Control
        Me.grbLate.Controls.Add(Me.Label37)
        Me.grbLate.Controls.Add(Me.Label38)
        Me.grbLate.Controls.Add(Me.Label39)
        Me.grbLate.Controls.Add(Me.lblmiLatIzol)
        Me.grbLate.Controls.Add(Me.Label15)
        Me.grbLate.Controls.Add(Me.cboLatTloustka_Vrstvy)
        Me.grbLate.Controls.Add(Me.cboLatTypIzolace)
        Me.grbLate.Controls.Add(Me.Label21)
        Me.grbLate.Controls.Add(Me.txtLatSirkaJedne)
        Me.grbLate.Controls.Add(Me.Label12)
        Me.grbLate.Controls.Add(Me.txtLatRoztecLati)
        Me.grbLate.Controls.Add(Me.Label3)
        Me.grbLate.Controls.Add(Me.txtLatLDreva)
        Me.grbLate.Controls.Add(Me.Label1)
        Me.grbLate.Controls.Add(Me.txtLatHustotaDreva)
        Me.grbLate.Controls.Add(Me.txtLatMDreva)
        Me.grbLate.Controls.Add(Me.txtLatMIzolace)
        Me.grbLate.Controls.Add(Me.txtLatLIzolace)
        Me.grbLate.Controls.Add(Me.txtLatVlhkostDreva)
        Me.grbLate.Controls.Add(Me.Label2)
        Me.grbLate.Controls.Add(Me.Label41)
        Me.grbLate.Controls.Add(Me.Label42)
        Me.grbLate.Controls.Add(Me.Label43)
        Me.grbLate.Controls.Add(Me.Label44)
        Me.grbLate.Location = New System.Drawing.Point(1, 218)
        Me.grbLate.Name = "grbLate"
        Me.grbLate.Size = New System.Drawing.Size(546, 210)
        Me.grbLate.TabIndex = 2
        Me.grbLate.Text = "Tepelná izolace v příčném roštu"
        Me.grbLate.Visible = False
        Me.ToolTip1.SetToolTip(Me.grbLate, "Nehomogenní vrstva s lineárními tepelnými mosty obdélníkového průřezu." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vrstev může být v konstr" & _
                "ukci více.")
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label39.Location = New System.Drawing.Point(257, 62)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(14, 15)
        Me.Label39.TabIndex = 49
        Me.Label39.Text = "l"
        '
        'lblmiLatIzol
        '
        Me.lblmiLatIzol.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblmiLatIzol.Location = New System.Drawing.Point(257, 85)
        Me.lblmiLatIzol.Name = "lblmiLatIzol"
        Me.lblmiLatIzol.Size = New System.Drawing.Size(14, 15)
        Me.lblmiLatIzol.TabIndex = 50
        Me.lblmiLatIzol.Text = "m"
        '
        'cboLatTypIzolace
        '
        Me.cboLatTypIzolace._ClearItem = -1
        Me.cboLatTypIzolace._ComboSaveMember = DBE.ClassCombo.enComboSaveMember.Value
        Me.cboLatTypIzolace._DataField = "Lat_Typ_Izolace"
        Me.cboLatTypIzolace._IsChanged = False
        Me.cboLatTypIzolace.DisplayMember = "TEXT"
        Me.cboLatTypIzolace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLatTypIzolace.Location = New System.Drawing.Point(372, 10)
        Me.cboLatTypIzolace.Name = "cboLatTypIzolace"
        Me.cboLatTypIzolace.Size = New System.Drawing.Size(140, 21)
        Me.cboLatTypIzolace.TabIndex = 6
        Me.cboLatTypIzolace.ValueMember = "VAL"
        Me.ToolTip1.SetToolTip(Me.cboLatTypIzolace, "U izolace Ursa označení skupiny tepelné vodivosti dle DIN 18 165.")
        '
        'txtLatSirkaJedne
        '
        Me.txtLatSirkaJedne._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtLatSirkaJedne._DataField = "Lat_Sirka_Jedne"
        Me.txtLatSirkaJedne._EntryLength = CType(15, Short)
        Me.txtLatSirkaJedne._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtLatSirkaJedne._IsChanged = False
        Me.txtLatSirkaJedne._SelectTextOnGotFocus = True
        Me.txtLatSirkaJedne._SendTabAfterEnter = True
        Me.txtLatSirkaJedne.Location = New System.Drawing.Point(178, 35)
        Me.txtLatSirkaJedne.Name = "txtLatSirkaJedne"
        Me.txtLatSirkaJedne.Size = New System.Drawing.Size(64, 20)
        Me.txtLatSirkaJedne.TabIndex = 1
        Me.txtLatSirkaJedne.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(11, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 15)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "šířka jedné latě (mm):  "
        '
        'txtLatRoztecLati
        '
        Me.txtLatRoztecLati._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtLatRoztecLati._DataField = "Lat_Roztec"
        Me.txtLatRoztecLati._EntryLength = CType(15, Short)
        Me.txtLatRoztecLati._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtLatRoztecLati._IsChanged = False
        Me.txtLatRoztecLati._SelectTextOnGotFocus = True
        Me.txtLatRoztecLati._SendTabAfterEnter = True
        Me.txtLatRoztecLati.Location = New System.Drawing.Point(178, 11)
        Me.txtLatRoztecLati.Name = "txtLatRoztecLati"
        Me.txtLatRoztecLati.Size = New System.Drawing.Size(64, 20)
        Me.txtLatRoztecLati.TabIndex = 0
        Me.txtLatRoztecLati.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(11, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "rozteč latí  (mm):  "
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(22, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "latě :"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "l"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Symbol", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label41.Location = New System.Drawing.Point(11, 85)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(14, 15)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "m"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(22, 85)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 15)
        Me.Label42.TabIndex = 7
        Me.Label42.Text = "latě :"
        '
        'tabEkonomika
        '
        Me.tabEkonomika.Controls.Add(Me.gbTepZtraty)
        Me.tabEkonomika.Controls.Add(Me.gbEkonPosouzeni)
        Me.tabEkonomika.Controls.Add(Me.btnKlimaPruvodce2)
        Me.tabEkonomika.Controls.Add(Me.grbExterier)
        Me.tabEkonomika.Controls.Add(Me.grbInterier)
        Me.tabEkonomika.Controls.Add(Me.lblEko_Pozn)
        Me.tabEkonomika.Location = New System.Drawing.Point(4, 22)
        Me.tabEkonomika.Name = "tabEkonomika"
        Me.tabEkonomika.Size = New System.Drawing.Size(864, 528)
        Me.tabEkonomika.TabIndex = 4
        Me.tabEkonomika.Text = "Doplňkové údaje"
        '
        'gbTepZtraty
        '
        Me.gbTepZtraty.Controls.Add(Me.lblT_ext)
        Me.gbTepZtraty.Controls.Add(Me.lblTIntVzduch)
        Me.gbTepZtraty.Controls.Add(Me.txtEkot_DelkaOtop)
        Me.gbTepZtraty.Controls.Add(Me.txtEkot_Ext)
        Me.gbTepZtraty.Controls.Add(Me.txtEkot_Int)
        Me.gbTepZtraty.Controls.Add(Me.lblOtopObd)
        Me.gbTepZtraty.Controls.Add(Me.Label29)
        Me.gbTepZtraty.Controls.Add(Me.txtProjektInfo)
        Me.gbTepZtraty.Controls.Add(Me.txtEko_Plocha_Strechy)
        Me.gbTepZtraty.Controls.Add(Me.lblUdrzba)
        Me.gbTepZtraty.Controls.Add(Me.txtEko_Tem)
        Me.gbTepZtraty.Controls.Add(Me.lblEko_Tem)
        Me.gbTepZtraty.Controls.Add(Me.txtEko_TypZemina)
        Me.gbTepZtraty.Controls.Add(Me.lblEko_TypZemina)
        Me.gbTepZtraty.Controls.Add(Me.txtEko_LambdaZemina)
        Me.gbTepZtraty.Controls.Add(Me.lblEko_LambdaZemina)
        Me.gbTepZtraty.Controls.Add(Me.txtEko_cRoZemina)
        Me.gbTepZtraty.Controls.Add(Me.lblEko_cRoZemina)
        Me.gbTepZtraty.Controls.Add(Me.txtEko_ObvodKce)
        Me.gbTepZtraty.Controls.Add(Me.lblEko_ObvodKce)
        Me.gbTepZtraty.Controls.Add(Me.txtEko_CelkW)
        Me.gbTepZtraty.Controls.Add(Me.lblEko_CelkW)
        Me.gbTepZtraty.Location = New System.Drawing.Point(10, 12)
        Me.gbTepZtraty.Name = "gbTepZtraty"
        Me.gbTepZtraty.Size = New System.Drawing.Size(410, 275)
        Me.gbTepZtraty.TabIndex = 57
        Me.gbTepZtraty.TabStop = False
        Me.gbTepZtraty.Text = "Údaje pro orientační výpočet tepelných ztrát"
        '
        'gbEkonPosouzeni
        '
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEkoZivotnost)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_Investice)
        Me.gbEkonPosouzeni.Controls.Add(Me.Label30)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_Diskont)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblInflaceTepla)
        Me.gbEkonPosouzeni.Controls.Add(Me.cboEko_Cena_Tepla_MJ)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblCenaPaliva)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblUdrzba)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_Rocni_Rust_Tepla)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblInflace)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblUrok)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblUver)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblDobaSplatnostiUveru)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_DobaSplatnostiUveru)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_Urok)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_Uver)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_Inflace)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_Cena_Tepla)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_Udrzba)
        Me.gbEkonPosouzeni.Controls.Add(Me.txtEko_Ucinnost)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblUcinnost)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblInvestice)
        Me.gbEkonPosouzeni.Controls.Add(Me.lblDiskont)
        Me.gbEkonPosouzeni.Location = New System.Drawing.Point(10, 295)
        Me.gbEkonPosouzeni.Name = "gbEkonPosouzeni"
        Me.gbEkonPosouzeni.Size = New System.Drawing.Size(410, 400)
        Me.gbEkonPosouzeni.TabIndex = 57
        Me.gbEkonPosouzeni.TabStop = False
        Me.gbEkonPosouzeni.Text = "Údaje pro ekonomické posouzení konstrukce"
        '
        'lblOtopObd
        '
        Me.lblOtopObd.Location = New System.Drawing.Point(14, 77)
        Me.lblOtopObd.Name = "lblOtopObd"
        Me.lblOtopObd.Size = New System.Drawing.Size(134, 15)
        Me.lblOtopObd.TabIndex = 61
        Me.lblOtopObd.Text = "Délka otop. období (dní): "
        '
        'txtEko_Plocha_Strechy
        '
        Me.txtEko_Plocha_Strechy._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.en0
        Me.txtEko_Plocha_Strechy._DataField = "Plocha_Strechy"
        Me.txtEko_Plocha_Strechy._EntryLength = CType(15, Short)
        Me.txtEko_Plocha_Strechy._EntryType = DBE.ClassTextBox.enEntryType.Numeric
        Me.txtEko_Plocha_Strechy._IsChanged = False
        Me.txtEko_Plocha_Strechy._SelectTextOnGotFocus = True
        Me.txtEko_Plocha_Strechy._SendTabAfterEnter = True
        Me.txtEko_Plocha_Strechy.Location = New System.Drawing.Point(222, 98)
        Me.txtEko_Plocha_Strechy.Name = "txtEko_Plocha_Strechy"
        Me.txtEko_Plocha_Strechy.Size = New System.Drawing.Size(40, 20)
        Me.txtEko_Plocha_Strechy.TabIndex = 3
        Me.txtEko_Plocha_Strechy.Text = ""
        '
        'btnKlimaPruvodce2
        '
        Me.btnKlimaPruvodce2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnKlimaPruvodce2.Location = New System.Drawing.Point(450, 500)
        Me.btnKlimaPruvodce2.Name = "btnKlimaPruvodce2"
        Me.btnKlimaPruvodce2.Size = New System.Drawing.Size(134, 25)
        Me.btnKlimaPruvodce2.TabIndex = 0
        Me.btnKlimaPruvodce2.Text = "Průvodce"
        '
        'grbExterier
        '
        Me.grbExterier.Controls.Add(Me.txtEko_Lokalita)
        Me.grbExterier.Controls.Add(Me.lblEko_Lokalita)
        Me.grbExterier.Controls.Add(Me.lblEko_Oblast)
        Me.grbExterier.Controls.Add(Me.txtEko_Oblast)
        Me.grbExterier.Controls.Add(Me.txtEko_Exterier)
        Me.grbExterier.Controls.Add(Me.lblEko_Exterier)
        Me.grbExterier.Controls.Add(Me.txtEko_T_Prum_Anual)
        Me.grbExterier.Controls.Add(Me.lblEko_T_Prum_Anual)
        Me.grbExterier.Controls.Add(Me.txtEko_T_Amp_Anual)
        Me.grbExterier.Controls.Add(Me.lblEko_T_Amp_anual)
        Me.grbExterier.Controls.Add(Me.txtEko_mnm)
        Me.grbExterier.Controls.Add(Me.lblEko_mnm)
        Me.grbExterier.Location = New System.Drawing.Point(450, 12)
        Me.grbExterier.Name = "grbExterier"
        Me.grbExterier.Size = New System.Drawing.Size(410, 210)
        Me.grbExterier.TabIndex = 55
        Me.grbExterier.TabStop = False
        Me.grbExterier.Text = "Venkovní prostředí"
        '
        'grbInterier
        '
        Me.grbInterier.Controls.Add(Me.txtEko_Vytapeni)
        Me.grbInterier.Controls.Add(Me.lblEko_Vytapeni)
        Me.grbInterier.Controls.Add(Me.lblEko_RhTrida)
        Me.grbInterier.Controls.Add(Me.txtEko_RhTrida)
        Me.grbInterier.Controls.Add(Me.lblEko_RhInt)
        Me.grbInterier.Controls.Add(Me.txtEko_RhInt)
        Me.grbInterier.Controls.Add(Me.txtEko_Ti_n)
        Me.grbInterier.Controls.Add(Me.lblEko_Ti_n)
        Me.grbInterier.Location = New System.Drawing.Point(450, 230)
        Me.grbInterier.Name = "grbinterier"
        Me.grbInterier.Size = New System.Drawing.Size(410, 150)
        Me.grbInterier.TabIndex = 55
        Me.grbInterier.TabStop = False
        Me.grbInterier.Text = "Vnitřní prostředí"
        '
        'tabVypocet
        '
        Me.tabVypocet.Controls.Add(Me.btnVypocet)
        Me.tabVypocet.Controls.Add(Me.btnpreCalc)
        Me.tabVypocet.Controls.Add(Me.btnSave3)
        Me.tabVypocet.Controls.Add(Me.GroupBox2)
        Me.tabVypocet.Controls.Add(Me.GroupBox3)
        Me.tabVypocet.Controls.Add(Me.GroupBox6)
        Me.tabVypocet.Location = New System.Drawing.Point(4, 22)
        Me.tabVypocet.Name = "tabVypocet"
        Me.tabVypocet.Size = New System.Drawing.Size(864, 528)
        Me.tabVypocet.TabIndex = 3
        Me.tabVypocet.Text = "Výpočet"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkSorpce)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.chkBilanceNavrhove)
        Me.GroupBox2.Controls.Add(Me.chkBilance730540)
        Me.GroupBox2.Controls.Add(Me.chkBilance13788)
        Me.GroupBox2.Controls.Add(Me.chkDimenzeVlhkost3D)
        Me.GroupBox2.Controls.Add(Me.chkDimenzeVlhkost2D)
        Me.GroupBox2.Controls.Add(Me.txtCyklusLet)
        Me.GroupBox2.Controls.Add(Me.lblCyklusLet)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 135)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(475, 161)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Výpočet bilance vlhkosti"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Gray
        Me.Label17.Location = New System.Drawing.Point(3, 76)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(465, 3)
        Me.Label17.TabIndex = 5
        '
        'chkDimenzeVlhkost2D
        '
        Me.chkDimenzeVlhkost2D._CheckedValue = "True"
        Me.chkDimenzeVlhkost2D._ClearChecked = False
        Me.chkDimenzeVlhkost2D._DataField = "BilanceOkraj2D"
        Me.chkDimenzeVlhkost2D._IsChanged = True
        Me.chkDimenzeVlhkost2D._NotCheckedValue = "False"
        Me.chkDimenzeVlhkost2D.Checked = True
        Me.chkDimenzeVlhkost2D.Location = New System.Drawing.Point(16, 24)
        Me.chkDimenzeVlhkost2D.Name = "chkDimenzeVlhkost2D"
        Me.chkDimenzeVlhkost2D.Size = New System.Drawing.Size(440, 22)
        Me.chkDimenzeVlhkost2D.TabIndex = 0
        Me.chkDimenzeVlhkost2D.TabStop = True
        Me.chkDimenzeVlhkost2D.Text = "Zateplení v příčném roštu uvažovat jako stejnorodou (kvazihomogenní) vrstvu"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkDimenzeU3D)
        Me.GroupBox3.Controls.Add(Me.chkDimenzeU2D)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(475, 97)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Výpočet součinitele prostupu tepla U dle ČSN EN ISO 6946"
        '
        'chkDimenzeU2D
        '
        Me.chkDimenzeU2D._CheckedValue = "True"
        Me.chkDimenzeU2D._ClearChecked = False
        Me.chkDimenzeU2D._DataField = "Dimenze2D"
        Me.chkDimenzeU2D._IsChanged = True
        Me.chkDimenzeU2D._NotCheckedValue = "False"
        Me.chkDimenzeU2D.Checked = True
        Me.chkDimenzeU2D.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkDimenzeU2D.Location = New System.Drawing.Point(17, 28)
        Me.chkDimenzeU2D.Name = "chkDimenzeU2D"
        Me.chkDimenzeU2D.Size = New System.Drawing.Size(421, 28)
        Me.chkDimenzeU2D.TabIndex = 0
        Me.chkDimenzeU2D.TabStop = True
        Me.chkDimenzeU2D.Text = "Zateplení v příčném roštu uvažovat jako stejnorodou (kvazihomogenní) vrstvu"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkDimenze3DTeplota)
        Me.GroupBox6.Controls.Add(Me.chkDimenze2DTeplota)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 312)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(475, 116)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Výpočet vnitřní povrchové teploty pro návrhové teploty"
        '
        'chkDimenze3DTeplota
        '
        Me.chkDimenze3DTeplota._CheckedValue = "True"
        Me.chkDimenze3DTeplota._ClearChecked = False
        Me.chkDimenze3DTeplota._DataField = "Teplota3D"
        Me.chkDimenze3DTeplota._IsChanged = False
        Me.chkDimenze3DTeplota._NotCheckedValue = "False"
        Me.chkDimenze3DTeplota.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkDimenze3DTeplota.Location = New System.Drawing.Point(17, 55)
        Me.chkDimenze3DTeplota.Name = "chkDimenze3DTeplota"
        Me.chkDimenze3DTeplota.Size = New System.Drawing.Size(407, 22)
        Me.chkDimenze3DTeplota.TabIndex = 1
        Me.chkDimenze3DTeplota.Text = "Zateplení v příčném roštu uvažovat jako nestejnorodou vrstvu (3D model)"
        '
        'chkDimenze2DTeplota
        '
        Me.chkDimenze2DTeplota._CheckedValue = "True"
        Me.chkDimenze2DTeplota._ClearChecked = False
        Me.chkDimenze2DTeplota._DataField = "Teplota2D"
        Me.chkDimenze2DTeplota._IsChanged = True
        Me.chkDimenze2DTeplota._NotCheckedValue = "False"
        Me.chkDimenze2DTeplota.Checked = True
        Me.chkDimenze2DTeplota.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkDimenze2DTeplota.Location = New System.Drawing.Point(17, 28)
        Me.chkDimenze2DTeplota.Name = "chkDimenze2DTeplota"
        Me.chkDimenze2DTeplota.Size = New System.Drawing.Size(431, 22)
        Me.chkDimenze2DTeplota.TabIndex = 0
        Me.chkDimenze2DTeplota.TabStop = True
        Me.chkDimenze2DTeplota.Text = "Zateplení v příčném roštu uvažovat jako stejnorodou (kvazihomogenní) vrstvu"
        '
        'TabVysledky
        '
        Me.TabVysledky.Controls.Add(Me.TabControlGraf)
        Me.TabVysledky.Location = New System.Drawing.Point(4, 22)
        Me.TabVysledky.Name = "TabVysledky"
        Me.TabVysledky.Size = New System.Drawing.Size(864, 528)
        Me.TabVysledky.TabIndex = 1
        Me.TabVysledky.Text = "Výsledky"
        '
        'TabControlGraf
        '
        Me.TabControlGraf.Controls.Add(Me.TabPageGrafRezy)
        Me.TabControlGraf.Controls.Add(Me.tabPageGrafPovrchTeOplt)
        Me.TabControlGraf.Controls.Add(Me.TabPageGrafBilanceVlhkosti)
        Me.TabControlGraf.Controls.Add(Me.tabPageGrafEkonomika)
        Me.TabControlGraf.Controls.Add(Me.tabPageRTB)
        Me.TabControlGraf.Location = New System.Drawing.Point(12, 16)
        Me.TabControlGraf.Name = "TabControlGraf"
        Me.TabControlGraf.SelectedIndex = 0
        Me.TabControlGraf.Size = New System.Drawing.Size(840, 546)
        Me.TabControlGraf.TabIndex = 2
        '
        'TabPageGrafRezy
        '
        Me.TabPageGrafRezy.Controls.Add(Me.btnIzotermy)
        Me.TabPageGrafRezy.Controls.Add(Me.btnAnimateVlhkost)
        Me.TabPageGrafRezy.Controls.Add(Me.GroupBox8)
        Me.TabPageGrafRezy.Controls.Add(Me.btnDalsiMesic)
        Me.TabPageGrafRezy.Controls.Add(Me.btnMinulyMesic)
        Me.TabPageGrafRezy.Controls.Add(Me.pbGrafRezy)
        Me.TabPageGrafRezy.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGrafRezy.Name = "TabPageGrafRezy"
        Me.TabPageGrafRezy.Size = New System.Drawing.Size(832, 530)
        Me.TabPageGrafRezy.TabIndex = 0
        Me.TabPageGrafRezy.Text = "Řezy konstrukcí (ČSN EN ISO 13788)"
        '
        'pbBilanceVlhkosti
        '
        Me.pbBilanceVlhkosti.Location = New System.Drawing.Point(6, 4)
        Me.pbBilanceVlhkosti.Name = "pbBilanceVlhkosti"
        Me.pbBilanceVlhkosti.Size = New System.Drawing.Size(820, 500)
        '
        'pbGrafRezy
        '
        Me.pbGrafRezy.Location = New System.Drawing.Point(6, 4)
        Me.pbGrafRezy.Name = "pbGrafRezy"
        Me.pbGrafRezy.Size = New System.Drawing.Size(820, 500)
        '
        'TabPageGrafBilanceVlhkosti
        '
        Me.TabPageGrafBilanceVlhkosti.Controls.Add(Me.btnBilance13788)
        Me.TabPageGrafBilanceVlhkosti.Controls.Add(Me.btnBilance730540)
        Me.TabPageGrafBilanceVlhkosti.Controls.Add(Me.pbBilanceVlhkosti)
        Me.TabPageGrafBilanceVlhkosti.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGrafBilanceVlhkosti.Name = "TabPageGrafBilanceVlhkosti"
        Me.TabPageGrafBilanceVlhkosti.Size = New System.Drawing.Size(832, 470)
        Me.TabPageGrafBilanceVlhkosti.TabIndex = 2
        Me.TabPageGrafBilanceVlhkosti.Text = "Roční bilance vlhkosti"
        Me.TabPageGrafBilanceVlhkosti.Visible = True
        '
        'btnBilance13788
        '
        Me.btnBilance13788.Location = New System.Drawing.Point(660, 430)
        Me.btnBilance13788.Name = "btnBilance13788"
        Me.btnBilance13788.Size = New System.Drawing.Size(180, 20)
        Me.btnBilance13788.TabIndex = 4
        Me.btnBilance13788.Text = "ČSN EN ISO 13788"
        Me.btnBilance13788.Visible = True
        Me.ToolTip1.SetToolTip(Me.btnBilance13788, "Zobrazí roční bilanci dle ČSN EN ISO 13788")
        '
        'btnBilance730540
        '
        Me.btnBilance730540.Location = New System.Drawing.Point(660, 460)
        Me.btnBilance730540.Name = "btnBilance730540"
        Me.btnBilance730540.Size = New System.Drawing.Size(120, 20)
        Me.btnBilance730540.TabIndex = 4
        Me.btnBilance730540.Text = "ČSN 730540"
        Me.btnBilance730540.Visible = True
        Me.ToolTip1.SetToolTip(Me.btnBilance730540, "Zobrazí roční bilanci dle ČSN 730540")
        '
        'pbGrafTeOpltSchema
        '
        Me.pbGrafTeOpltSchema.Location = New System.Drawing.Point(6, 4)
        Me.pbGrafTeOpltSchema.Name = "pbGrafTeOpltSchema"
        Me.pbGrafTeOpltSchema.Size = New System.Drawing.Size(820, 500)
        '
        'pbEkonomika
        '
        Me.pbEkonomika.Location = New System.Drawing.Point(6, 4)
        Me.pbEkonomika.Name = "pbEkonomika"
        Me.pbEkonomika.Size = New System.Drawing.Size(820, 500)
        Me.ToolTip1.SetToolTip(Me.pbEkonomika, "Součet nákladů na materiály v konstrukci a energii na vytápění (v současné hodnot" & _
                "ě) v průběhu životnosti konstrukce")
        '
        'pbGrafTeOplt
        '
        Me.pbGrafTeOplt.Location = New System.Drawing.Point(6, 4)
        Me.pbGrafTeOplt.Name = "pbGrafTeOplt"
        Me.pbGrafTeOplt.Size = New System.Drawing.Size(820, 500)
        Me.pbGrafTeOplt.TabIndex = 1
        '
        'tabPageGrafPovrchTeOplt
        '
        Me.tabPageGrafPovrchTeOplt.Controls.Add(Me.btnPovrchTeplota)
        Me.tabPageGrafPovrchTeOplt.Controls.Add(Me.btnPovrchVlhkost)
        Me.tabPageGrafPovrchTeOplt.Controls.Add(Me.btnSchemaTeOplt)
        Me.tabPageGrafPovrchTeOplt.Controls.Add(Me.pbGrafTeOplt)
        Me.tabPageGrafPovrchTeOplt.Location = New System.Drawing.Point(4, 22)
        Me.tabPageGrafPovrchTeOplt.Name = "TabPageGrafPovrchTeOplt"
        Me.tabPageGrafPovrchTeOplt.Size = New System.Drawing.Size(832, 470)
        Me.tabPageGrafPovrchTeOplt.TabIndex = 2
        Me.tabPageGrafPovrchTeOplt.Text = "Vnitřní povrch konstrukce"
        Me.tabPageGrafPovrchTeOplt.Visible = True
        '
        'tabPageGrafEkonomika
        '
        Me.tabPageGrafEkonomika.Controls.Add(Me.btnEkonomika)
        Me.tabPageGrafEkonomika.Controls.Add(Me.btnEkonomikaReset)
        Me.tabPageGrafEkonomika.Controls.Add(Me.pbEkonomika)
        Me.tabPageGrafEkonomika.Controls.Add(Me.btnResetGraf)
        Me.tabPageGrafEkonomika.Location = New System.Drawing.Point(4, 22)
        Me.tabPageGrafEkonomika.Name = "tabPageGrafEkonomika"
        Me.tabPageGrafEkonomika.Size = New System.Drawing.Size(832, 470)
        Me.tabPageGrafEkonomika.TabIndex = 2
        Me.tabPageGrafEkonomika.Text = "Ekonomika"
        '
        'tabPageRTB
        '
        Me.tabPageRTB.Controls.Add(Me.rtb)
        Me.tabPageRTB.Location = New System.Drawing.Point(4, 22)
        Me.tabPageRTB.Name = "tabpagertb"
        Me.tabPageRTB.Size = New System.Drawing.Size(832, 470)
        Me.tabPageRTB.TabIndex = 2
        Me.tabPageRTB.Text = "Průběh výpočtu"
        Me.tabPageRTB.BackColor = System.Drawing.Color.White
        '
        'btnEkonomikaReset
        '
        Me.btnEkonomikaReset.Location = New System.Drawing.Point(660, 450)
        Me.btnEkonomikaReset.Name = "btnEkonomikaReset"
        Me.btnEkonomikaReset.Size = New System.Drawing.Size(100, 25)
        Me.btnEkonomikaReset.TabIndex = 5
        Me.btnEkonomikaReset.Text = "Obnovit"
        Me.btnEkonomikaReset.Visible = True
        Me.ToolTip1.SetToolTip(Me.btnEkonomikaReset, "Odstraní z grafu přidané projekty")
        '
        'btnEkonomika
        '
        Me.btnEkonomika.Location = New System.Drawing.Point(660, 420)
        Me.btnEkonomika.Name = "btnEkonomika"
        Me.btnEkonomika.Size = New System.Drawing.Size(100, 25)
        Me.btnEkonomika.TabIndex = 5
        Me.btnEkonomika.Text = "Přidat projekt"
        Me.btnEkonomika.Visible = True
        Me.ToolTip1.SetToolTip(Me.btnEkonomika, "Přidá další projekty k porovnání")
        '
        'btnResetGraf
        '
        Me.btnResetGraf.Location = New System.Drawing.Point(782, 450)
        Me.btnResetGraf.Name = "btnResetGraf"
        Me.btnResetGraf.Size = New System.Drawing.Size(44, 22)
        Me.btnResetGraf.TabIndex = 4
        Me.btnResetGraf.Text = "Reset"
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.MaximumSize = New System.Drawing.Size(600, 20)
        Me.ProgressBar2.Size = New System.Drawing.Size(600, 10)
        Me.ProgressBar2.Step = 1
        Me.ProgressBar2.TabIndex = 7
        '
        'TimerProgressBar
        '
        Me.TimerProgressBar.Interval = 1000
        '
        'TimerEkonomika
        '
        Me.TimerEkonomika.Interval = 2000
        '
        'TimerAnimace
        '
        Me.TimerAnimace.Interval = 600
        '
        'pbdape2
        '
        Me.pbdape2.BackgroundImage = CType(resources.GetObject("selneza2.BackgroundImage"), System.Drawing.Image)
        Me.pbdape2.Image = CType(resources.GetObject("selneza2.Image"), System.Drawing.Image)
        Me.pbdape2.TabIndex = 19
        Me.pbdape2.TabStop = False
        Me.pbdape2.Location = New System.Drawing.Point(557, 404)
        Me.pbdape2.Name = "pbdape2"
        Me.pbdape2.Size = New System.Drawing.Size(303, 173)
        Me.pbdape2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'frmProject
        '
        Me.AutoScroll = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.statusbar1)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Nový projekt (neuloženo)"
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabKlima.ResumeLayout(False)
        Me.TabMain.ResumeLayout(False)
        Me.tabVstupni.ResumeLayout(False)
        Me.tabProtokolInfo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grbKrokve.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.grbLate.ResumeLayout(False)
        Me.tabEkonomika.ResumeLayout(False)
        Me.gbTepZtraty.ResumeLayout(False)
        Me.gbEkonPosouzeni.ResumeLayout(False)
        Me.grbExterier.ResumeLayout(False)
        Me.grbInterier.ResumeLayout(False)
        Me.tabVypocet.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.TabVysledky.ResumeLayout(False)
        Me.TabControlGraf.ResumeLayout(False)
        Me.TabPageGrafRezy.ResumeLayout(False)
        Me.TabPageGrafBilanceVlhkosti.ResumeLayout(False)
        Me.tabPageGrafPovrchTeOplt.ResumeLayout(False)
        Me.tabPageGrafEkonomika.ResumeLayout(False)
        Me.tabPageRTB.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
