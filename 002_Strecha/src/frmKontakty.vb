Public Class frmKontakty

    ' Opened with Show() from the Help menu (frmMain mnuKontakty), so btnOK closes the form
    ' itself.

    Private Sub frmKontakty_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer texts are Czech, so translation runs only for other languages.
        If frmOptions.MySettings.Language <> "Cesky" Then
            INIAccess.Translate(Me)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
