' Runs a three-step climate wizard that copies the project's saved climate fields into the
' location, outdoor and indoor dialogs, then passes the confirmed values to UcKlima1 and writes
' the results back to the project fields. The list of locations is loaded once, on a worker
' thread, from CSV files in the current language folder. Each loaded row is a string array, and
' the wizard reads its columns by position. The file also holds the handlers for the
' pre-calculation, the price recalculation, the economic input fields, the protocol path, decimal
' key input and leaving a tab.
Imports System.IO
Imports System.Text
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form


    Private Sub btnKlimaPruvodce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlimaPruvodce.Click, btnKlimaPruvodce2.Click
        ' The wizard needs a construction type, because its index goes to LoadNewData. Without
        ' one, the user gets a message and is sent back to the input tab.
        If cboTypKonstrukce.SelectedIndex = -1 Then
            SVC.mbox(Mess.Messages.msg(310))
            TabMain.SelectedTab = tabVstupni
            Exit Sub
        End If
        If frmKlimaLokalita1.Enabled Then
            If frmKlimaLokalita1.cboLokalita.Items.Count = 0 Then
                ' Locations are loaded only the first time, while the combo is still empty. The
                ' load runs on a low-priority background thread so the main form stays responsive.
                FillCollLokalityThread = New Threading.Thread(AddressOf Me.fillCollLokality)
                FillCollLokalityThread.Priority = Threading.ThreadPriority.Lowest
                FillCollLokalityThread.Name = "FillCollThread"
                FillCollLokalityThread.Start()
            End If
            ' Each step is pre-filled from the project's stored fields, so running the wizard
            ' again starts from the last accepted values.
            frmKlimaLokalita1.cboLokalita.Text = txtEko_Lokalita.Text
            frmKlimaLokalita1.cboTem.Text = txtEko_Tem.Text

            frmKlimaVenkovni1.txtLambdaZemina.Text = txtEko_LambdaZemina.Text
            frmKlimaVenkovni1.txtcRoZemina.Text = txtEko_cRoZemina.Text
            frmKlimaVenkovni1.cboTypZemina.Text = txtEko_TypZemina.Text
            frmKlimaVenkovni1.txtObvodKce.Text = txtEko_ObvodKce.Text
            frmKlimaVenkovni1.txtPlochaKce.Text = txtEko_Plocha_Strechy.Text
            frmKlimaVenkovni1.txtCelkW.Text = txtEko_CelkW.Text

            ' Mono's ShowDialog, unlike .NET's, keeps the DialogResult of the last showing, so
            ' closing a step's window would count as OK; each step starts from None.
            frmKlimaLokalita1.DialogResult = Windows.Forms.DialogResult.None
            frmKlimaVenkovni1.DialogResult = Windows.Forms.DialogResult.None
            frmKlimaVnitrni1.DialogResult = Windows.Forms.DialogResult.None
            If frmKlimaLokalita1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                ' Cancelling the first step returns before anything has been changed.
                Me.SendToBack()
                Exit Sub
            End If
        Else
            ' fillCollLokality disables this step while it loads, so a click during loading only
            ' shows message 330.
            SVC.mbox(Mess.Messages.msg(330))
            Exit Sub
        End If

        ' The region is reset first, so that it can then be taken from the matching location row.
        frmKlimaVenkovni1.cboOblast.SelectedItem = "-1"
        frmKlimaVenkovni1.cboExterier.SelectedItem = txtEko_Exterier.Text
        Dim KlimaLokalita(10) As String
        ' The loop has no Exit For, so if several rows share a name, the last one wins. Row
        ' columns: 0 is the name, 1 the altitude, 2 the outdoor temperature and 10 the region.
        For Each KlimaLokalita In CollLokality
            If CStr(frmKlimaLokalita1.cboLokalita.SelectedItem) = KlimaLokalita(0) Then
                frmKlimaVenkovni1.cboOblast.SelectedItem = KlimaLokalita(10) 'Samstatne
                frmKlimaVenkovni1.txtm_n_m.Text = KlimaLokalita(1)
                frmKlimaVenkovni1.txtTeplotaVenkovni.Text = KlimaLokalita(2)
                If frmKlimaLokalita1.cboTem.SelectedIndex <> -1 Then
                    ' The band index selects a pair of columns, 4+2k and 5+2k. For example, band
                    ' index 1 reads the average temperature from column 6 and the heating-period
                    ' length from column 7. The three bands come from header columns 4, 6 and 8 in
                    ' Klima.
                    frmKlimaVenkovni1.txtTextPrum.Text = KlimaLokalita(4 + (2 * frmKlimaLokalita1.cboTem.SelectedIndex))
                    frmKlimaVenkovni1.txtDelkaOtopObd.Text = KlimaLokalita(5 + (2 * frmKlimaLokalita1.cboTem.SelectedIndex))
                End If
            End If
        Next

        If frmKlimaVenkovni1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' The items are VlhTrida objects, so the stored class is found by its text; an unknown text
        ' keeps the current class.
        If frmKlimaVnitrni1.cboVlhkostniTrida.FindStringExact(txtEko_RhTrida.Text) <> -1 Then frmKlimaVnitrni1.cboVlhkostniTrida.SelectedIndex = frmKlimaVnitrni1.cboVlhkostniTrida.FindStringExact(txtEko_RhTrida.Text)
        frmKlimaVnitrni1.cboZpusobVytapeni.SelectedItem = txtEko_Vytapeni.Text
        frmKlimaVnitrni1.txtTiVzduch.Text = txtEkot_Int.Text
        frmKlimaVnitrni1.txtVlhkostVnitrni.Text = txtEko_RhInt.Text
        ' A stored zero is taken to mean unset, so the indoor humidity defaults to 50.
        If frmKlimaVnitrni1.txtVlhkostVnitrni.Text = "0" Then frmKlimaVnitrni1.txtVlhkostVnitrni.Text = "50"
        frmKlimaVnitrni1.txtTeplotaVnitrni.Text = txtEko_Ti_n.Text
        ' In the same way, a stored zero indoor temperature defaults to 20.
        If frmKlimaVnitrni1.txtTeplotaVnitrni.Text = "0" Then frmKlimaVnitrni1.txtTeplotaVnitrni.Text = "20"

        If frmKlimaVnitrni1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Tek As Double
            Dim Z1 As Double
            Try
                ' The comma is turned into a dot before the conversion. The value is parsed as a
                ' Single and then widened into the Double Tek.
                Tek = CSng(MyMath.CarkaToDot(frmKlimaVenkovni1.txtTextPrum.Text))


                Try
                    ' If either soil value is not a number, Z1 becomes 0 and the wizard goes on.
                    ' Dividing by a zero Double does not throw here; it gives infinity or NaN.
                    Z1 = CDbl(frmKlimaVenkovni1.txtLambdaZemina.Text) / CDbl(frmKlimaVenkovni1.txtcRoZemina.Text)
                Catch ex As Exception
                    Z1 = 0
                End Try

                ' The combo index is 0-based, so the construction type is passed 1-based. Any
                ' conversion failure in this block shows message 138 and exits before the
                ' write-back, so the project fields stay unchanged.
                UcKlima1.LoadNewData(CDbl(frmKlimaVenkovni1.txtm_n_m.Text), CDbl(frmKlimaVenkovni1.txtTeplotaVenkovni.Text), frmKlimaVenkovni1.cboExterier.SelectedItem, CDbl(frmKlimaVnitrni1.txtTiVzduch.Text), CDbl(frmKlimaVnitrni1.txtVlhkostVnitrni.Text), frmKlimaVnitrni1.cboVlhkostniTrida.SelectedValue, cboTypKonstrukce.SelectedIndex + 1, Tek, Z1)

            Catch ex As Exception
                SVC.mboxEx(Mess.Messages.msg(138))
                Exit Sub
            End Try

            ' Only an OK on the last step copies the wizard values back into the project fields.
            txtEkot_DelkaOtop.Text = frmKlimaVenkovni1.txtDelkaOtopObd.Text
            txtEkot_Ext.Text = MyMath.RoundTXT(Tek, 1)
            txtEkot_Int.Text = MyMath.RoundTXT(CDbl(frmKlimaVnitrni1.txtTiVzduch.Text), 1)
            txtEko_Exterier.Text = frmKlimaVenkovni1.cboExterier.Text
            txtEko_Lokalita.Text = frmKlimaLokalita1.cboLokalita.Text
            txtEko_mnm.Text = frmKlimaVenkovni1.txtm_n_m.Text
            txtEko_Oblast.Text = frmKlimaVenkovni1.cboOblast.Text
            txtEko_RhTrida.Text = frmKlimaVnitrni1.cboVlhkostniTrida.Text
            txtEko_Tem.Text = frmKlimaLokalita1.cboTem.Text
            txtEko_Vytapeni.Text = frmKlimaVnitrni1.cboZpusobVytapeni.Text

            txtEko_Tem.Text = frmKlimaLokalita1.cboTem.Text
            txtEko_RhInt.Text = frmKlimaVnitrni1.txtVlhkostVnitrni.Text
            txtEko_Ti_n.Text = frmKlimaVnitrni1.txtTeplotaVnitrni.Text
            txtEko_LambdaZemina.Text = frmKlimaVenkovni1.txtLambdaZemina.Text
            txtEko_cRoZemina.Text = frmKlimaVenkovni1.txtcRoZemina.Text
            txtEko_TypZemina.Text = frmKlimaVenkovni1.cboTypZemina.Text
            txtEko_T_Prum_Anual.Text = Math.Round(UcKlima1.prumTeVzduch, 1)
            ' The annual amplitude is half of the range. For example, a maximum of 20 and a
            ' minimum of -10 give 15.
            txtEko_T_Amp_Anual.Text = Math.Round((UcKlima1.maxTeVzduch - UcKlima1.minTeVzduch) / 2, 1)
            txtEko_ObvodKce.Text = frmKlimaVenkovni1.txtObvodKce.Text
            txtEko_Plocha_Strechy.Text = frmKlimaVenkovni1.txtPlochaKce.Text
            txtEko_CelkW.Text = frmKlimaVenkovni1.txtCelkW.Text
        End If
    End Sub

    ''' <summary>
    ''' Runs on FillCollLokalityThread. The location step is disabled and shows message 312 as
    ''' placeholder text until the lists are filled. It is enabled again even if filling fails.
    ''' </summary>
    Private Sub fillCollLokality()
        ' This turns off the cross-thread check, because this thread sets properties of controls
        ' created on the UI thread.
        Control.CheckForIllegalCrossThreadCalls = False
        frmKlimaLokalita1.Enabled = False
        frmKlimaLokalita1.cboLokalita.Text = Mess.Messages.msg(312)
        ' If Klima fails, it returns Nothing. The For Each then throws, and the error goes to the
        ' Catch below.
        CollLokality = Klima()
        Try
            Dim KlimaLok() As String
            For Each KlimaLok In CollLokality
                If Not KlimaLok(0) = "" Then
                    frmKlimaLokalita1.cboLokalita.Items.Add(KlimaLok(0))
                End If
            Next
            Dim KlimaOblast() As String
            For Each KlimaOblast In frmKlimaVenkovni1.CollOblasti
                If Not KlimaOblast(0) = "" Then
                    frmKlimaVenkovni1.cboOblast.Items.Add(KlimaOblast(0))
                End If
            Next
            ' The defaults are the first location and the second temperature band.
            frmKlimaLokalita1.cboLokalita.SelectedIndex = 0
            frmKlimaLokalita1.cboTem.SelectedIndex = 1
        Catch ex As Exception
            SVC.gShowError(ex, "")
        End Try
        frmKlimaLokalita1.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads both CSV files in code page 1250. It fills frmKlimaVenkovni1.CollOblasti and the items
    ''' of cboTem as side effects, and returns the location rows. If anything throws before the
    ''' assignment, the error is shown and the function returns Nothing.
    ''' </summary>
    Public Function Klima() As Collection
        Try
            Dim data As String
            Dim n As Integer
            Dim KlimaLok(100) As String
            Try
                Dim sr As StreamReader
                Dim srOblasti As StreamReader

                srOblasti = New StreamReader(Application.StartupPath.TrimEnd("\bin".ToCharArray) & "\lang\" & frmOptions.MySettings.Language & "\ClimaWizzardOblasti.csv", System.Text.Encoding.GetEncoding(1250))
                Dim lokality As New Collection
                ' The regions are cleared first, so a repeated load does not add duplicates.
                frmKlimaVenkovni1.CollOblasti.Clear()
                ' jen ctení - Oblasti tuhého paliva
                For n = 0 To 3
                    srOblasti.ReadLine()
                Next

                ' Reads at most six region rows. At the end of the file, ReadLine returns Nothing
                ' and Split throws, which ends the loop early.
                For n = 1 To 6
                    Dim clKlimaOblast(2) As String
                    Try
                        data = srOblasti.ReadLine ' Názvy Oblasti, Oblasti
                        clKlimaOblast = data.Split(";"c)
                        frmKlimaVenkovni1.CollOblasti.Add(clKlimaOblast)
                    Catch ex As Exception
                        Exit For
                    End Try
                Next
                srOblasti.Close()

                ' jen ctení - Lokality teploty
                frmKlimaLokalita1.cboTem.Items.Clear()
                sr = New StreamReader(Application.StartupPath.TrimEnd("\bin".ToCharArray) & "\lang\" & frmOptions.MySettings.Language & "\ClimaWizzardLokality.csv", System.Text.Encoding.GetEncoding(1250))
                ' The three lines skipped here, and the two skipped after the header, are not data
                ' rows. The fourth line is the header row that holds the band sizes.
                For n = 0 To 2
                    sr.ReadLine()
                Next
                data = sr.ReadLine
                Dim KlimaLok2() As String
                KlimaLok2 = data.Split(";"c) 'velikost teplotniho pasma
                ' Columns 4, 6 and 8 of the header give the three bands. Their order matches the
                ' 4+2k column pairs read in the wizard.
                For n = 4 To 8 Step 2
                    frmKlimaLokalita1.cboTem.Items.Add(MyMath.CarkaToDot(KlimaLok2(n)))
                Next
                ' jen ctení

                data = sr.ReadLine
                data = sr.ReadLine

                ' Reads at most 101 location rows. As with the regions, running out of lines
                ' throws and ends the loop.
                For n = 1 To 101
                    Try
                        Dim clKlimaLok(10) As String
                        data = sr.ReadLine ' Lokalita , m.n.m., Tamb, Teplotni Pasmo, Ano/Ne, doba, atd
                        clKlimaLok = data.Split(";"c)
                        ' Each row goes through MyMath.CarkaToDot before it is stored, so the
                        ' numeric columns are kept with dots.
                        lokality.Add(MyMath.CarkaToDot(clKlimaLok))
                    Catch ex As Exception
                        Exit For
                    End Try
                Next
                Klima = lokality

            Catch ex As Exception
                SVC.gShowError(ex, "KlimaLokalita")
            End Try
        Catch ex As Exception
            SVC.gShowError(ex, "Dim KlimaLokalita")
        End Try
    End Function

    Private Sub mnupreCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnupreCalc.Click
        ' The flag is set before Vypocti runs, so that the calculation is treated as a
        ' pre-calculation.
        preCalc = True
        Call Vypocti()
    End Sub

    Private Sub btnpreCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpreCalc.Click
        ' The button and the menu item share one path.
        mnupreCalc_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub UcKlima1_dataChanged() Handles UcKlima1.dataChanged
        ' Any change to the climate data marks the project as changed.
        SetUpdate(True, False)
    End Sub

    Private Sub btnIzotermy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIzotermy.Click
        Me.frmIzotermy.ShowDialog()
    End Sub

    Private Sub btnProchazetTlak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProchazetTlak.CheckedChanged
        If btnProchazetTlak.Checked = True Then
            btnIzotermy.Visible = True
        Else
            btnIzotermy.Visible = False
        End If
    End Sub

    Private Sub txtEkot_Int_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEkot_Int.Click
        ' If the indoor temperature is empty, a click fills it from cell 2 of the first design
        ' row.
        If UcKlima1.grdNavrhove.Rows.Count > 0 And txtEkot_Int.Text = "" Then
            txtEkot_Int.Text = UcKlima1.grdNavrhove.Rows(0).Cells(2).Text
        End If
    End Sub

    Private Sub mnuGrafy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGrafy.Click
        ' The charts tab is refused while a calculation is running.
        If m_bIsCalculating Then
            SVC.mbox(Mess.Messages.msg(140))
        Else
            TabMain.SelectedIndex = 5
        End If
    End Sub

    Private Sub txtKrRoztec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKrSirkaJedne.TextChanged, txtKrRoztec.TextChanged, cboKrTypIzolace.SelectedIndexChanged, cboKrTloustkaIzolace.SelectedIndexChanged, cboKrParobrzda.SelectedIndexChanged
        ' Any change to the spacing, width, insulation or vapour barrier inputs recalculates that
        ' price.
        KalkulaceCenyKr()
    End Sub

    Private Sub txtLatRoztecLati_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLatRoztecLati.TextChanged, txtLatSirkaJedne.TextChanged, cboLatTypIzolace.SelectedIndexChanged, cboLatTloustka_Vrstvy.SelectedIndexChanged
        KalkulaceCenyLat()
    End Sub

    Private Sub RtfEditor_ControlValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RtfEditor.ControlValueChanged
        ' The RTF markup is kept in a text field, and the project is marked changed unless it is
        ' still loading.
        txtProjektInfo.Text = RtfEditor.rtbDoc.Rtf
        SetUpdate(True, justLoading)
    End Sub

    Private Sub txtEkot_Ext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtEko_Plocha_Strechy.TextChanged,
        txtEko_Rocni_Rust_Tepla.TextChanged,
        txtEko_Inflace.TextChanged,
        txtEko_Urok.TextChanged,
        txtEko_Cena_Tepla.TextChanged,
        txtEko_Ucinnost.TextChanged,
        txtEko_DobaSplatnostiUveru.TextChanged,
        txtEko_Uver.TextChanged,
        txtEko_LambdaZemina.TextChanged,
        txtEko_cRoZemina.TextChanged,
        txtEko_ObvodKce.TextChanged,
        txtEko_CelkW.TextChanged,
        txtEko_mnm.TextChanged,
        txtEko_Ti_n.TextChanged,
        txtEkoZivotnost.TextChanged,
        txtEkot_Ext.TextChanged, txtEkot_Int.TextChanged

        ' Only the roof area triggers a recalculation and a new investment, which uses the area
        ' and the current layer row count; an emptied area (a cleared form) gives none. The other
        ' fields are just checked as numbers.
        If sender.name = txtEko_Plocha_Strechy.Name AndAlso txtEko_Plocha_Strechy.Text <> "" Then
            Hlavni1.HlavníProgram(mnuExportExcel.Checked, PK_Project, preCalc, fm, Me, 1, True)

            txtEko_Investice.Text = MyMath.RoundTXT(Hlavni1.Investice(txtEko_Plocha_Strechy.Text, Hlavni1.dtProjekt_Vrstvy.Rows.Count), 1)
        End If

        ' The roof area passes through this numeric check too. The assignment to a Double throws
        ' for non-numeric text, and that shows message 138.
        If sender.text <> "" Then
            Try
                Dim D As Double = sender.text
            Catch ex As Exception

                SVC.mboxEx(Mess.Messages.msg(138))

            End Try
        End If
    End Sub


    Private Sub txtProjektName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProjektName.TextChanged
        Try
            Dim iZpusobUlozeni As Integer

            ' Either of these two settings forces database storage. The DB case sets no path, so
            ' protokolPath keeps its previous value.
            If frmOptions.MySettings.zpusobUkladani = 3 Or frmOptions.MySettings.ukladat = 2 Then
                iZpusobUlozeni = ProjectSettings.ZPUSOB_UKLADANI.DB
            Else
                iZpusobUlozeni = frmOptions.MySettings.zpusobUkladani
            End If

            Select Case iZpusobUlozeni
                Case ProjectSettings.ZPUSOB_UKLADANI.DATA_FOLDER
                    If frmOptions.MySettings.formatUkladani = "rtf" Then
                        ' In the data folder, the text protocol gets a "-Protokol" suffix. In the
                        ' project folder it does not.
                        protokolPath = dataDir & "\" & Me.txtProjektName.Text & ".rtf"
                    Else
                        protokolPath = dataDir & "\" & Me.txtProjektName.Text & "-Protokol.txt"
                    End If
                Case ProjectSettings.ZPUSOB_UKLADANI.PROJECT_FOLDER
                    If frmOptions.MySettings.formatUkladani = "rtf" Then
                        protokolPath = frmOptions.MySettings.WorkingDir & "\" & Me.txtProjektName.Text & ".rtf"
                    Else
                        protokolPath = frmOptions.MySettings.WorkingDir & "\" & Me.txtProjektName.Text & ".txt"
                    End If
                Case ProjectSettings.ZPUSOB_UKLADANI.DB
            End Select
        Catch ex As Exception
            SVC.mboxEx(Mess.Messages.msg(74))
            panel1.Text = ""
        End Try
    End Sub

    Private Sub grd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grd.KeyPress
        ' Both '.' and ',' become the current culture's decimal separator, so either key types a
        ' valid decimal in the grid.
        If e.KeyChar.ToString = "." Or e.KeyChar.ToString = "," Then
            e.KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        End If
    End Sub

    Private Sub txtEko_Investice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEko_Investice.KeyPress
        ' Typing is swallowed, because this value is only set from the layer prices and the roof
        ' area.
        e.Handled = True
        SVC.mboxEx("Tuto položku nelze měnit, je vypočtena z ceny jednotlivých vrstev konstrukce a plochy konstrukce!")


    End Sub

    Private Sub TabMain_Deselecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabMain.Deselecting
        ' During Deselecting, e.TabPageIndex is the tab being left (Mono raises Selecting after the
        ' new tab is selected). This blocks leaving tab 2 while the state shows message 78 and the
        ' project has a name.
        Select Case e.TabPageIndex
            Case 2 'kluzavy teplotni tok
                If txtStav.Text = Mess.Messages.msg(Mess.Messages.Menu.ZmenaQ) AndAlso txtProjektName.Text <> "" Then
                    SVC.mbox(Mess.Messages.msg(387))
                    e.Cancel = True
                End If
        End Select
    End Sub


End Class
