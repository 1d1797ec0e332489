Partial Class frmCenik
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents grd As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnSaveProjekt As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCenik))
        Me.grd = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.btnSaveProjekt = New System.Windows.Forms.Button
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grd.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.grd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.grd.Location = New System.Drawing.Point(7, 5)
        Me.grd.Name = "grd"
        Me.grd.Size = New System.Drawing.Size(828, 461)
        Me.grd.TabIndex = 8
        '
        'btnSaveProjekt
        '
        Me.btnSaveProjekt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveProjekt.Image = CType(resources.GetObject("btnSaveProjekt.Image"), System.Drawing.Bitmap)
        Me.btnSaveProjekt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveProjekt.Location = New System.Drawing.Point(502, 469)
        Me.btnSaveProjekt.Name = "btnSaveProjekt"
        Me.btnSaveProjekt.Size = New System.Drawing.Size(134, 28)
        Me.btnSaveProjekt.TabIndex = 9
        Me.btnSaveProjekt.Text = "Ulož data"
        '
        'frmCenik
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(940, 497)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSaveProjekt, Me.grd})
        Me.Name = "frmCenik"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ceník izolací"
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
