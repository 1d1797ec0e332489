<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucKlima
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grbNavrhove As System.Windows.Forms.GroupBox
    Friend WithEvents grdNavrhove As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents tabKlimaData As System.Windows.Forms.TabControl
    Friend WithEvents tabPage13788 As System.Windows.Forms.TabPage
    Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents tabPage730540 As System.Windows.Forms.TabPage
    Friend WithEvents grd730540 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents grbRs As System.Windows.Forms.GroupBox
    Friend WithEvents lblRse As System.Windows.Forms.Label
    Friend WithEvents txtRse As Strecha.DBEClassTextBox
    Friend WithEvents lblRsi As System.Windows.Forms.Label
    Friend WithEvents txtRsi As Strecha.DBEClassTextBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grbNavrhove = New System.Windows.Forms.GroupBox
        Me.grdNavrhove = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.tabKlimaData = New System.Windows.Forms.TabControl
        Me.tabPage13788 = New System.Windows.Forms.TabPage
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.tabPage730540 = New System.Windows.Forms.TabPage
        Me.grd730540 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.grbRs = New System.Windows.Forms.GroupBox
        Me.lblRse = New System.Windows.Forms.Label
        Me.txtRse = New Strecha.DBEClassTextBox
        Me.lblRsi = New System.Windows.Forms.Label
        Me.txtRsi = New Strecha.DBEClassTextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grbNavrhove.SuspendLayout()
        CType(Me.grdNavrhove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabKlimaData.SuspendLayout()
        Me.tabPage13788.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPage730540.SuspendLayout()
        CType(Me.grd730540, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbRs.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbNavrhove
        '
        Me.grbNavrhove.Controls.Add(Me.grdNavrhove)
        Me.grbNavrhove.Location = New System.Drawing.Point(3, 3)
        Me.grbNavrhove.Name = "grbNavrhove"
        Me.grbNavrhove.Size = New System.Drawing.Size(650, 84)
        Me.grbNavrhove.TabIndex = 0
        Me.grbNavrhove.TabStop = False
        Me.grbNavrhove.Text = "Návrhové hodnoty (ČSN 73 0540)"
        '
        'grdNavrhove
        '
        Me.grdNavrhove.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdNavrhove.Location = New System.Drawing.Point(8, 18)
        Me.grdNavrhove.Name = "grdNavrhove"
        Me.grdNavrhove.Size = New System.Drawing.Size(634, 58)
        Me.grdNavrhove.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.grdNavrhove, "Návrhová venkovní a vnitřní teplota a vlhkost pro výpočet povrchových teplot a kondenzace v návrhových podmínkách.")
        '
        'tabKlimaData
        '
        Me.tabKlimaData.Controls.Add(Me.tabPage13788)
        Me.tabKlimaData.Controls.Add(Me.tabPage730540)
        Me.tabKlimaData.Location = New System.Drawing.Point(3, 92)
        Me.tabKlimaData.Name = "tabKlimaData"
        Me.tabKlimaData.SelectedIndex = 0
        Me.tabKlimaData.Size = New System.Drawing.Size(650, 330)
        Me.tabKlimaData.TabIndex = 1
        '
        'tabPage13788
        '
        Me.tabPage13788.Controls.Add(Me.grd)
        Me.tabPage13788.Location = New System.Drawing.Point(4, 22)
        Me.tabPage13788.Name = "tabPage13788"
        Me.tabPage13788.Size = New System.Drawing.Size(642, 304)
        Me.tabPage13788.TabIndex = 0
        Me.tabPage13788.Text = "Měsíce (ČSN EN ISO 13788)"
        '
        'grd
        '
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(642, 304)
        Me.grd.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.grd, "Průměrné měsíční hodnoty pro bilanci vlhkosti dle ČSN EN ISO 13788.")
        '
        'tabPage730540
        '
        Me.tabPage730540.Controls.Add(Me.grd730540)
        Me.tabPage730540.Location = New System.Drawing.Point(4, 22)
        Me.tabPage730540.Name = "tabPage730540"
        Me.tabPage730540.Size = New System.Drawing.Size(642, 304)
        Me.tabPage730540.TabIndex = 1
        Me.tabPage730540.Text = "Období (ČSN 73 0540)"
        '
        'grd730540
        '
        Me.grd730540.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd730540.Location = New System.Drawing.Point(0, 0)
        Me.grd730540.Name = "grd730540"
        Me.grd730540.Size = New System.Drawing.Size(642, 304)
        Me.grd730540.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.grd730540, "Výpočtová období pro roční bilanci vlhkosti dle ČSN 73 0540.")
        '
        'grbRs
        '
        Me.grbRs.Controls.Add(Me.lblRse)
        Me.grbRs.Controls.Add(Me.txtRse)
        Me.grbRs.Controls.Add(Me.lblRsi)
        Me.grbRs.Controls.Add(Me.txtRsi)
        Me.grbRs.Location = New System.Drawing.Point(3, 426)
        Me.grbRs.Name = "grbRs"
        Me.grbRs.Size = New System.Drawing.Size(650, 62)
        Me.grbRs.TabIndex = 2
        Me.grbRs.TabStop = False
        Me.grbRs.Text = "Odpory při přestupu tepla pro výpočet U (ČSN EN ISO 6946)"
        '
        'lblRse
        '
        Me.lblRse.Location = New System.Drawing.Point(16, 28)
        Me.lblRse.Name = "lblRse"
        Me.lblRse.Size = New System.Drawing.Size(88, 20)
        Me.lblRse.TabIndex = 0
        Me.lblRse.Text = "Rse [m2K/W]"
        '
        'txtRse
        '
        Me.txtRse._EntryType = DBE.ClassTextBox.enEntryType.Number
        Me.txtRse.Location = New System.Drawing.Point(104, 25)
        Me.txtRse.Name = "txtRse"
        Me.txtRse.Size = New System.Drawing.Size(56, 20)
        Me.txtRse.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtRse, "Odpor při přestupu tepla na venkovní straně konstrukce.")
        '
        'lblRsi
        '
        Me.lblRsi.Location = New System.Drawing.Point(200, 28)
        Me.lblRsi.Name = "lblRsi"
        Me.lblRsi.Size = New System.Drawing.Size(88, 20)
        Me.lblRsi.TabIndex = 2
        Me.lblRsi.Text = "Rsi [m2K/W]"
        '
        'txtRsi
        '
        Me.txtRsi._EntryType = DBE.ClassTextBox.enEntryType.Number
        Me.txtRsi.Location = New System.Drawing.Point(288, 25)
        Me.txtRsi.Name = "txtRsi"
        Me.txtRsi.Size = New System.Drawing.Size(56, 20)
        Me.txtRsi.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtRsi, "Odpor při přestupu tepla na vnitřní straně konstrukce.")
        '
        'ucKlima
        '
        Me.Controls.Add(Me.grbNavrhove)
        Me.Controls.Add(Me.tabKlimaData)
        Me.Controls.Add(Me.grbRs)
        Me.Name = "ucKlima"
        Me.Size = New System.Drawing.Size(656, 494)
        Me.grbNavrhove.ResumeLayout(False)
        CType(Me.grdNavrhove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPage13788.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPage730540.ResumeLayout(False)
        CType(Me.grd730540, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabKlimaData.ResumeLayout(False)
        Me.grbRs.ResumeLayout(False)
        Me.grbRs.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
