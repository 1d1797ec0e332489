''' <summary>
''' Step 1 of the climate wizard: the locality and the temperature band of the heating season.
''' frmProject fills both lists from the locality tables (fillCollLokality) and reads the choice
''' after ShowDialog; only OK goes on to the outdoor step, any other close is reported as Cancel.
''' </summary>
Public Class frmKlimaLokalita

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmKlimaLokalita_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer texts are Czech, so translation runs only for other languages.
        If frmOptions.MySettings.Language <> "Cesky" Then
            INIAccess.Translate(Me)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmKlimaLokalita_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.DialogResult <> DialogResult.OK Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub frmKlimaLokalita_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, cboLokalita.KeyDown, cboTem.KeyDown
        ' Enter goes on like the "Další" button.
        If e.KeyCode = Keys.Enter Then
            Me.btnOK_Click(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub cboLokalita_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLokalita.MouseEnter, cboTem.MouseEnter, Label1.MouseEnter, Label2.MouseEnter
        StatusBarPanel1.Text = ToolTip1.GetToolTip(sender)
    End Sub

    Private Sub cboLokalita_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLokalita.MouseLeave, cboTem.MouseLeave, Label1.MouseLeave, Label2.MouseLeave
        StatusBarPanel1.Text = ""
    End Sub

End Class
