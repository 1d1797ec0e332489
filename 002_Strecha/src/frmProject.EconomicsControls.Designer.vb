Partial Class frmProject
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblInflaceTepla As System.Windows.Forms.Label
    Friend WithEvents lblInflace As System.Windows.Forms.Label
    Friend WithEvents lblUdrzba As System.Windows.Forms.Label
    Friend WithEvents lblUver As System.Windows.Forms.Label
    Friend WithEvents lblDobaSplatnostiUveru As System.Windows.Forms.Label
    Friend WithEvents lblUrok As System.Windows.Forms.Label
    Friend WithEvents lblCenaPaliva As System.Windows.Forms.Label
    Friend WithEvents lblUcinnost As System.Windows.Forms.Label
    Friend WithEvents lblInvestice As System.Windows.Forms.Label
    Friend WithEvents lblDiskont As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnKlimaPruvodce2 As System.Windows.Forms.Button
    Friend WithEvents cboEko_Cena_Tepla_MJ As DBE.ClassCombo
    Friend WithEvents txtEko_Plocha_Strechy As DBEClassTextBox
    Friend WithEvents txtEko_Rocni_Rust_Tepla As DBEClassTextBox
    Friend WithEvents txtEko_Inflace As DBEClassTextBox
    Friend WithEvents txtEko_Urok As DBEClassTextBox
    Friend WithEvents txtEko_Cena_Tepla As DBEClassTextBox
    Friend WithEvents txtEko_Ucinnost As DBEClassTextBox
    Friend WithEvents txtEko_DobaSplatnostiUveru As DBEClassTextBox
    Friend WithEvents txtEko_Tem As DBEClassTextBox
    Friend WithEvents txtEko_Uver As DBEClassTextBox
    Friend WithEvents txtEko_Udrzba As DBEClassTextBox
    Friend WithEvents txtEko_TypZemina As DBEClassTextBox
    Friend WithEvents txtEko_LambdaZemina As DBEClassTextBox
    Friend WithEvents txtEko_cRoZemina As DBEClassTextBox
    Friend WithEvents txtEko_ObvodKce As DBEClassTextBox
    Friend WithEvents txtEko_CelkW As DBEClassTextBox
    Friend WithEvents txtEko_Lokalita As DBEClassTextBox
    Friend WithEvents txtEko_Exterier As DBEClassTextBox
    Friend WithEvents txtEko_T_Prum_Anual As DBEClassTextBox
    Friend WithEvents txtEko_T_Amp_Anual As DBEClassTextBox
    Friend WithEvents txtEko_Oblast As DBEClassTextBox
    Friend WithEvents txtEko_mnm As DBEClassTextBox
    Friend WithEvents txtEko_RhTrida As DBEClassTextBox
    Friend WithEvents txtEko_Vytapeni As DBEClassTextBox
    Friend WithEvents txtEko_RhInt As DBEClassTextBox
    Friend WithEvents txtEko_Ti_n As DBEClassTextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label

End Class
