<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
 Partial Class frmKlimaVnitrni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboVlhkostniTrida As System.Windows.Forms.ComboBox
    Friend WithEvents lblVlhkostniTrida As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTeplotaVnitrni As Strecha.DBEClassTextBox
    Friend WithEvents txtVlhkostVnitrni As Strecha.DBEClassTextBox
    Friend WithEvents cboZpusobVytapeni As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtTiVzduch As Strecha.DBEClassTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKlimaVnitrni))
        Me.cboVlhkostniTrida = New System.Windows.Forms.ComboBox
        Me.lblVlhkostniTrida = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTeplotaVnitrni = New Strecha.DBEClassTextBox
        Me.txtVlhkostVnitrni = New Strecha.DBEClassTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboZpusobVytapeni = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtTiVzduch = New Strecha.DBEClassTextBox
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboVlhkostniTrida
        '
        Me.cboVlhkostniTrida.Location = New System.Drawing.Point(104, 120)
        Me.cboVlhkostniTrida.Name = "cboVlhkostniTrida"
        Me.cboVlhkostniTrida.Size = New System.Drawing.Size(240, 21)
        Me.cboVlhkostniTrida.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboVlhkostniTrida, "Slouží pro výpočet návrhové průměrné měsíční  relativní vlhkosti vnitřního vzduchu " & _
                "(pro výpočet bilance vlhkosti dle ČSN EN ISO 13788).")
        '
        'lblVlhkostniTrida
        '
        Me.lblVlhkostniTrida.Location = New System.Drawing.Point(24, 120)
        Me.lblVlhkostniTrida.Name = "lblVlhkostniTrida"
        Me.lblVlhkostniTrida.Size = New System.Drawing.Size(97, 20)
        Me.lblVlhkostniTrida.TabIndex = 4
        Me.lblVlhkostniTrida.Text = "Vlhkostní třída"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(248, 240)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(96, 32)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "Dokončit"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Návrhová vnitřní teplota [°C]"
        '
        'txtTeplotaVnitrni
        '
        Me.txtTeplotaVnitrni._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.CONVERT_TO_ZERO
        Me.txtTeplotaVnitrni._DataField = Nothing
        Me.txtTeplotaVnitrni._EntryLength = CType(15, Short)
        Me.txtTeplotaVnitrni._EntryType = DBE.ClassTextBox.enEntryType.eDoubles
        Me.txtTeplotaVnitrni._IsChanged = False
        Me.txtTeplotaVnitrni._SelectTextOnGotFocus = True
        Me.txtTeplotaVnitrni._SendTabAfterEnter = True
        Me.txtTeplotaVnitrni.Location = New System.Drawing.Point(312, 39)
        Me.txtTeplotaVnitrni.Name = "txtTeplotaVnitrni"
        Me.txtTeplotaVnitrni.Size = New System.Drawing.Size(32, 20)
        Me.txtTeplotaVnitrni.TabIndex = 2
        Me.txtTeplotaVnitrni.Text = "20"
        Me.ToolTip1.SetToolTip(Me.txtTeplotaVnitrni, "Požadovaný stav vnitřního prostředí.")
        '
        'txtVlhkostVnitrni
        '
        Me.txtVlhkostVnitrni._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.CONVERT_TO_ZERO
        Me.txtVlhkostVnitrni._DataField = Nothing
        Me.txtVlhkostVnitrni._EntryLength = CType(15, Short)
        Me.txtVlhkostVnitrni._EntryType = DBE.ClassTextBox.enEntryType.eDoubles
        Me.txtVlhkostVnitrni._IsChanged = False
        Me.txtVlhkostVnitrni._SelectTextOnGotFocus = True
        Me.txtVlhkostVnitrni._SendTabAfterEnter = True
        Me.txtVlhkostVnitrni.Location = New System.Drawing.Point(312, 80)
        Me.txtVlhkostVnitrni.Name = "txtVlhkostVnitrni"
        Me.txtVlhkostVnitrni.Size = New System.Drawing.Size(32, 20)
        Me.txtVlhkostVnitrni.TabIndex = 7
        Me.txtVlhkostVnitrni.Text = "50"
        Me.ToolTip1.SetToolTip(Me.txtVlhkostVnitrni, "Pro výpočet bilance vlhkosti dle ČSN 730540.")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Návrhová relativní vlhkost vnitřního vzduchu [%]"
        '
        'cboZpusobVytapeni
        '
        Me.cboZpusobVytapeni.Items.AddRange(New Object() {"Radiátory", "Sálavý nízkoteplotní zdroj", "Konvektory", "Nízkoenergetické budovy"})
        Me.cboZpusobVytapeni.Location = New System.Drawing.Point(104, 153)
        Me.cboZpusobVytapeni.Name = "cboZpusobVytapeni"
        Me.cboZpusobVytapeni.Size = New System.Drawing.Size(240, 21)
        Me.cboZpusobVytapeni.TabIndex = 9
        Me.cboZpusobVytapeni.Text = "Radiátory"
        Me.ToolTip1.SetToolTip(Me.cboZpusobVytapeni, "Způsob vytápění budovy (slouží pro výpočet teploty vnitřního vzduchu).")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Vytápění"
        '
        'txtTiVzduch
        '
        Me.txtTiVzduch._ConvertEmptyValue = DBE.ClassTextBox.enEmptyValue.CONVERT_TO_ZERO
        Me.txtTiVzduch._DataField = Nothing
        Me.txtTiVzduch._EntryLength = CType(15, Short)
        Me.txtTiVzduch._EntryType = DBE.ClassTextBox.enEntryType.eDoubles
        Me.txtTiVzduch._IsChanged = False
        Me.txtTiVzduch._SelectTextOnGotFocus = True
        Me.txtTiVzduch._SendTabAfterEnter = True
        Me.txtTiVzduch.Location = New System.Drawing.Point(312, 192)
        Me.txtTiVzduch.Name = "txtTiVzduch"
        Me.txtTiVzduch.Size = New System.Drawing.Size(32, 20)
        Me.txtTiVzduch.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.txtTiVzduch, "Teplota vnitřního vzduchu.")
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 306)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel3})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(388, 24)
        Me.StatusBar1.TabIndex = 11
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.MinWidth = 100
        Me.StatusBarPanel3.Name = "StatusBarPanel3"
        Me.StatusBarPanel3.Width = 400
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(136, 240)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Zrušit"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(216, 20)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Návrhová teplota vnitřního vzduchu [°C]"
        '
        'frmKlimaVnitrni
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(388, 330)
        Me.Controls.Add(Me.txtTiVzduch)
        Me.Controls.Add(Me.txtVlhkostVnitrni)
        Me.Controls.Add(Me.txtTeplotaVnitrni)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboZpusobVytapeni)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboVlhkostniTrida)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblVlhkostniTrida)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmKlimaVnitrni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vnitřní prostředí"
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
