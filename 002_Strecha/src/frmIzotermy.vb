Public Class frmIzotermy

    ' Sorption isotherms of wood as the calculation uses them (Hlavni.SorpcniIzotermaDreva):
    ' moisture content of wood u [%] against relative air humidity φ [%], one curve per
    ' temperature. Shown with ShowDialog from the results tab (button "Izotermy dřeva").
    Private ReadOnly teploty() As Double = {-10, 0, 10, 20, 30}
    Private ReadOnly barvy() As Color = {Color.Blue, Color.DarkCyan, Color.Green, Color.DarkOrange, Color.Red}
    Const U_MAX As Double = 30 ' top of the u axis [%]; the isotherm is capped at 0.3 kg/kg

    Private Sub frmIzotermy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer texts are Czech, so translation runs only for other languages.
        If frmOptions.MySettings.Language <> "Cesky" Then
            INIAccess.Translate(Me)
        End If
    End Sub

    Private Sub pbIzotermy_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbIzotermy.Resize
        pbIzotermy.Invalidate()
    End Sub

    Private Sub pbIzotermy_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbIzotermy.Paint
        Dim g As Graphics = e.Graphics
        ' Plot area: margins for the title, the axis numbers and the axis captions.
        Dim oblast As New Rectangle(50, 45, pbIzotermy.ClientSize.Width - 70, pbIzotermy.ClientSize.Height - 90)
        If oblast.Width < 50 OrElse oblast.Height < 50 Then Exit Sub
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Using pismo As New Font("Arial", 8.0!), pismoNadpis As New Font("Arial", 10.0!, FontStyle.Bold), _
              mrizka As New Pen(Color.Gainsboro), osa As New Pen(Color.Black)
            Dim sfStred As New StringFormat With {.Alignment = StringAlignment.Center}
            Dim sfVpravo As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}

            g.DrawString("Sorpční izotermy dřeva", pismoNadpis, Brushes.Black, pbIzotermy.ClientSize.Width / 2.0!, 5, sfStred)
            g.DrawString("Vlhkost dřeva u [%]", pismo, Brushes.Black, 5, 27)
            g.DrawString("Relativní vlhkost vzduchu φ [%]", pismo, Brushes.Black, oblast.Left + oblast.Width / 2.0!, oblast.Bottom + 22, sfStred)

            ' Grid and axis numbers: φ by 10 %, u by 5 %.
            For i As Integer = 0 To 10
                Dim x As Single = oblast.Left + oblast.Width * i / 10.0!
                g.DrawLine(mrizka, x, oblast.Top, x, oblast.Bottom)
                g.DrawString((i * 10).ToString, pismo, Brushes.Black, x, oblast.Bottom + 4, sfStred)
            Next
            For i As Integer = 0 To CInt(U_MAX / 5)
                Dim y As Single = CSng(oblast.Bottom - oblast.Height * i * 5 / U_MAX)
                g.DrawLine(mrizka, oblast.Left, y, oblast.Right, y)
                g.DrawString((i * 5).ToString, pismo, Brushes.Black, oblast.Left - 4, y, sfVpravo)
            Next
            g.DrawRectangle(osa, oblast)

            ' One curve per temperature, φ from 0 to 100 % by 1 %, with its legend line.
            For k As Integer = 0 To teploty.Length - 1
                Dim body(100) As PointF
                For i As Integer = 0 To 100
                    Dim u As Double = Hlavni.SorpcniIzotermaDreva(i / 100, teploty(k)) * 100
                    body(i) = New PointF(CSng(oblast.Left + oblast.Width * i / 100), CSng(oblast.Bottom - oblast.Height * u / U_MAX))
                Next
                Using pero As New Pen(barvy(k), 2.0!)
                    g.DrawLines(pero, body)
                    Dim yLegenda As Single = oblast.Top + 12 + k * 16
                    g.DrawLine(pero, oblast.Left + 10, yLegenda, oblast.Left + 35, yLegenda)
                End Using
                g.DrawString("t = " & teploty(k).ToString & " °C", pismo, Brushes.Black, oblast.Left + 40, oblast.Top + 5 + k * 16)
            Next
        End Using
    End Sub
End Class
