<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmError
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

    Friend WithEvents lblChyba As System.Windows.Forms.Label
    Friend WithEvents txtPopisChyby As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblChyba = New System.Windows.Forms.Label
        Me.txtPopisChyby = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblChyba
        '
        Me.lblChyba.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblChyba.Location = New System.Drawing.Point(9, 9)
        Me.lblChyba.Name = "lblChyba"
        Me.lblChyba.Size = New System.Drawing.Size(474, 20)
        Me.lblChyba.TabIndex = 0
        Me.lblChyba.Text = "V programu došlo k chybě. Popis chyby:"
        '
        'txtPopisChyby
        '
        Me.txtPopisChyby.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPopisChyby.BackColor = System.Drawing.SystemColors.Window
        Me.txtPopisChyby.Location = New System.Drawing.Point(12, 32)
        Me.txtPopisChyby.Multiline = True
        Me.txtPopisChyby.Name = "txtPopisChyby"
        Me.txtPopisChyby.ReadOnly = True
        Me.txtPopisChyby.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPopisChyby.Size = New System.Drawing.Size(468, 250)
        Me.txtPopisChyby.TabIndex = 2
        Me.txtPopisChyby.WordWrap = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(400, 290)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 22)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'frmError
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(492, 320)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtPopisChyby)
        Me.Controls.Add(Me.lblChyba)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmError"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chyba programu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
