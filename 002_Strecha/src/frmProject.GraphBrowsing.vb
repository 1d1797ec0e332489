' Shows result charts that are stored as PNG files in dataDir. The user can step month by month
' through cross-section charts, animate them with a timer, and open the moisture-balance and
' surface charts. The shared fields grafRezy and mesic pick the section image, whose file name is
' the series prefix followed by the month number. The browse buttons, the timer and OnPaint all
' read and change these fields, so the series and month left by one handler are where the next one
' starts. Each display first disposes the picture box's previous image and then loads the new one.
' A missing file gives a status message, a retry with another month, or a message box, depending
' on the handler.
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinMaskedEdit
Imports System.ComponentModel
Imports Strecha.Mess
Imports Strecha.DBEngine
Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the main tab changes. It either loads the charts or runs the main calculation for
    ''' the economics inputs.
    ''' </summary>
    Private Sub TabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabMain.SelectedIndexChanged

        Select Case TabMain.SelectedIndex
            Case 5 'Načteni grafů
                ' The chart tab is refused while the status box shows either the ZmenaQ or the
                ' NutnoUlozitQ menu message. In that case msg 136 is shown and the selection goes
                ' back to tab 0. That change fires this handler again, and index 0 matches no
                ' case, so nothing more happens.
                If Me.txtStav.Text <> Messages.msg(Messages.Menu.ZmenaQ) And Me.txtStav.Text <> Messages.msg(Messages.Menu.NutnoUlozitQ) Then
                    Call LoadGraphs(Me.dataDir)
                Else
                    SVC.mbox(Messages.msg(136))
                    Me.TabMain.SelectedIndex = 0
                End If

            ' Every visit to tab 2 reruns Hlavni1.HlavníProgram with the Excel-export menu state,
            ' the project key, preCalc, fm, this form, 1 and True. Only after that run is the
            ' investment field recomputed.
            Case 2
                'vstupni data k ekonomice
                Hlavni1.HlavníProgram(Me.mnuExportExcel.Checked, Me.PK_Project, Me.preCalc, Me.fm, Me, 1, True)
                ' The investment figure comes from the roof-area text and the row count of
                ' Hlavni1.dtProjekt_Vrstvy. MyMath.RoundTXT with argument 1 turns it into the text
                ' shown in the field.
                Me.txtEko_Investice.Text = MyMath.RoundTXT((Hlavni1.Investice(Me.txtEko_Plocha_Strechy.Text, Hlavni1.dtProjekt_Vrstvy.Rows.Count)), 1) 'Investice na 1m2 plochy

        End Select


    End Sub

    ''' <summary>
    ''' Only pbGrafRezy gets this restore. The balance and surface boxes stay empty when their
    ''' handler finds no file.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' After a browse handler clears the box and finds no file, a repaint of the form puts back
        ' a copy of the last animation frame rather than leaving the section chart empty.
        If (Me.pbGrafRezy.Image Is Nothing) AndAlso Not Me.img Is Nothing Then
            Me.pbGrafRezy.Image = New Bitmap(Me.img)
        End If
    End Sub

    ''' <summary>
    ''' Zajistuje nacteni novych grafickych vysledku behem animace
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TimerAnimace_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAnimace.Tick
        ' Schema images have a single file with no month number, so the animation cannot step
        ' through them. It switches to the moisture section series and checks the matching button
        ' so the button state agrees with what is shown.
        If grafRezy = "RezSchema" Or grafRezy = "RezSchemaSit" Or grafRezy = "" Then
            grafRezy = "VlhkostRez"
            btnProchazetVlhkost.Checked = True
        End If


        ' The month moves on before the load, so the first tick shows the month after the one
        ' currently displayed.
        Me.mesic = MyMath.Modulo(Me.mesic + 1, 12)
        Try
            ' A missing frame is skipped without any message. The previous frame stays in the box,
            ' and the next tick tries the following month.
            If System.IO.File.Exists(Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png") Then
                ' The new frame is loaded before the old one is disposed, so the box never shows
                ' an empty frame between ticks. The box shows a copy, so Me.img, kept for OnPaint
                ' to restore, is never the image that a browse handler disposes.
                If Not Me.img Is Nothing Then Me.img.Dispose()
                ' Image.FromFile is a shared method, so calling it through Me.img does not use the
                ' disposed instance. The path uses forward slashes here but backslashes in the
                ' Exists check; on Windows both name the same file.
                Me.img = Me.img.FromFile((Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png").Replace("\", "/"))
                If Not Me.pbGrafRezy.Image Is Nothing Then Me.pbGrafRezy.Image.Dispose()
                Me.pbGrafRezy.Image = New Bitmap(Me.img)
                Me.pbGrafRezy.Refresh()
                ' The box is made visible again in case it was hidden.
                Me.pbGrafRezy.Visible = True
            End If

        Catch ex As Exception
            ' A failure on one frame is reported under the tag timerAnimace. Because it is caught,
            ' it does not escape the tick handler.
            SVC.gShowError(ex, "timerAnimace")
        End Try


    End Sub

    ''' <summary>
    ''' Shows the temperature section series. It tries the current month first and only advances
    ''' after a miss.
    ''' </summary>
    Private Sub btnProchazetTeplotu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProchazetTeplotu.Click
        Dim pokusy As Integer
        grafRezy = "TeplotaRez"
        ' A mesic of 0 counts as not yet set. It is reseeded from the first condensation month,
        ' shifted by 11 and passed through MyMath.Modulo with 12, and that month is the first one
        ' tried.
        If mesic = 0 Then mesic = MyMath.Modulo(Hlavni1.prvniMesicKondenzace13788 + 11, 12) 'nastaveni pocatku na prvni mesic kondenzace z normy 13788
        Do
            ' Disposing the old image before loading the next one releases GDI+'s lock on its PNG
            ' file. A later calculation can then overwrite the file.
            If Not Me.pbGrafRezy.Image Is Nothing Then Me.pbGrafRezy.Image.Dispose()
            Me.pbGrafRezy.Image = Nothing
            Try

                ' The file name is the series prefix plus the month number. For example, with
                ' mesic at 5 the handler looks for dataDir\TeplotaRez5.png.
                If System.IO.File.Exists(Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png") Then
                    Me.pbGrafRezy.Image = pbGrafRezy.Image.FromFile((Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png").Replace("\", "/"))
                    pbGrafRezy.Refresh()
                    ' On success the loop ends before the month is advanced. mesic then keeps the
                    ' shown month, and the next/previous buttons and the timer continue from
                    ' there.
                    Exit Do
                Else
                    pbGrafRezy.Refresh()
                    ' Each missing month puts msg 137 in the status panel and counts one miss.
                    Me.panel2.Text = Messages.msg(137)
                    pokusy = pokusy + 1
                End If

            Catch ex As Exception
                SVC.gShowError(ex, "btnProchazetTeplotu")
            End Try

            ' The browse gives up after the 14th miss, which is more than one full cycle of 12
            ' months. It shows msg 139 and leaves the box empty.
            If pokusy > 13 Then

                SVC.mbox(Messages.msg(139))
                Exit Do
            End If
            ' The month advances only after a miss, because a hit has already left the loop.
            mesic = MyMath.Modulo(mesic + 1, 12)
        Loop

    End Sub

    ''' <summary>
    ''' Works the same way as the temperature handler but for the RhRez series. It starts at the
    ''' current or reseeded month and advances only after a miss.
    ''' </summary>
    Private Sub btnProchazetTlak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProchazetTlak.Click
        Dim pokusy As Integer
        grafRezy = "RhRez"
        If mesic = 0 Then mesic = MyMath.Modulo(Hlavni1.prvniMesicKondenzace13788 + 11, 12) 'nastaveni pocatku na prvni mesic kondenzace z normy 13788
        Do
            If Not Me.pbGrafRezy.Image Is Nothing Then Me.pbGrafRezy.Image.Dispose()
            Me.pbGrafRezy.Image = Nothing
            Try

                If System.IO.File.Exists(Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png") Then
                    Me.pbGrafRezy.Image = Me.pbGrafRezy.Image.FromFile((Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png").Replace("\", "/"))
                    Me.pbGrafRezy.Refresh()
                    Exit Do
                Else
                    pbGrafRezy.Refresh()
                    Me.panel2.Text = Messages.msg(137)
                    pokusy = pokusy + 1
                End If
            Catch ex As Exception
                SVC.gShowError(ex, "btnprochazettlak")
            End Try

            If pokusy > 13 Then
                SVC.mbox(Messages.msg(139))
                Exit Do
            End If
            mesic = MyMath.Modulo(mesic + 1, 12)
        Loop


    End Sub

    ''' <summary>
    ''' Loads the cumulative moisture chart, a single file with no month number. If the file is
    ''' missing, the box is just left empty and no message is shown.
    ''' </summary>
    Private Sub btnBilance13788_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBilance13788.Click

        If Not Me.pbBilanceVlhkosti.Image Is Nothing Then Me.pbBilanceVlhkosti.Image.Dispose()
        Me.pbBilanceVlhkosti.Image = Nothing
        Try
            If System.IO.File.Exists(Me.dataDir & "\AkumulVlhkost13788" & ".png") Then
                Me.pbBilanceVlhkosti.Image = Me.pbBilanceVlhkosti.Image.FromFile((Me.dataDir & "\AkumulVlhkost13788" & ".png").Replace("\", "/"))
                Me.pbBilanceVlhkosti.Refresh()
            End If

        Catch ex As Exception
            SVC.gShowError(ex, "")
        End Try
    End Sub

    Private Sub UltraDropDown1_BeforeDropDown(ByVal sender As Object, ByVal e As CancelEventArgs) Handles UltraDropDown1.BeforeDropDown
        ' The header names the grid row being edited, counted from 1. For example, with active row
        ' index 2 the caption ends in "č. 3 :".
        UltraDropDown1.DisplayLayout.Bands(0).Columns(0).Header.Caption = "Klepnutím myší na řádek vyberte materiál vrstvy č. " & Me.grd.ActiveRow.Index + 1 & " :"
    End Sub

    Private Sub Suppress_KeyPress(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtEko_Ti_n.KeyDown, txtEkot_Int.KeyDown, txtEko_Tem.KeyDown, txtEko_Oblast.KeyDown, txtEko_RhTrida.KeyDown, txtEko_RhInt.KeyDown, txtEko_Lokalita.KeyDown, txtEko_Exterier.KeyDown, txtEko_mnm.KeyDown, txtEko_Vytapeni.KeyDown
    End Sub
    Private Sub ShowToolTip_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnUP.MouseEnter, btnDown.MouseEnter, TabMain.MouseEnter, grbKrokve.MouseEnter, grbLate.MouseEnter, Label8.MouseEnter, Label40.MouseEnter, Label9.MouseEnter, txtKrSirkaJedne.MouseEnter, Label7.MouseEnter, txtKrRoztec.MouseEnter, Label6.MouseEnter, Label10.MouseEnter, UltraDropDown1.MouseEnter, Label11.MouseEnter, Label41.MouseEnter, Label42.MouseEnter, Label43.MouseEnter, Label44.MouseEnter, Label4.MouseEnter, Label1.MouseEnter, Label2.MouseEnter, Label3.MouseEnter, Label12.MouseEnter, Label21.MouseEnter, txtKrMDreva.MouseEnter, txtKrMIzolace.MouseEnter, txtLatMDreva.MouseEnter, txtLatMIzolace.MouseEnter, txtLatHustotaDreva.MouseEnter, txtLatVlhkostDreva.MouseEnter, txtKrLDreva.MouseEnter, txtKrLIzolace.MouseEnter, txtLatLDreva.MouseEnter, txtLatLIzolace.MouseEnter, txtLatRoztecLati.MouseEnter, txtLatSirkaJedne.MouseEnter, GroupBox1.MouseEnter, btnSaveProjekt.MouseEnter, cboKrTypIzolace.MouseEnter, cboLatTypIzolace.MouseEnter, txtKrVlhkostDreva.MouseEnter, txtKrHustotaDreva.MouseEnter, Label22.MouseEnter, txtProjektName.MouseEnter, cboKr_Mezera.MouseEnter, Label23.MouseEnter, Label24.MouseEnter, lblTypKce.MouseEnter, txtDatumTvorby.MouseEnter, Label25.MouseEnter, Label26.MouseEnter, TabVysledky.MouseEnter, txtStav.MouseEnter, Label27.MouseEnter, tabKlima.MouseEnter, tabVypocet.MouseEnter, GroupBox2.MouseEnter, chkBilanceNavrhove.MouseEnter, chkBilance730540.MouseEnter, chkBilance13788.MouseEnter, chkDimenzeVlhkost3D.MouseEnter, chkDimenzeVlhkost2D.MouseEnter, GroupBox6.MouseEnter, chkDimenze3DTeplota.MouseEnter, chkDimenze2DTeplota.MouseEnter, btnSaveKlima.MouseEnter, btnSave3.MouseEnter, tabVstupni.MouseEnter, btnKlimaLoad.MouseEnter, btnKlimaPruvodce.MouseEnter, tabEkonomika.MouseEnter, grbExterier.MouseEnter, lblInflaceTepla.MouseEnter, lblCenaPaliva.MouseEnter, lblUcinnost.MouseEnter, Label29.MouseEnter, btnKlimaPruvodce2.MouseEnter, cboEko_Cena_Tepla_MJ.MouseEnter, txtEko_Plocha_Strechy.MouseEnter, txtEko_Rocni_Rust_Tepla.MouseEnter, txtEko_Inflace.MouseEnter, txtEko_Urok.MouseEnter, txtEko_Cena_Tepla.MouseEnter, txtEko_Ucinnost.MouseEnter, txtEko_DobaSplatnostiUveru.MouseEnter, txtEko_Tem.MouseEnter, txtEko_Uver.MouseEnter, txtEko_TypZemina.MouseEnter, txtEko_LambdaZemina.MouseEnter, txtEko_cRoZemina.MouseEnter, txtEko_ObvodKce.MouseEnter, txtEko_CelkW.MouseEnter, txtEko_Lokalita.MouseEnter, txtEko_Exterier.MouseEnter, txtEko_T_Prum_Anual.MouseEnter, txtEko_T_Amp_Anual.MouseEnter, txtEko_Oblast.MouseEnter, txtEko_mnm.MouseEnter, txtEko_RhTrida.MouseEnter, txtEko_Vytapeni.MouseEnter, txtEko_RhInt.MouseEnter, txtEko_Ti_n.MouseEnter, Label30.MouseEnter, txtEkoZivotnost.MouseEnter, gbTepZtraty.MouseEnter, gbEkonPosouzeni.MouseEnter, lblT_ext.MouseEnter, lblTIntVzduch.MouseEnter, txtEkot_DelkaOtop.MouseEnter, txtEkot_Ext.MouseEnter, txtEkot_Int.MouseEnter, lblOtopObd.MouseEnter, ProgressBar1.MouseEnter, ProgressBar2.MouseEnter, Label13.MouseEnter, grd.MouseEnter, UcKlima1.MouseEnter, PictureBox2.MouseEnter, TabControlGraf.MouseEnter, TabPageGrafRezy.MouseEnter, btnProchazetVlhkost.MouseEnter, btnProchazetTlak.MouseEnter, btnProchazetTeplotu.MouseEnter, btnDalsiMesic.MouseEnter, btnMinulyMesic.MouseEnter, btnAnimateVlhkost.MouseEnter, btnIzotermy.MouseEnter, btnSchemaTeOplt.MouseEnter, btnPovrchTeplota.MouseEnter, btnPovrchVlhkost.MouseEnter, btnSchemaRez.MouseEnter, btnSchemaRezSit.MouseEnter, GroupBox3.MouseEnter, chkDimenzeU3D.MouseEnter, chkDimenzeU2D.MouseEnter, TabPageGrafBilanceVlhkosti.MouseEnter, tabPageGrafPovrchTeOplt.MouseEnter, tabPageGrafEkonomika.MouseEnter, tabPageRTB.MouseEnter, rtb.MouseEnter, pbBilanceVlhkosti.MouseEnter, pbEkonomika.MouseEnter, btnBilance13788.MouseEnter, btnBilance730540.MouseEnter, btnResetGraf.MouseEnter, btnEkonomika.MouseEnter, btnEkonomikaReset.MouseEnter, cboKrTloustkaIzolace.MouseEnter, Label15.MouseEnter, cboLatTloustka_Vrstvy.MouseEnter, lblInfo.MouseEnter, Label17.MouseEnter, chkSorpce.MouseEnter, txtCyklusLet.MouseEnter, lblCyklusLet.MouseEnter, cboTypKonstrukce.MouseEnter, btnVypocet.MouseEnter, btnpreCalc.MouseEnter, GroupBox7.MouseEnter, Label20.MouseEnter, Label31.MouseEnter, Label35.MouseEnter, lblmiKrIzol.MouseEnter, Label37.MouseEnter, Label38.MouseEnter, Label39.MouseEnter, lblmiLatIzol.MouseEnter, pbGrafRezy.MouseEnter, pbGrafTeOplt.MouseEnter
        ' Hovering any of the listed controls puts its tooltip text in the status panel. This
        ' replaces whatever was there, including msg 137 from a browse.
        Me.panel2.Text = ToolTip1.GetToolTip(sender)
    End Sub

    Private Sub TabControlGraf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControlGraf.SelectedIndexChanged
        ' Every change of chart sub-tab reloads from dataDir through LoadGraphs, so the shown
        ' files are read again on each switch.
        Call LoadGraphs(Me.dataDir)
    End Sub

    ''' <summary>
    ''' Steps forward to the next month that has a file in the current series. The month advances
    ''' before the first try, so the month already on screen is tried last, after the other eleven
    ''' miss.
    ''' </summary>
    Private Sub btnDalsiMesic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalsiMesic.Click
        Dim pokusy As Integer
        If mesic = 0 Then mesic = MyMath.Modulo(Hlavni1.prvniMesicKondenzace13788 + 11, 12) 'nastaveni pocatku na prvni mesic kondenzace z normy 13788
        ' The schema views, including their Real variants, have no monthly files. Stepping from
        ' them, or from no series at all, switches to the moisture section series. Any other
        ' series, such as TeplotaRez or RhRez, is kept.
        If grafRezy = "RezSchema" Or grafRezy = "RezSchemaReal" Then grafRezy = "VlhkostRez"
        If grafRezy = "RezSchemaSit" Or grafRezy = "RezSchemaSitReal" Then grafRezy = "VlhkostRez"
        If grafRezy = "" Then grafRezy = "VlhkostRez"
        Do
            Me.mesic = MyMath.Modulo(Me.mesic + 1, 12)
            If Not Me.pbGrafRezy.Image Is Nothing Then Me.pbGrafRezy.Image.Dispose()
            Me.pbGrafRezy.Image = Nothing
            Try

                If System.IO.File.Exists(Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png") Then
                    Me.pbGrafRezy.Image = Me.pbGrafRezy.Image.FromFile((Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png").Replace("\", "/"))
                    Me.pbGrafRezy.Refresh()
                    Exit Do
                Else
                    pbGrafRezy.Refresh()
                    Me.panel2.Text = Messages.msg(137)
                    pokusy = pokusy + 1
                End If

            Catch ex As Exception
                SVC.gShowError(ex, "btnDalsiMesic")
            End Try

            ' As in the other browse loops, the 14th miss ends the search with msg 139.
            If pokusy > 13 Then
                SVC.mbox(Messages.msg(139))
                Exit Do
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Mirror of the next-month handler: it uses the same series switch and the same limit of 14
    ''' misses.
    ''' </summary>
    Private Sub btnminulyMesic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinulyMesic.Click
        Dim pokusy As Integer
        If mesic = 0 Then mesic = MyMath.Modulo(Hlavni1.prvniMesicKondenzace13788 + 11, 12) 'nastaveni pocatku na prvni mesic kondenzace z normy 13788
        If grafRezy = "RezSchema" Or grafRezy = "RezSchemaReal" Then grafRezy = "VlhkostRez"
        If grafRezy = "RezSchemaSit" Or grafRezy = "RezSchemaSitReal" Then grafRezy = "VlhkostRez"
        If grafRezy = "" Then grafRezy = "VlhkostRez"
        Do
            ' The month moves back through MyMath.Modulo with 12 before each try, so the shown
            ' month changes on the first attempt.
            Me.mesic = MyMath.Modulo(Me.mesic - 1, 12)
            If Not Me.pbGrafRezy.Image Is Nothing Then Me.pbGrafRezy.Image.Dispose()
            Me.pbGrafRezy.Image = Nothing
            Try

                If System.IO.File.Exists(Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png") Then
                    Me.pbGrafRezy.Image = Me.pbGrafRezy.Image.FromFile((Me.dataDir & "\" & Me.grafRezy & Me.mesic & ".png").Replace("\", "/"))
                    Me.pbGrafRezy.Refresh()
                    Exit Do
                Else
                    Me.pbGrafRezy.Refresh()
                    Me.panel2.Text = Messages.msg(137)
                    pokusy = pokusy + 1
                End If

            Catch ex As Exception
                SVC.gShowError(ex, "btnDalsiMesic")
            End Try

            If pokusy > 13 Then
                SVC.mbox(Messages.msg(139))
                Exit Do
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Shows the meshed cross-section schema, which has one file with no month number.
    ''' </summary>
    Private Sub btnSchemaRezSit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchemaRezSit.Click
        ' Setting grafRezy here means a later month step or animation tick falls back to the
        ' moisture series.
        grafRezy = "RezSchemaSit"
        If Not Me.pbGrafRezy.Image Is Nothing Then Me.pbGrafRezy.Image.Dispose()
        Me.pbGrafRezy.Image = Nothing
        Try
            If System.IO.File.Exists(Me.dataDir & "\" & Me.grafRezy & ".png") Then
                Me.pbGrafRezy.Image = Me.pbGrafRezy.Image.FromFile((Me.dataDir & "\" & Me.grafRezy & ".png").Replace("\", "/"))
                Me.pbGrafRezy.Refresh()
            Else
                ' Unlike the monthly browse, there is no other file to try, so a missing schema
                ' gives msg 139 at once.
                SVC.mbox(Messages.msg(139))
            End If
        Catch ex As Exception
            SVC.gShowError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the surface temperature chart into the shared surface box. A missing file leaves the
    ''' box empty with no message.
    ''' </summary>
    Private Sub btnPovrchTeplota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPovrchTeplota.Click
        Try
            If Not Me.pbGrafTeOplt.Image Is Nothing Then Me.pbGrafTeOplt.Image.Dispose()
            Me.pbGrafTeOplt.Image = Nothing
            If System.IO.File.Exists(Me.dataDir & "\" & "PovrchTeplota" & ".png") Then
                Me.pbGrafTeOplt.Image = Me.pbGrafTeOplt.Image.FromFile((Me.dataDir & "\" & "PovrchTeplota" & ".png").Replace("\", "/"))
                Me.pbGrafTeOplt.Refresh()
            End If

        Catch ex As Exception
            SVC.gShowError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Loads the surface humidity chart into the same box as the temperature chart, replacing it. A
    ''' missing file shows msg 139.
    ''' </summary>
    Private Sub btnPovrchVlhkost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPovrchVlhkost.Click
        Try
            If Not Me.pbGrafTeOplt.Image Is Nothing Then Me.pbGrafTeOplt.Image.Dispose()
            Me.pbGrafTeOplt.Image = Nothing
            If System.IO.File.Exists(Me.dataDir & "\" & "PovrchRh" & ".png") Then
                Me.pbGrafTeOplt.Image = Me.pbGrafTeOplt.Image.FromFile((Me.dataDir & "\" & "PovrchRh" & ".png").Replace("\", "/"))
                Me.pbGrafTeOplt.Refresh()
            Else
                SVC.mbox(Messages.msg(139))
            End If
        Catch ex As Exception
            SVC.gShowError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Loads the moisture balance chart into the box shared with the 13788 balance chart. Unlike
    ''' that button, a missing file here shows msg 139.
    ''' </summary>
    Private Sub btnBilance730540_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBilance730540.Click

        If Not Me.pbBilanceVlhkosti.Image Is Nothing Then Me.pbBilanceVlhkosti.Image.Dispose()
        Me.pbBilanceVlhkosti.Image = Nothing
        Try
            If System.IO.File.Exists(Me.dataDir & "\" & "Bilance730540" & ".png") Then
                Me.pbBilanceVlhkosti.Image = Me.pbBilanceVlhkosti.Image.FromFile((Me.dataDir & "\" & "Bilance730540" & ".png").Replace("\", "/"))
                Me.pbBilanceVlhkosti.Refresh()
            Else
                SVC.mbox(Messages.msg(139))
            End If

        Catch ex As Exception
            SVC.gShowError(ex, "")
        End Try
    End Sub
End Class
