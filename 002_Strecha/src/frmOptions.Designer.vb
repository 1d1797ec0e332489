<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnStorno As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnStorno = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnObnovit = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.chkTise = New System.Windows.Forms.CheckBox
        Me.chkOpenProtokol = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkOptim = New System.Windows.Forms.RadioButton
        Me.chkReal = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboZobrazeni = New System.Windows.Forms.ComboBox
        Me.txtNoIzocar = New System.Windows.Forms.TextBox
        Me.gbGnuplot = New System.Windows.Forms.GroupBox
        Me.txtGnuPlotExeFile = New System.Windows.Forms.TextBox
        Me.btnInstaluj = New System.Windows.Forms.Button
        Me.btnGnuplotExeFileProchazet = New System.Windows.Forms.Button
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtWorkingDir = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.tbPageChovani = New System.Windows.Forms.TabPage
        Me.btnTestHlaseniChyby = New System.Windows.Forms.Button
        Me.TabGrafy = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tabUkladani = New System.Windows.Forms.TabPage
        Me.cbFormatUkl = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbZpusobUkl = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboUkladat = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbPageLanguage = New System.Windows.Forms.TabPage
        Me.txtLangInfo = New System.Windows.Forms.TextBox
        Me.gboxLanguage = New System.Windows.Forms.GroupBox
        Me.pbLang = New System.Windows.Forms.PictureBox
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.gbGnuplot.SuspendLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPageChovani.SuspendLayout()
        Me.TabGrafy.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabUkladani.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbPageLanguage.SuspendLayout()
        Me.gboxLanguage.SuspendLayout()
        CType(Me.pbLang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnOK.Location = New System.Drawing.Point(401, 242)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.btnOK, "Použít a uložit zadané hodnoty.")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnStorno
        '
        Me.btnStorno.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnStorno.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnStorno.Location = New System.Drawing.Point(644, 242)
        Me.btnStorno.Name = "btnStorno"
        Me.btnStorno.Size = New System.Drawing.Size(75, 23)
        Me.btnStorno.TabIndex = 3
        Me.btnStorno.Text = "Storno"
        Me.ToolTip1.SetToolTip(Me.btnStorno, "Odejít bez akce")
        Me.btnStorno.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 2000
        Me.ToolTip1.ReshowDelay = 2000
        '
        'btnObnovit
        '
        Me.btnObnovit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnObnovit.Location = New System.Drawing.Point(482, 242)
        Me.btnObnovit.Name = "btnObnovit"
        Me.btnObnovit.Size = New System.Drawing.Size(75, 23)
        Me.btnObnovit.TabIndex = 3
        Me.btnObnovit.Text = "Obnovit "
        Me.ToolTip1.SetToolTip(Me.btnObnovit, "Návrat k uloženým hodnotám")
        Me.btnObnovit.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnReset.Location = New System.Drawing.Point(563, 242)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 3
        Me.btnReset.Text = "Resetovat"
        Me.ToolTip1.SetToolTip(Me.btnReset, "Návrat k předvoleným hodnotám")
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'chkTise
        '
        Me.chkTise.AutoSize = True
        Me.chkTise.Location = New System.Drawing.Point(18, 19)
        Me.chkTise.Name = "chkTise"
        Me.chkTise.Size = New System.Drawing.Size(264, 17)
        Me.chkTise.TabIndex = 0
        Me.chkTise.Text = "tiché chování (doporučeno pro zkušené uživatele)"
        Me.ToolTip1.SetToolTip(Me.chkTise, "Program se chová maximálně tiše což značně urychlí práci zkušenému uživateli.")
        Me.chkTise.UseVisualStyleBackColor = True
        '
        'chkOpenProtokol
        '
        Me.chkOpenProtokol.AutoSize = True
        Me.chkOpenProtokol.Location = New System.Drawing.Point(18, 42)
        Me.chkOpenProtokol.Name = "chkOpenProtokol"
        Me.chkOpenProtokol.Size = New System.Drawing.Size(322, 17)
        Me.chkOpenProtokol.TabIndex = 1
        Me.chkOpenProtokol.Text = "po dokončení výpočtu automaticky otevřít protokol s výsledky"
        Me.ToolTip1.SetToolTip(Me.chkOpenProtokol, "Po ukončení výpočtu se automaticky otevře protokol o výpoctu.")
        Me.chkOpenProtokol.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(400, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 24)
        Me.Label6.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Label6, "Přibližný počet izočar")
        '
        'chkOptim
        '
        Me.chkOptim.Location = New System.Drawing.Point(16, 48)
        Me.chkOptim.Name = "chkOptim"
        Me.chkOptim.Size = New System.Drawing.Size(120, 24)
        Me.chkOptim.TabIndex = 0
        Me.chkOptim.Text = "optimalizované"
        Me.ToolTip1.SetToolTip(Me.chkOptim, "Grafy maximálně využijí prostor - na každé ose grafu bude jiné měřítko")
        '
        'chkReal
        '
        Me.chkReal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkReal.Location = New System.Drawing.Point(16, 24)
        Me.chkReal.Name = "chkReal"
        Me.chkReal.Size = New System.Drawing.Size(104, 24)
        Me.chkReal.TabIndex = 0
        Me.chkReal.Text = "reálné"
        Me.ToolTip1.SetToolTip(Me.chkReal, "Na obou osách grafu bude stejné měřítko")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 24)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Přibližný počet izočar:"
        Me.ToolTip1.SetToolTip(Me.Label5, "Přibližný počet izočar")
        '
        'cboZobrazeni
        '
        Me.cboZobrazeni.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cboZobrazeni.Items.AddRange(New Object() {"3D", "Izočáry"})
        Me.cboZobrazeni.Location = New System.Drawing.Point(8, 25)
        Me.cboZobrazeni.Name = "cboZobrazeni"
        Me.cboZobrazeni.Size = New System.Drawing.Size(144, 24)
        Me.cboZobrazeni.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboZobrazeni, "3D barevné grafy nebo plošné grafy s izočárami")
        '
        'txtNoIzocar
        '
        Me.txtNoIzocar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNoIzocar.Location = New System.Drawing.Point(8, 79)
        Me.txtNoIzocar.Name = "txtNoIzocar"
        Me.txtNoIzocar.Size = New System.Drawing.Size(144, 22)
        Me.txtNoIzocar.TabIndex = 3
        Me.txtNoIzocar.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtNoIzocar, "Přibližný počet izočar")
        '
        'gbGnuplot
        '
        Me.gbGnuplot.Controls.Add(Me.txtGnuPlotExeFile)
        Me.gbGnuplot.Controls.Add(Me.btnInstaluj)
        Me.gbGnuplot.Controls.Add(Me.btnGnuplotExeFileProchazet)
        Me.gbGnuplot.Location = New System.Drawing.Point(360, 16)
        Me.gbGnuplot.Name = "gbGnuplot"
        Me.gbGnuplot.Size = New System.Drawing.Size(316, 120)
        Me.gbGnuplot.TabIndex = 6
        Me.gbGnuplot.TabStop = False
        Me.gbGnuplot.Text = "Umístění programu wgnuplot"
        Me.ToolTip1.SetToolTip(Me.gbGnuplot, "Program je nezbytný pro tvorbu grafů")
        '
        'txtGnuPlotExeFile
        '
        Me.txtGnuPlotExeFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtGnuPlotExeFile.Location = New System.Drawing.Point(8, 25)
        Me.txtGnuPlotExeFile.Name = "txtGnuPlotExeFile"
        Me.txtGnuPlotExeFile.Size = New System.Drawing.Size(304, 22)
        Me.txtGnuPlotExeFile.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtGnuPlotExeFile, "Udává cestu k programu wgnuplot_pipes.exe nebo wgnuplot.exe")
        '
        'btnInstaluj
        '
        Me.btnInstaluj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnInstaluj.Location = New System.Drawing.Point(8, 64)
        Me.btnInstaluj.Name = "btnInstaluj"
        Me.btnInstaluj.Size = New System.Drawing.Size(112, 23)
        Me.btnInstaluj.TabIndex = 5
        Me.btnInstaluj.Text = "Instaluj"
        Me.ToolTip1.SetToolTip(Me.btnInstaluj, "Nainstaluje znovu program gnuplot, pokud jej nemůžete nalézt.")
        Me.btnInstaluj.Visible = False
        '
        'btnGnuplotExeFileProchazet
        '
        Me.btnGnuplotExeFileProchazet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnGnuplotExeFileProchazet.Location = New System.Drawing.Point(200, 79)
        Me.btnGnuplotExeFileProchazet.Name = "btnGnuplotExeFileProchazet"
        Me.btnGnuplotExeFileProchazet.Size = New System.Drawing.Size(112, 23)
        Me.btnGnuplotExeFileProchazet.TabIndex = 4
        Me.btnGnuplotExeFileProchazet.Text = "Procházet"
        Me.ToolTip1.SetToolTip(Me.btnGnuplotExeFileProchazet, "Pro nalezení souboru wgnuplot_pipes.exe (wgnuplot)")
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(602, 20)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(98, 23)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "Procházet"
        Me.ToolTip1.SetToolTip(Me.btnBrowse, "Pro výběr pracovního adresáře")
        '
        'txtWorkingDir
        '
        Me.txtWorkingDir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtWorkingDir.Location = New System.Drawing.Point(168, 20)
        Me.txtWorkingDir.Name = "txtWorkingDir"
        Me.txtWorkingDir.Size = New System.Drawing.Size(424, 22)
        Me.txtWorkingDir.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtWorkingDir, "Pomocí tlačítka Procházet vyberte libovolný  pracovní adresář")
        '
        'Panel1
        '
        Me.Panel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.Panel1.MinWidth = 100
        Me.Panel1.Name = "Panel1"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 305)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.Panel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(772, 17)
        Me.StatusBar1.TabIndex = 7
        Me.StatusBar1.Text = "StatusBar1"
        '
        'tbPageChovani
        '
        Me.tbPageChovani.Controls.Add(Me.btnTestHlaseniChyby)
        Me.tbPageChovani.Controls.Add(Me.chkOpenProtokol)
        Me.tbPageChovani.Controls.Add(Me.chkTise)
        Me.tbPageChovani.Location = New System.Drawing.Point(4, 22)
        Me.tbPageChovani.Name = "tbPageChovani"
        Me.tbPageChovani.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPageChovani.Size = New System.Drawing.Size(709, 211)
        Me.tbPageChovani.TabIndex = 2
        Me.tbPageChovani.Text = "Obecné"
        Me.tbPageChovani.UseVisualStyleBackColor = True
        '
        'btnTestHlaseniChyby
        '
        Me.btnTestHlaseniChyby.Location = New System.Drawing.Point(18, 91)
        Me.btnTestHlaseniChyby.Name = "btnTestHlaseniChyby"
        Me.btnTestHlaseniChyby.Size = New System.Drawing.Size(110, 23)
        Me.btnTestHlaseniChyby.TabIndex = 4
        Me.btnTestHlaseniChyby.Text = "Test hlášení chyby"
        Me.btnTestHlaseniChyby.UseVisualStyleBackColor = True
        Me.btnTestHlaseniChyby.Visible = False
        '
        'TabGrafy
        '
        Me.TabGrafy.Controls.Add(Me.gbGnuplot)
        Me.TabGrafy.Controls.Add(Me.GroupBox2)
        Me.TabGrafy.Controls.Add(Me.GroupBox1)
        Me.TabGrafy.Controls.Add(Me.Label6)
        Me.TabGrafy.Location = New System.Drawing.Point(4, 22)
        Me.TabGrafy.Name = "TabGrafy"
        Me.TabGrafy.Size = New System.Drawing.Size(709, 211)
        Me.TabGrafy.TabIndex = 1
        Me.TabGrafy.Text = "Grafický výstup"
        Me.TabGrafy.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtNoIzocar)
        Me.GroupBox2.Controls.Add(Me.cboZobrazeni)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(162, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(192, 120)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zobrazení"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkReal)
        Me.GroupBox1.Controls.Add(Me.chkOptim)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Měřítko"
        '
        'tabUkladani
        '
        Me.tabUkladani.Controls.Add(Me.cbFormatUkl)
        Me.tabUkladani.Controls.Add(Me.Label3)
        Me.tabUkladani.Controls.Add(Me.cbZpusobUkl)
        Me.tabUkladani.Controls.Add(Me.Label1)
        Me.tabUkladani.Controls.Add(Me.txtWorkingDir)
        Me.tabUkladani.Controls.Add(Me.btnBrowse)
        Me.tabUkladani.Controls.Add(Me.Label2)
        Me.tabUkladani.Controls.Add(Me.cboUkladat)
        Me.tabUkladani.Controls.Add(Me.Label4)
        Me.tabUkladani.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tabUkladani.Location = New System.Drawing.Point(4, 22)
        Me.tabUkladani.Name = "tabUkladani"
        Me.tabUkladani.Size = New System.Drawing.Size(709, 211)
        Me.tabUkladani.TabIndex = 0
        Me.tabUkladani.Text = "Ukládání výsledků"
        Me.tabUkladani.UseVisualStyleBackColor = True
        '
        'cbFormatUkl
        '
        Me.cbFormatUkl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbFormatUkl.Items.AddRange(New Object() {"rtf", "txt"})
        Me.cbFormatUkl.Location = New System.Drawing.Point(168, 78)
        Me.cbFormatUkl.Name = "cbFormatUkl"
        Me.cbFormatUkl.Size = New System.Drawing.Size(424, 24)
        Me.cbFormatUkl.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Formát uložení protokolu:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbZpusobUkl
        '
        Me.cbZpusobUkl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbZpusobUkl.Items.AddRange(New Object() {"Protokol, grafy i data do podadresáře 'Název Projektu'", "Pouze grafy a data do podadresáře 'NázevProjektu' (doporučeno)"})
        Me.cbZpusobUkl.Location = New System.Drawing.Point(168, 48)
        Me.cbZpusobUkl.Name = "cbZpusobUkl"
        Me.cbZpusobUkl.Size = New System.Drawing.Size(424, 24)
        Me.cbZpusobUkl.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Adresář:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Způsob uložení:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboUkladat
        '
        Me.cboUkladat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cboUkladat.Items.AddRange(New Object() {"Protokol i grafy", "Pouze protokol", "Pouze grafy", "Neukládat nic"})
        Me.cboUkladat.Location = New System.Drawing.Point(168, 108)
        Me.cboUkladat.Name = "cboUkladat"
        Me.cboUkladat.Size = New System.Drawing.Size(424, 24)
        Me.cboUkladat.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 24)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Ukládat:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabUkladani)
        Me.TabControl1.Controls.Add(Me.TabGrafy)
        Me.TabControl1.Controls.Add(Me.tbPageChovani)
        Me.TabControl1.Controls.Add(Me.tbPageLanguage)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(717, 237)
        Me.TabControl1.TabIndex = 5
        '
        'tbPageLanguage
        '
        Me.tbPageLanguage.Controls.Add(Me.txtLangInfo)
        Me.tbPageLanguage.Controls.Add(Me.gboxLanguage)
        Me.tbPageLanguage.Location = New System.Drawing.Point(4, 22)
        Me.tbPageLanguage.Name = "tbPageLanguage"
        Me.tbPageLanguage.Size = New System.Drawing.Size(709, 211)
        Me.tbPageLanguage.TabIndex = 3
        Me.tbPageLanguage.Text = "Jazyk"
        Me.tbPageLanguage.UseVisualStyleBackColor = True
        '
        'txtLangInfo
        '
        Me.txtLangInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLangInfo.Location = New System.Drawing.Point(74, 78)
        Me.txtLangInfo.Multiline = True
        Me.txtLangInfo.Name = "txtLangInfo"
        Me.txtLangInfo.Size = New System.Drawing.Size(485, 99)
        Me.txtLangInfo.TabIndex = 2
        Me.txtLangInfo.Text = "LangInfo"
        '
        'gboxLanguage
        '
        Me.gboxLanguage.Controls.Add(Me.pbLang)
        Me.gboxLanguage.Controls.Add(Me.cboLanguage)
        Me.gboxLanguage.Location = New System.Drawing.Point(20, 20)
        Me.gboxLanguage.Name = "gboxLanguage"
        Me.gboxLanguage.Size = New System.Drawing.Size(572, 163)
        Me.gboxLanguage.TabIndex = 0
        Me.gboxLanguage.TabStop = False
        Me.gboxLanguage.Text = "Jazyk programu"
        '
        'pbLang
        '
        Me.pbLang.Location = New System.Drawing.Point(12, 83)
        Me.pbLang.Name = "pbLang"
        Me.pbLang.Size = New System.Drawing.Size(39, 21)
        Me.pbLang.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbLang.TabIndex = 3
        Me.pbLang.TabStop = False
        '
        'cboLanguage
        '
        Me.cboLanguage.FormattingEnabled = True
        Me.cboLanguage.Location = New System.Drawing.Point(54, 31)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(501, 21)
        Me.cboLanguage.Sorted = True
        Me.cboLanguage.TabIndex = 2
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(772, 322)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnStorno)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnObnovit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Možnosti"
        Me.gbGnuplot.ResumeLayout(False)
        Me.gbGnuplot.PerformLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPageChovani.ResumeLayout(False)
        Me.tbPageChovani.PerformLayout()
        Me.TabGrafy.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.tabUkladani.ResumeLayout(False)
        Me.tabUkladani.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tbPageLanguage.ResumeLayout(False)
        Me.tbPageLanguage.PerformLayout()
        Me.gboxLanguage.ResumeLayout(False)
        Me.gboxLanguage.PerformLayout()
        CType(Me.pbLang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents btnObnovit As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents tbPageChovani As System.Windows.Forms.TabPage
    Friend WithEvents chkOpenProtokol As System.Windows.Forms.CheckBox
    Friend WithEvents chkTise As System.Windows.Forms.CheckBox
    Friend WithEvents TabGrafy As System.Windows.Forms.TabPage
    Friend WithEvents gbGnuplot As System.Windows.Forms.GroupBox
    Friend WithEvents txtGnuPlotExeFile As System.Windows.Forms.TextBox
    Friend WithEvents btnInstaluj As System.Windows.Forms.Button
    Friend WithEvents btnGnuplotExeFileProchazet As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNoIzocar As System.Windows.Forms.TextBox
    Friend WithEvents cboZobrazeni As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkReal As System.Windows.Forms.RadioButton
    Friend WithEvents chkOptim As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tabUkladani As System.Windows.Forms.TabPage
    Friend WithEvents cbFormatUkl As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbZpusobUkl As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWorkingDir As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboUkladat As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbPageLanguage As System.Windows.Forms.TabPage
    Friend WithEvents gboxLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents txtLangInfo As System.Windows.Forms.TextBox
    Friend WithEvents pbLang As System.Windows.Forms.PictureBox
    Friend WithEvents btnTestHlaseniChyby As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
