Partial Class frmProject
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSchemaRez As System.Windows.Forms.RadioButton
    Friend WithEvents btnSchemaRezSit As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDimenzeU3D As DBE.ClassRadio
    Friend WithEvents chkDimenzeU2D As DBE.ClassRadio
    Friend WithEvents TabPageGrafBilanceVlhkosti As System.Windows.Forms.TabPage
    Friend WithEvents tabPageGrafPovrchTeOplt As System.Windows.Forms.TabPage
    Friend WithEvents tabPageGrafEkonomika As System.Windows.Forms.TabPage
    Friend WithEvents tabPageRTB As System.Windows.Forms.TabPage
    Friend WithEvents rtb As Strecha.frmRTB.RtfTextBox
    Friend WithEvents pbGrafTeOpltSchema As System.Windows.Forms.PictureBox
    Friend WithEvents pbBilanceVlhkosti As System.Windows.Forms.PictureBox
    Friend WithEvents pbEkonomika As System.Windows.Forms.PictureBox
    Friend WithEvents btnBilance13788 As System.Windows.Forms.RadioButton
    Friend WithEvents btnBilance730540 As System.Windows.Forms.RadioButton
    Friend WithEvents btnResetGraf As System.Windows.Forms.Button
    Friend WithEvents btnEkonomika As System.Windows.Forms.Button
    Friend WithEvents btnEkonomikaReset As System.Windows.Forms.Button
    Friend WithEvents cboKrTloustkaIzolace As DBE.ClassCombo
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboLatTloustka_Vrstvy As DBE.ClassCombo
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkSorpce As DBE.ClassCheckBox
    Friend WithEvents txtCyklusLet As DBEClassTextBox
    Friend WithEvents lblCyklusLet As System.Windows.Forms.Label
    Friend WithEvents cboKrParobrzda As DBE.ClassCombo
    Friend WithEvents cboTypKonstrukce As DBE.ClassCombo
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnVypocet As System.Windows.Forms.Button
    Friend WithEvents btnpreCalc As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblmiKrIzol As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblmiLatIzol As System.Windows.Forms.Label
    Friend WithEvents pbGrafRezy As System.Windows.Forms.PictureBox
    Friend WithEvents pbGrafTeOplt As System.Windows.Forms.PictureBox
    Friend WithEvents RtfEditor As Strecha.frmRTB
End Class
