<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuNew = New System.Windows.Forms.MenuItem()
        Me.mnuOptions = New System.Windows.Forms.MenuItem()
        Me.mnuWindow = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuHelp1 = New System.Windows.Forms.MenuItem()
        Me.mnuOprogamu = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.mnuLic = New System.Windows.Forms.MenuItem()
        Me.mnuPozadavky = New System.Windows.Forms.MenuItem()
        Me.mnuKontakty = New System.Windows.Forms.MenuItem()
        Me.mnuWeb = New System.Windows.Forms.MenuItem()
        Me.mnuAktualizace = New System.Windows.Forms.MenuItem()
        Me.mnuEnd = New System.Windows.Forms.MenuItem()
        Me.mnuMdb = New System.Windows.Forms.MenuItem()
        Me.mnuMdbImport = New System.Windows.Forms.MenuItem()
        Me.mnuMdbExport = New System.Windows.Forms.MenuItem()
        Me.mnuMdbObnovit = New System.Windows.Forms.MenuItem()
        Me.mnuMdbOpen = New System.Windows.Forms.MenuItem()
        Me.mnuCenik = New System.Windows.Forms.MenuItem()
        Me.mnuEkodum = New System.Windows.Forms.MenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.notifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.selneza2 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selneza2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOptions, Me.mnuWindow, Me.mnuHelp, Me.mnuEnd, Me.mnuMdb, Me.mnuEkodum})
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNew.Text = "Nový projekt"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 1
        Me.mnuOptions.MergeOrder = 1
        Me.mnuOptions.Text = "Možnosti"
        '
        'mnuWindow
        '
        Me.mnuWindow.Index = 2
        Me.mnuWindow.MdiList = True
        Me.mnuWindow.MergeOrder = 2
        Me.mnuWindow.Text = "Okno"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 3
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp1, Me.mnuOprogamu, Me.mnuPozadavky, Me.mnuKontakty, Me.mnuWeb, Me.mnuAktualizace})
        Me.mnuHelp.MergeOrder = 3
        Me.mnuHelp.Text = "Nápověda"
        '
        'mnuHelp1
        '
        Me.mnuHelp1.Index = 0
        Me.mnuHelp1.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelp1.Text = "&Nápověda"
        '
        'mnuOprogamu
        '
        Me.mnuOprogamu.Index = 1
        Me.mnuOprogamu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAbout, Me.mnuLic})
        Me.mnuOprogamu.Text = "&O programu"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 0
        Me.mnuAbout.Text = "O aplikaci"
        '
        'mnuLic
        '
        Me.mnuLic.Index = 1
        Me.mnuLic.Text = "Licenční podmínky"
        '
        'mnuPozadavky
        '
        Me.mnuPozadavky.Index = 2
        Me.mnuPozadavky.Text = "&Funkční požadavky"
        '
        'mnuKontakty
        '
        Me.mnuKontakty.Index = 3
        Me.mnuKontakty.Text = "&Kontakty"
        '
        'mnuWeb
        '
        Me.mnuWeb.Index = 4
        Me.mnuWeb.Text = "www.ursa.example"
        '
        'mnuAktualizace
        '
        Me.mnuAktualizace.Index = 5
        Me.mnuAktualizace.Text = "Stáhnout novější verzi programu"
        Me.mnuAktualizace.Visible = False
        '
        'mnuEnd
        '
        Me.mnuEnd.Index = 4
        Me.mnuEnd.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuEnd.Text = "Konec"
        '
        'mnuMdb
        '
        Me.mnuMdb.Index = 5
        Me.mnuMdb.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMdbImport, Me.mnuMdbExport, Me.mnuMdbObnovit, Me.mnuMdbOpen, Me.mnuCenik})
        Me.mnuMdb.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuMdb.Text = "Databáze"
        '
        'mnuMdbImport
        '
        Me.mnuMdbImport.Index = 0
        Me.mnuMdbImport.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuMdbImport.Text = "Import"
        '
        'mnuMdbExport
        '
        Me.mnuMdbExport.Index = 1
        Me.mnuMdbExport.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuMdbExport.Text = "Export"
        '
        'mnuMdbObnovit
        '
        Me.mnuMdbObnovit.Index = 2
        Me.mnuMdbObnovit.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuMdbObnovit.Text = "Obnovit"
        '
        'mnuMdbOpen
        '
        Me.mnuMdbOpen.Index = 3
        Me.mnuMdbOpen.MergeType = System.Windows.Forms.MenuMerge.Remove
        Me.mnuMdbOpen.Text = "Otevřít"
        '
        'mnuCenik
        '
        Me.mnuCenik.Index = 4
        Me.mnuCenik.Text = "Ceník izolací"
        '
        'mnuEkodum
        '
        Me.mnuEkodum.Index = 6
        Me.mnuEkodum.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftE
        Me.mnuEkodum.Text = "Ekodům"
        Me.mnuEkodum.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(557, 293)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(169, 105)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.ReshowDelay = 2000
        '
        'notifyIcon1
        '
        Me.notifyIcon1.Icon = CType(resources.GetObject("notifyIcon1.Icon"), System.Drawing.Icon)
        Me.notifyIcon1.Text = "URSA Strecha"
        '
        'selneza2
        '
        Me.selneza2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.selneza2.Image = CType(resources.GetObject("selneza2.Image"), System.Drawing.Image)
        Me.selneza2.Location = New System.Drawing.Point(557, 293)
        Me.selneza2.Name = "selneza2"
        Me.selneza2.Size = New System.Drawing.Size(169, 105)
        Me.selneza2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.selneza2.TabIndex = 19
        Me.selneza2.TabStop = False
        Me.selneza2.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(728, 400)
        Me.Controls.Add(Me.selneza2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selneza2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOprogamu As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLic As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAktualizace As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEnd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMdb As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMdbExport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMdbImport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMdbObnovit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMdbOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCenik As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents mnuLicence As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOProgramu As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMoznosti As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOkno As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuKontakty As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPozadavky As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWeb As System.Windows.Forms.MenuItem
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents notifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuEkodum As System.Windows.Forms.MenuItem
    Friend WithEvents selneza2 As System.Windows.Forms.PictureBox
End Class
