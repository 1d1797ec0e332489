Public Class frmMapa

    ' Used through its default instance by frmKlimaVenkovni (button "Mapa"), which loads
    ' lang\<Language>\MapaOblasti.png into pbMapa, makes it visible and calls ShowDialog.
    ' pbMapa stays hidden until then.

    Private Sub frmMapa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer texts are Czech, so translation runs only for other languages.
        If frmOptions.MySettings.Language <> "Cesky" Then
            INIAccess.Translate(Me)
        End If
    End Sub
End Class
