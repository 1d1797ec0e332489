' Appends gnuplot settings for a 3D surface or contour plot of the project to the project's text
' file, picking the plot style from graph.
Partial Friend Class Hlavni
    Private g As Boolean

    Private Sub gnuplotHlavickaTaT(ByVal rok As Integer)
        Try
            ' Opens in append mode (True) with ISO-8859-2 encoding, so any earlier content in the
            ' file is kept.
            Dim sw As New System.IO.StreamWriter(dataDir & "\" & projektNameBezDiak & ".txt", True, System.Text.Encoding.GetEncoding("iso-8859-2"))

            ' Two blank lines separate this block from whatever the file already holds.
            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("set format x '%g    '")
            sw.WriteLine("set format y '%g    '")
            sw.WriteLine("set border 4095")
            sw.WriteLine("set ticslevel 0")
            sw.WriteLine("set view 50,310")
            sw.WriteLine("unset surface")
            sw.WriteLine("set style line 100 lt 6 lw 0.5")
            sw.WriteLine("set xlabel 'x (mm)'")
            sw.WriteLine("set ylabel 'y (mm)'")
            sw.WriteLine("unset pm3d")
            ' A closing single quote is added after the project name.
            sw.WriteLine("set label 1 " + Mess.Messages.msg(239) & projektName & "'")
            ' Values other than "3D" or "contour" add no style lines.
            Select Case graph
                Case "3D"
                    sw.WriteLine("set colorbox")
                    sw.WriteLine("set pm3d solid hidden3d 100")
                Case "contour"
                    sw.WriteLine("unset colorbox")
                    sw.WriteLine("set contour base")
                    sw.WriteLine("set cntrparam bspline")
                    ' pocetIzocar sets the number of automatic contour levels.
                    sw.WriteLine("set cntrparam levels auto " & pocetIzocar)
                    sw.WriteLine("show contour")
            End Select
            sw.Close()
        Catch ex As Exception
            SVC.gShowError(ex, "gnuplotHlavickaTaT")
        End Try

    End Sub

End Class
