<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMapa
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

    Friend WithEvents pbMapa As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pbMapa = New System.Windows.Forms.PictureBox
        CType(Me.pbMapa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbMapa
        '
        Me.pbMapa.BackColor = System.Drawing.Color.White
        Me.pbMapa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbMapa.Location = New System.Drawing.Point(0, 0)
        Me.pbMapa.Name = "pbMapa"
        Me.pbMapa.Size = New System.Drawing.Size(640, 480)
        Me.pbMapa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbMapa.TabIndex = 0
        Me.pbMapa.TabStop = False
        Me.pbMapa.Visible = False
        '
        'frmMapa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.pbMapa)
        Me.MinimizeBox = False
        Me.Name = "frmMapa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mapa teplotních oblastí"
        CType(Me.pbMapa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
