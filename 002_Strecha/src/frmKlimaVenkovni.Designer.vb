<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKlimaVenkovni
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblcRoZemina As System.Windows.Forms.Label
    Friend WithEvents txtPlochaKce As Strecha.DBEClassTextBox
    Friend WithEvents lblPlochaKce As System.Windows.Forms.Label
    Friend WithEvents txtObvodKce As Strecha.DBEClassTextBox
    Friend WithEvents lblObvodKce As System.Windows.Forms.Label
    Friend WithEvents txtCelkW As Strecha.DBEClassTextBox
    Friend WithEvents lblCelkW As System.Windows.Forms.Label
    Friend WithEvents lblTypZemina As System.Windows.Forms.Label
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grbLokalita As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents cboOblast As System.Windows.Forms.ComboBox
    Friend WithEvents txtm_n_m As Strecha.DBEClassTextBox
    Friend WithEvents cboExterier As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTeplotaVenkovni As Strecha.DBEClassTextBox
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gboxOtopObd As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLambdaZemina As Strecha.DBEClassTextBox
    Friend WithEvents txtcRoZemina As Strecha.DBEClassTextBox
    Friend WithEvents cboTypZemina As System.Windows.Forms.ComboBox
    Friend WithEvents lblSoucTepVod As System.Windows.Forms.Label
    Friend WithEvents txtDelkaOtopObd As Strecha.DBEClassTextBox
    Friend WithEvents txtTextPrum As Strecha.DBEClassTextBox
    Friend WithEvents btnMapa As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKlimaVenkovni))
        Me.cboOblast = New System.Windows.Forms.ComboBox()
        Me.txtm_n_m = New Strecha.DBEClassTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtLambdaZemina = New Strecha.DBEClassTextBox()
        Me.txtCelkW = New Strecha.DBEClassTextBox()
        Me.txtObvodKce = New Strecha.DBEClassTextBox()
        Me.txtPlochaKce = New Strecha.DBEClassTextBox()
        Me.txtcRoZemina = New Strecha.DBEClassTextBox()
        Me.cboTypZemina = New System.Windows.Forms.ComboBox()
        Me.lblCelkW = New System.Windows.Forms.Label()
        Me.lblObvodKce = New System.Windows.Forms.Label()
        Me.lblPlochaKce = New System.Windows.Forms.Label()
        Me.lblcRoZemina = New System.Windows.Forms.Label()
        Me.lblTypZemina = New System.Windows.Forms.Label()
        Me.lblSoucTepVod = New System.Windows.Forms.Label()
        Me.cboExterier = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grbLokalita = New System.Windows.Forms.GroupBox()
        Me.btnMapa = New System.Windows.Forms.Button()
        Me.txtTeplotaVenkovni = New Strecha.DBEClassTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtTextPrum = New Strecha.DBEClassTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.gboxOtopObd = New System.Windows.Forms.GroupBox()
        Me.txtDelkaOtopObd = New Strecha.DBEClassTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout
        Me.grbLokalita.SuspendLayout
        CType(Me.StatusBarPanel1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.gboxOtopObd.SuspendLayout
        Me.SuspendLayout
        '
        'cboOblast
        '
        Me.cboOblast.Location = New System.Drawing.Point(234, 28)
        Me.cboOblast.Name = "cboOblast"
        Me.cboOblast.Size = New System.Drawing.Size(56, 21)
        Me.cboOblast.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboOblast, "Teplotní oblast ve které se nachází stavba (dle ČSN 730540-3, příloha H).")
        '
        'txtm_n_m
        '
        Me.txtm_n_m.Location = New System.Drawing.Point(272, 77)
        Me.txtm_n_m._EntryType = DBE.ClassTextBox.enEntryType.enInteger
        Me.txtm_n_m.Name = "txtm_n_m"
        Me.txtm_n_m.Size = New System.Drawing.Size(56, 20)
        Me.txtm_n_m.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtLambdaZemina)
        Me.GroupBox1.Controls.Add(Me.txtCelkW)
        Me.GroupBox1.Controls.Add(Me.txtObvodKce)
        Me.GroupBox1.Controls.Add(Me.txtPlochaKce)
        Me.GroupBox1.Controls.Add(Me.txtcRoZemina)
        Me.GroupBox1.Controls.Add(Me.cboTypZemina)
        Me.GroupBox1.Controls.Add(Me.lblCelkW)
        Me.GroupBox1.Controls.Add(Me.lblObvodKce)
        Me.GroupBox1.Controls.Add(Me.lblPlochaKce)
        Me.GroupBox1.Controls.Add(Me.lblcRoZemina)
        Me.GroupBox1.Controls.Add(Me.lblTypZemina)
        Me.GroupBox1.Controls.Add(Me.lblSoucTepVod)
        Me.GroupBox1.Controls.Add(Me.cboExterier)
        Me.GroupBox1.Location = New System.Drawing.Point(40, 159)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 254)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Prostředí na vnější  straně konstrukce "
        '
        'txtLambdaZemina
        '
        Me.txtLambdaZemina.Location = New System.Drawing.Point(232, 97)
        Me.txtLambdaZemina.Name = "txtLambdaZemina"
        Me.txtLambdaZemina._EntryType = DBE.ClassTextBox.enEntryType.enDouble
        Me.txtLambdaZemina.Size = New System.Drawing.Size(56, 20)
        Me.txtLambdaZemina.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtLambdaZemina, "Záleží na typu a vlhkosti zeminy.")
        Me.txtLambdaZemina.Visible = false
        '
        'txtCelkW
        '
        Me.txtCelkW.Location = New System.Drawing.Point(232, 201)
        Me.txtCelkW.Name = "txtCelkW"
        Me.txtCelkW._EntryType = DBE.ClassTextBox.enEntryType.enDouble
        Me.txtCelkW.Size = New System.Drawing.Size(56, 20)
        Me.txtCelkW.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtCelkW, "Tloušťka venkovních zdí kolem podlahy")
        '
        'txtObvodKce
        '
        Me.txtObvodKce.Location = New System.Drawing.Point(232, 175)
        Me.txtObvodKce.Name = "txtObvodKce"
        Me.txtObvodKce._EntryType = DBE.ClassTextBox.enEntryType.enDouble
        Me.txtObvodKce.Size = New System.Drawing.Size(56, 20)
        Me.txtObvodKce.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtObvodKce, "Zahrnuje se jen rozhraní konstrukce a venkovního prostředí")
        '
        'txtPlochaKce
        '
        Me.txtPlochaKce.Location = New System.Drawing.Point(232, 149)
        Me.txtPlochaKce.Name = "txtPlochaKce"
        Me.txtPlochaKce._EntryType = DBE.ClassTextBox.enEntryType.enDouble
        Me.txtPlochaKce.Size = New System.Drawing.Size(56, 20)
        Me.txtPlochaKce.TabIndex = 6
        '
        'txtcRoZemina
        '
        Me.txtcRoZemina.Location = New System.Drawing.Point(232, 123)
        Me.txtcRoZemina.Name = "txtcRoZemina"
        Me.txtcRoZemina._EntryType = DBE.ClassTextBox.enEntryType.enDouble
        Me.txtcRoZemina.Size = New System.Drawing.Size(56, 20)
        Me.txtcRoZemina.TabIndex = 6
        '
        'cboTypZemina
        '
        Me.cboTypZemina.Location = New System.Drawing.Point(59, 70)
        Me.cboTypZemina.Name = "cboTypZemina"
        Me.cboTypZemina.Size = New System.Drawing.Size(229, 21)
        Me.cboTypZemina.TabIndex = 7
        '
        'lblCelkW
        '
        Me.lblCelkW.Location = New System.Drawing.Point(13, 204)
        Me.lblCelkW.Name = "lblCelkW"
        Me.lblCelkW.Size = New System.Drawing.Size(214, 23)
        Me.lblCelkW.TabIndex = 6
        Me.lblCelkW.Text = "Tloušťka venkovnich zdi okolo podlahy [m]:"
        Me.lblCelkW.Visible = false
        '
        'lblObvodKce
        '
        Me.lblObvodKce.Location = New System.Drawing.Point(13, 178)
        Me.lblObvodKce.Name = "lblObvodKce"
        Me.lblObvodKce.Size = New System.Drawing.Size(214, 23)
        Me.lblObvodKce.TabIndex = 6
        Me.lblObvodKce.Text = "Aktivní obvod konstrukce [m]:"
        Me.ToolTip1.SetToolTip(Me.lblObvodKce, "Zahrnuje se jen rozhraní konstrukce a venkovního prostředí")
        Me.lblObvodKce.Visible = false
        '
        'lblPlochaKce
        '
        Me.lblPlochaKce.Location = New System.Drawing.Point(13, 152)
        Me.lblPlochaKce.Name = "lblPlochaKce"
        Me.lblPlochaKce.Size = New System.Drawing.Size(214, 23)
        Me.lblPlochaKce.TabIndex = 6
        Me.lblPlochaKce.Text = "Půdorys konstrukce [m2]:"
        Me.lblPlochaKce.Visible = false
        '
        'lblcRoZemina
        '
        Me.lblcRoZemina.Location = New System.Drawing.Point(13, 126)
        Me.lblcRoZemina.Name = "lblcRoZemina"
        Me.lblcRoZemina.Size = New System.Drawing.Size(214, 23)
        Me.lblcRoZemina.TabIndex = 6
        Me.lblcRoZemina.Text = "Objemová tepelná kapacita zeminy [J/kgK]:"
        Me.lblcRoZemina.Visible = false
        '
        'lblTypZemina
        '
        Me.lblTypZemina.Location = New System.Drawing.Point(13, 73)
        Me.lblTypZemina.Name = "lblTypZemina"
        Me.lblTypZemina.Size = New System.Drawing.Size(49, 23)
        Me.lblTypZemina.TabIndex = 6
        Me.lblTypZemina.Text = "Zemina:"
        Me.lblTypZemina.Visible = false
        '
        'lblSoucTepVod
        '
        Me.lblSoucTepVod.Location = New System.Drawing.Point(13, 100)
        Me.lblSoucTepVod.Name = "lblSoucTepVod"
        Me.lblSoucTepVod.Size = New System.Drawing.Size(214, 23)
        Me.lblSoucTepVod.TabIndex = 6
        Me.lblSoucTepVod.Text = "Součinitel tepelné vodivosti zeminy [m2/s]:"
        Me.ToolTip1.SetToolTip(Me.lblSoucTepVod, "Záleží na typu a vlhkosti zeminy.")
        Me.lblSoucTepVod.Visible = false
        '
        'cboExterier
        '
        Me.cboExterier.DropDownWidth = 400
        Me.cboExterier.Location = New System.Drawing.Point(16, 32)
        Me.cboExterier.MaxDropDownItems = 12
        Me.cboExterier.Name = "cboExterier"
        Me.cboExterier.Size = New System.Drawing.Size(272, 21)
        Me.cboExterier.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cboExterier, "Prostředí na venkovní straně konstrukce")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(56, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 23)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Teplotní oblast"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(56, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Nadmořská výška [m.n.m.]"
        '
        'grbLokalita
        '
        Me.grbLokalita.Controls.Add(Me.btnMapa)
        Me.grbLokalita.Controls.Add(Me.txtTeplotaVenkovni)
        Me.grbLokalita.Controls.Add(Me.Label3)
        Me.grbLokalita.Controls.Add(Me.cboOblast)
        Me.grbLokalita.Location = New System.Drawing.Point(40, 16)
        Me.grbLokalita.Name = "grbLokalita"
        Me.grbLokalita.Size = New System.Drawing.Size(304, 128)
        Me.grbLokalita.TabIndex = 5
        Me.grbLokalita.TabStop = false
        Me.grbLokalita.Text = "Lokalita stavby"
        '
        'btnMapa
        '
        Me.btnMapa.Location = New System.Drawing.Point(146, 26)
        Me.btnMapa.Name = "btnMapa"
        Me.btnMapa.Size = New System.Drawing.Size(56, 24)
        Me.btnMapa.TabIndex = 7
        Me.btnMapa.Text = "Mapa"
        '
        'txtTeplotaVenkovni
        '
        Me.txtTeplotaVenkovni.Location = New System.Drawing.Point(232, 94)
        Me.txtTeplotaVenkovni.Name = "txtTeplotaVenkovni"
        Me.txtTeplotaVenkovni._EntryType = DBE.ClassTextBox.enEntryType.enDouble
        Me.txtTeplotaVenkovni.Size = New System.Drawing.Size(56, 20)
        Me.txtTeplotaVenkovni.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtTeplotaVenkovni, "Vypočte se automaticky podle nadmořské výšky a teplotní oblasti.")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(211, 23)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Návrhová venkovní teplota (zimní) [°C]"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(248, 514)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(96, 32)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "Další ->"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 571)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = true
        Me.StatusBar1.Size = New System.Drawing.Size(387, 22)
        Me.StatusBar1.TabIndex = 7
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 400
        '
        'txtTextPrum
        '
        Me.txtTextPrum.Location = New System.Drawing.Point(232, 45)
        Me.txtTextPrum.Name = "txtTextPrum"
        Me.txtTextPrum._EntryType = DBE.ClassTextBox.enEntryType.enDouble
        Me.txtTextPrum.Size = New System.Drawing.Size(56, 20)
        Me.txtTextPrum.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtTextPrum, "teplota venkovního vzduchu!")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(211, 19)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Průměrná venkovní teplota  "
        Me.ToolTip1.SetToolTip(Me.Label5, "teplota venkovního vzduchu!")
        '
        'gboxOtopObd
        '
        Me.gboxOtopObd.Controls.Add(Me.txtDelkaOtopObd)
        Me.gboxOtopObd.Controls.Add(Me.txtTextPrum)
        Me.gboxOtopObd.Controls.Add(Me.Label5)
        Me.gboxOtopObd.Controls.Add(Me.Label4)
        Me.gboxOtopObd.Location = New System.Drawing.Point(40, 419)
        Me.gboxOtopObd.Name = "gboxOtopObd"
        Me.gboxOtopObd.Size = New System.Drawing.Size(304, 76)
        Me.gboxOtopObd.TabIndex = 8
        Me.gboxOtopObd.TabStop = false
        Me.gboxOtopObd.Text = "Otopné období"
        '
        'txtDelkaOtopObd
        '
        Me.txtDelkaOtopObd.Location = New System.Drawing.Point(232, 19)
        Me.txtDelkaOtopObd.Name = "txtDelkaOtopObd"
        Me.txtDelkaOtopObd._EntryType = DBE.ClassTextBox.enEntryType.enDouble
        Me.txtDelkaOtopObd.Size = New System.Drawing.Size(56, 20)
        Me.txtDelkaOtopObd.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(211, 19)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Počet dní v otopném období"
        '
        'frmKlimaVenkovni
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(387, 593)
        Me.Controls.Add(Me.gboxOtopObd)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtm_n_m)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grbLokalita)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "frmKlimaVenkovni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Venkovní prostředí"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.grbLokalita.ResumeLayout(false)
        Me.grbLokalita.PerformLayout
        CType(Me.StatusBarPanel1,System.ComponentModel.ISupportInitialize).EndInit
        Me.gboxOtopObd.ResumeLayout(false)
        Me.gboxOtopObd.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
