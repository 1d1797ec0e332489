<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKlimaLokalita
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLokalita As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboTem As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboLokalita = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboTem = New System.Windows.Forms.ComboBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Lokalita"
        '
        'cboLokalita
        '
        Me.cboLokalita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLokalita.Location = New System.Drawing.Point(104, 29)
        Me.cboLokalita.MaxDropDownItems = 20
        Me.cboLokalita.Name = "cboLokalita"
        Me.cboLokalita.Size = New System.Drawing.Size(240, 21)
        Me.cboLokalita.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboLokalita, "Místo stavby nebo nejbližší uvedená lokalita; nadmořskou výšku a oblast lze v dalším kroku upravit.")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Teplota konce otopného období tem [°C]"
        '
        'cboTem
        '
        Me.cboTem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTem.Location = New System.Drawing.Point(264, 69)
        Me.cboTem.Name = "cboTem"
        Me.cboTem.Size = New System.Drawing.Size(80, 21)
        Me.cboTem.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cboTem, "Průměrná denní venkovní teplota, pod kterou se vytápí; určuje délku a průměrnou teplotu otopného období.")
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(24, 108)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(320, 48)
        Me.lblInfo.TabIndex = 4
        Me.lblInfo.Text = "Lokalita určuje nadmořskou výšku, teplotní oblast a návrhovou venkovní teplotu (ČSN 73 0540-3)."
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(136, 168)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 32)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Zrušit"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(248, 168)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(96, 32)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "Další ->"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 216)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(388, 24)
        Me.StatusBar1.TabIndex = 7
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.MinWidth = 100
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 400
        '
        'frmKlimaLokalita
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(388, 240)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboLokalita)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboTem)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.StatusBar1)
        Me.MinimizeBox = False
        Me.Name = "frmKlimaLokalita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lokalita"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
