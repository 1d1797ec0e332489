' Holds the project form's option rules and graph handling. It links the moisture balance,
' sorption, 3D and Excel export checkboxes so that dependent options switch each other on or off.
' It checks insulation material and thickness choices against the material table. It loads and
' clears PNG graphs, always disposing an old picture before replacing it so its file is released.
' It rebuilds the cost chart by writing a gnuplot script, running gnuplot in dataDir and waiting
' for it, then loading the PNG it produced.
Imports System.IO.Path
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel


Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

#Region "Deklarace"
#End Region


    ''' <summary>
    ''' Checks the lath thickness text against the thickness list for the chosen insulation. It
    ''' returns without a message when no material is selected or the text is empty.
    ''' cboLatTypIzolace_Leave calls it right after UpdateCboLatTloustka_Vrstvy, so the items are
    ''' already those of the current material.
    ''' </summary>
    Private Sub ValidateLatTloustka_Vrstvy()
        Dim Valid As Boolean
        Dim it As DBE.ClassList
        Dim kv_fk_material As DBE.ClassList
        kv_fk_material = cboLatTypIzolace.SelectedItem
        If kv_fk_material Is Nothing Then
            Exit Sub
        End If
        Dim tloustka As String = cboLatTloustka_Vrstvy.Text
        If tloustka = "" Then Exit Sub
        Dim tloustkaNum As Double
        If Double.TryParse(tloustka, tloustkaNum) Then
            For Each it In cboLatTloustka_Vrstvy.Items
                ' Compares as numbers, so "120" and "120,0" match. Typed text that is not a
                ' number matches no item.
                If CDbl(it.TEXT) = tloustkaNum Then Valid = True : Exit For
            Next
        End If

        ' The warning needs a non-empty list. When the material has no listed thicknesses, any
        ' text is accepted.
        If Valid = False And cboLatTloustka_Vrstvy.Items.Count <> 0 Then

            'chceš vložit do databáze "120"? 
            mbox(Mess.msg(119))

            cboLatTloustka_Vrstvy.Focus()
        End If
    End Sub

#Region " Events"

    ''' <summary>
    ''' Runs the menu's calculate handler, so the button and the menu item share one code path.
    ''' </summary>
    Private Sub btnVypocet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVypocet.Click
        Me.mnuVypocti_Click(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' A click on the group box does anything only when its first child control is disabled, and
    ''' then it tells the user why the inputs are locked.
    ''' </summary>
    Private Sub grbKrokve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbKrokve.Click
        If grbKrokve.Controls(0).Enabled = False Then

            'nejprve vyberte materiál 
            mbox(Mess.msg(120))
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the laths group, with its own message.
    ''' </summary>
    Private Sub grbLate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbLate.Click
        If grbLate.Controls(0).Enabled = False Then

            'nejprve vyberte materiál 
            mbox(Mess.msg(121))
        End If
    End Sub

    ''' <summary>
    ''' Either standard's balance forces the design balance on. Unchecking the 13788 balance also
    ''' clears sorption and Excel export, because the handlers below make both of them depend on it.
    ''' </summary>
    Private Sub chkBilance13788_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBilance13788.CheckedChanged
        If chkBilance13788.Checked Or chkBilance730540.Checked Then
            Me.chkBilanceNavrhove.Checked = True
        End If
        If chkBilance13788.Checked = False Then
            chkSorpce.Checked = False
            mnuExportExcel.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same forcing rule as for the 13788 balance, but sorption and export are left untouched here.
    ''' </summary>
    Private Sub chkBilance730540_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBilance730540.CheckedChanged
        If chkBilance730540.Checked Or chkBilance13788.Checked Then
            Me.chkBilanceNavrhove.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Re-applies the check on every click, so the design balance cannot be cleared while either
    ''' standard balance is selected.
    ''' </summary>
    Private Sub chkBilanceNavrhove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBilanceNavrhove.Click
        If chkBilance730540.Checked Or chkBilance13788.Checked Then
            Me.chkBilanceNavrhove.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Stops the humidity animation, resets its button, and disposes each picture box image before
    ''' setting it to Nothing. Image.FromFile keeps its file locked until disposal, so this frees
    ''' the PNGs for a new calculation to overwrite. Errors are reported through gShowError and not
    ''' rethrown.
    ''' </summary>
    Public Sub ClearGraphs()
        'vymaže grafy
        Try
            Me.TimerAnimace.Stop()
            Me.btnAnimateVlhkost.BackColor = btnProchazetVlhkost.BackColor

            'Animuj vlhkost 
            Me.btnAnimateVlhkost.Text = mess.msg(108)

            If Not pbEkonomika.Image Is Nothing Then pbEkonomika.Image.Dispose()
            pbEkonomika.Image = Nothing : pbEkonomika.Refresh()
            If Not pbGrafTeOplt.Image Is Nothing Then pbGrafTeOplt.Image.Dispose()
            pbGrafTeOplt.Image = Nothing : pbGrafTeOplt.Refresh()
            If Not pbGrafTeOpltSchema.Image Is Nothing Then pbGrafTeOpltSchema.Image.Dispose()
            pbGrafTeOpltSchema.Image = Nothing : pbGrafTeOplt.Refresh()
            If Not pbBilanceVlhkosti.Image Is Nothing Then pbBilanceVlhkosti.Image.Dispose()
            pbBilanceVlhkosti.Image = Nothing : pbBilanceVlhkosti.Refresh()
            If Not pbGrafRezy.Image Is Nothing Then pbGrafRezy.Image.Dispose()
            pbGrafRezy.Image = Nothing : pbGrafRezy.Refresh()
        Catch ex As Exception
            gShowError(ex, "ClearGraphs")
        End Try

    End Sub

    ''' <summary>
    ''' Clears all graphs first, then shows the calculation log from dataDir. Only the cost chart is
    ''' read from the dir argument.
    ''' </summary>
    Public Sub LoadGraphs(ByVal dir As String)
        Call ClearGraphs()
        If IO.File.Exists(dataDir & "\PrubehVypoctu.rtf") Then
            rtb.Rtf = IO.File.ReadAllText(dataDir & "\PrubehVypoctu.rtf")
        Else
            'Na zadaný adresář neexistuje soubor běhu výpočet 
            rtb.Text = mess.msg(122)

        End If
        ' The graph button handlers are called directly with Nothing sender and args to load each
        ' tab's default graph, and the matching button is then marked checked.
        btnPovrchTeplota_Click(Nothing, Nothing)
        Me.btnPovrchTeplota.Checked = True

        btnProchazetVlhkost_Click(Nothing, Nothing)
        Me.btnProchazetVlhkost.Checked = True

        btnBilance13788_Click(Nothing, Nothing)
        Me.btnBilance13788.Checked = True

        Try
            ' A missing Naklady.png is not an error; the cost picture just stays empty.
            If IO.File.Exists(dir & "\Naklady.png") Then
                pbEkonomika.Image = Image.FromFile((dir & "\Naklady.png").Replace("\", "/")) : pbEkonomika.Refresh()
            End If
        Catch ex As Exception
            gShowError(ex, "LoadGraphs")
        End Try

    End Sub

    ''' <summary>
    ''' Sets the vapour barrier's diffusion thickness. The item value "0" gives 0. Any other item
    ''' gives 2, but only while the combo has focus, so a selection made in code keeps the stored
    ''' number. No selection changes nothing.
    ''' </summary>
    Private Sub cboKrParobrzda_SelectedIndexChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKrParobrzda.SelectedIndexChanged
        If (Me.cboKrParobrzda.SelectedItem Is Nothing) Then
        ElseIf (Me.cboKrParobrzda.SelectedItem.val = "0") Then
            Me.txtKrSdParobrzdy.Text = 0
        ElseIf Me.cboKrParobrzda.Focused = True Then
            Me.txtKrSdParobrzdy.Text = 2
        End If
    End Sub

    ''' <summary>
    ''' Grid data errors show a specific message for column index 3 and a generic one for every
    ''' other column.
    ''' </summary>
    Private Sub grd_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles grd.Error
        Dim col As Integer = e.DataErrorInfo.Cell.Column.Index
        Select Case col
            Case 3
                'Zde jste zadal hodnotu, která nemůže existovat. 
                mbox(mess.msg(123))
            Case Else
                'Nesprávný vstup 
                mboxEx(mess.msg(124))
        End Select

    End Sub

    Private Sub grd_BeforeColPosChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeColPosChangedEventArgs) Handles grd.BeforeColPosChanged
    End Sub
#Region "Validace"
    ''' <summary>
    ''' SetUpdate runs before any check, even when the selection is empty. An empty selection turns
    ''' the combo pink and stops. Otherwise, outside loading, the user is warned if the climate grid
    ''' already has rows, the climate data is reloaded with "-3", and the colour goes back to white.
    ''' </summary>
    Private Sub cboTypKonstrukce_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTypKonstrukce.SelectedIndexChanged
        SetUpdate(True, justLoading)
        If Me.cboTypKonstrukce.SelectedItem Is Nothing Then
            'Vyberte typ konstrukce sklonitá nebo obezděná 
            mbox(mess.msg(125))
            Me.cboTypKonstrukce.BackColor = Color.Pink
            Exit Sub
        Else
            If justLoading = False Then
                If Me.UcKlima1.grd.Rows.Count > 0 Then

                    'Změny v konstrukci vyžadují nový návrh grafy se přepočítají 
                    mbox(mess.msg(126))
                End If
                UcKlima1.LoadProjectData(False, "-3")
            End If
            Me.cboTypKonstrukce.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Looks up the selected material in dtMaterialFULL and copies its Fak_Dif_Odporu and
    ''' Souc_Tepelne_Vodivosti values into the rafter insulation text boxes. With no matching row
    ''' the boxes keep their old text. The thickness list is rebuilt and validated either way.
    ''' </summary>
    Private Sub cboKrTypIzolace_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKrTypIzolace.Leave

        Dim fpk_material As Integer = Me.cboKrTypIzolace._GetSelItemVAL
        Dim foundRows() As System.Data.DataRow
        Dim row As DataRow

        ' The key is joined into the filter as an integer, so 42 gives "Pk_Material= 42". Only the
        ' first matching row is used.
        foundRows = dtMaterialFULL.Select("Pk_Material= " & fpk_material)
        If foundRows.Length > 0 Then
            'pri update sa nacita druhá vrstva
            row = foundRows(0)
            Me.txtKrMIzolace.Text = ClassUF.nlTXT(row("Fak_Dif_Odporu"))
            Me.txtKrLIzolace.Text = ClassUF.nlTXT(row("Souc_Tepelne_Vodivosti"))
        End If
        Call UpdateCboKrokveTloustka()
        Call ValidateKrTloustkuIzol()

    End Sub

    ''' <summary>
    ''' Same lookup and refresh for the lath insulation, ending in ValidateLatTloustka_Vrstvy.
    ''' </summary>
    Private Sub cboLatTypIzolace_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLatTypIzolace.Leave
        Dim fpk_material As Integer = Me.cboLatTypIzolace._GetSelItemVAL
        Dim foundRows() As System.Data.DataRow
        Dim row As DataRow

        foundRows = dtMaterialFULL.Select("Pk_Material= " & fpk_material)
        If foundRows.Length > 0 Then
            'pri update sa nacita druhá vrstva
            row = foundRows(0)
            Me.txtLatMIzolace.Text = ClassUF.nlTXT(row("Fak_Dif_Odporu"))
            Me.txtLatLIzolace.Text = ClassUF.nlTXT(row("Souc_Tepelne_Vodivosti"))
        End If

        Call UpdateCboLatTloustka_Vrstvy()
        Call ValidateLatTloustka_Vrstvy()
    End Sub
    ''' <summary>
    ''' 3D moisture and sorption cannot be on together. Checking 3D while sorption is on shows a
    ''' message and falls back to 2D.
    ''' </summary>
    Private Sub chkDimenzeVlhkost3D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDimenzeVlhkost3D.Click
        If Me.chkDimenzeVlhkost3D.Checked = True AndAlso Me.chkSorpce.Checked = True Then
            'po zaškrtnutí 3D se samozaškrtne 2D. přemýšlejte prosím
            mbox(mess.msg(127))
            Me.chkDimenzeVlhkost3D.Checked = False : Me.chkDimenzeVlhkost2D.Checked = True
        End If
    End Sub


    ''' <summary>
    ''' The reverse case: checking sorption while 3D is on shows a message and undoes the sorption
    ''' check.
    ''' </summary>
    Private Sub chkSorpce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSorpce.Click
        If Me.chkDimenzeVlhkost3D.Checked = True AndAlso Me.chkSorpce.Checked = True Then
            mbox(mess.msg(128))
            Me.chkSorpce.Checked = False
        End If
    End Sub

#End Region


#End Region

    ''' <summary>
    ''' Only sets the wait cursor. Cursor.Current goes back to default once the UI returns to idle,
    ''' so no reset is needed.
    ''' </summary>
    Private Sub BeforeCellListDropDown(ByVal sender As Object, ByVal e As CancelEventArgs)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    End Sub

    Private Sub grd_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grd.ClickCellButton
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    End Sub

    ''' <summary>
    ''' Unchecking export is always allowed. Checking it needs the 13788 balance: if that is already
    ''' on, export is checked; if not, the user is asked to enable it, and answering No leaves
    ''' export off.
    ''' </summary>
    Private Sub mnuExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExportExcel.Click
        If mnuExportExcel.Checked = True Then
            mnuExportExcel.Checked = False
            Return
        End If

        If chkBilance13788.Checked = True Then
            mnuExportExcel.Checked = True
            Return
        End If

        'Výpočet obsahuje Bilanci vlhkosti podle novější normy EN ISO 13788. Pro zahrnutí bilance do navržené dimenze musíte tuto bilanci vybrat. Vybrat bilanci? 
        If mboxq(mess.msg(129)) = Windows.Forms.DialogResult.Yes Then
            chkBilance13788.Checked = True
            mnuExportExcel.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Sorption needs the 13788 balance, so checking it turns the balance on. The balance handler
    ''' does the reverse and clears sorption when the balance goes off.
    ''' </summary>
    Private Sub chkSorpce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSorpce.CheckedChanged
        If chkSorpce.Checked = True Then
            chkBilance13788.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Searches the report for XName, case-sensitive from character index 2, and treats a non-empty
    ''' selection as a hit. The hit is then replaced with the clipboard contents. When nothing is
    ''' found, a message quoting the placeholder name is shown.
    ''' </summary>
    Private Sub ReportPaste(ByVal XName As String, ByRef rtbReport As RichTextBox)
        rtbReport.Find(XName, 2, RichTextBoxFinds.MatchCase)
        If rtbReport.SelectedText <> "" Then

            Try
                rtbReport.Paste()
            Catch ex As Exception
                gShowError(ex, "ReportPaste")
            End Try
        Else

            'položka "
            'nebyla v šabloně nalezena, vyjměte ji pomocí Šablony FastReport 
            mboxEx(mess.msg(130) & XName & mess.msg(131))
        End If
    End Sub
    ''' <summary>
    ''' Uses the same search as ReportPaste but writes XValue over the hit, writing "?" when XValue
    ''' is Nothing. A miss is thrown and caught at once, so it reaches the user through gShowError
    ''' like any other error.
    ''' </summary>
    Private Sub ReportWrite(ByVal XName As String, ByVal XValue As String, ByRef rtbReport As RichTextBox)
        rtbReport.Find(XName, 2, RichTextBoxFinds.MatchCase)
        If rtbReport.SelectedText <> "" Then
            If XValue Is Nothing Then XValue = "?"
            rtbReport.SelectedText = XValue
        Else
            Try


                'položka ""
                'není v šabloně nalezena
                Throw New Exception(mess.msg(130) & XName & mess.msg(131))
            Catch ex As Exception
                gShowError(ex, "Sub ReportWrite")
            End Try

        End If
    End Sub
    Private Sub ReportAddGraphics(ByVal dir As String, ByRef rtbReport As RichTextBox)
    End Sub

    ''' <summary>
    ''' Casts ParentForm to frmMain, which requires this form to be hosted by a frmMain, and asks it
    ''' to show a new calculation.
    ''' </summary>
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        Dim oParent As frmMain
        oParent = Me.ParentForm
        oParent.ShowVypocet()
    End Sub

    ''' <summary>
    ''' Asks before closing in two cases: a calculation is running, or it has finished but printing
    ''' has not. Answering No keeps the program open. In every other case the parent closes straight
    ''' away.
    ''' </summary>
    Private Sub mnuEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnd.Click
        Dim oParent As frmMain = Me.ParentForm

        If Me.m_bIsCalculating = True Then
            'Výpočet nebyl dokončen. Chcete konec programu přesto? 
            If mboxq(Mess.msg(132)) = Windows.Forms.DialogResult.Yes Then oParent.Close() : Return
        ElseIf Me.m_bIsCalculatingFinished = True And Me.m_bPrintingFinished = False Then
            'Nejsou připraveny náklady na investice z důvodu nekompletní tepelně-technické kontroly konstrukce. Zkontrolujte zadané údaje a opakujte výpočet. Chcete konec programu přesto? 
            If mboxq(Mess.msg(133)) = Windows.Forms.DialogResult.Yes Then oParent.Close() : Return
        Else
            oParent.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shows the surface temperature schema in place of the graph. The old image is disposed first,
    ''' and a missing file leaves the box empty and shows a message.
    ''' </summary>
    Private Sub btnSchemaTeOplt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchemaTeOplt.Click
        Try
            If Not pbGrafTeOplt.Image Is Nothing Then pbGrafTeOplt.Image.Dispose()
            pbGrafTeOplt.Image = Nothing
            If IO.File.Exists(dataDir & "\PovrchTeplotaSchema.png") Then
                pbGrafTeOplt.Image = Image.FromFile((dataDir & "\PovrchTeplotaSchema.png").Replace("\", "/")) : pbGrafTeOplt.Refresh()
            Else
                ' Soubor grafu povrchové teploty neexistuje.
                mbox(mess.msg(134))
            End If

        Catch ex As Exception
            gShowError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Records "RezSchema" in the shared grafRezy field so other code knows which section graph is
    ''' shown, then loads it the same way.
    ''' </summary>
    Private Sub btnSchemaRez_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchemaRez.Click
        grafRezy = "RezSchema"
        If Not pbGrafRezy.Image Is Nothing Then pbGrafRezy.Image.Dispose()
        pbGrafRezy.Image = Nothing
        Try
            If IO.File.Exists(dataDir & "\" & grafRezy & ".png") Then
                pbGrafRezy.Image = Image.FromFile((dataDir & "\" & grafRezy & ".png").Replace("\", "/")) : pbGrafRezy.Refresh()
            Else
                'Soubor grafu povrchové teploty  neexistuje.
                mbox(mess.msg(134))
            End If

        Catch ex As Exception
            gShowError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Needs Naklady.dat from an earlier run. It builds the gnuplot script Naklady.txt, runs
    ''' gnuplot, and shows the resulting Naklady.png on the cost tab.
    ''' </summary>
    Private Sub btnEkonomikaReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEkonomikaReset.Click
        ' The project name is passed through MyMath.Holic with these two character sets to give
        ' the legend title.
        Dim nadpis As String = MyMath.Holic(Me.txtProjektName.Text, "áäčďéěíĺžňóô öŕšťúů üýřžÁÄČĎÉĚÍĹźŇÓÔ ÖŔŠŤÚŮ ÜÝŘŽ", "aacdeeilznoo_orstuu_uyrzAACDEEILLNOO_ORSTUU_UYRZ", False)

        Try
            'jestli existuje, by předchozí run gnuplot
            If IO.File.Exists(dataDir & "\Naklady.dat") Then
                If Not pbEkonomika.Image Is Nothing Then pbEkonomika.Image.Dispose()
                pbEkonomika.Image = Nothing
                ' Copying with overwrite starts each run from the default template. The
                ' StreamWriter then appends to it in ISO-8859-2.
                IO.File.Copy(Application.StartupPath & "\default-gnuplot.txt", dataDir & "\Naklady.txt", True)

                Dim SW As IO.StreamWriter = New IO.StreamWriter(dataDir & "\Naklady.txt", True, System.Text.Encoding.GetEncoding("iso-8859-2"))
                SW.WriteLine() : SW.WriteLine() : SW.WriteLine("# Ekonomika")
                SW.WriteLine("set ylabel " + mess.msg(112))
                SW.WriteLine("set rmargin 5") : SW.WriteLine("set label 20 at screen 0.99, 0.0 left rotate by 90")
                SW.WriteLine("set label 20 '" & Application.CompanyName & "-" & Application.ProductName & SVC.version.ToString & "'")
                'All the plotting is done with "plot", where we can define what to do. with 'output' title we title appears in the title of the legend area.
                SW.WriteLine("set title " + mess.msg(113))
                SW.WriteLine("set key left") : SW.WriteLine("set xlabel " + mess.msg(114)) : SW.WriteLine("set autoscale")

                'Set Output 
                SW.WriteLine("set out 'Naklady.png'")
                ' Single quotes are doubled so the title stays inside gnuplot's single-quoted
                ' string: O'Neil becomes 'O''Neil'.
                plot = "plot 'Naklady.dat' title '" & Replace(nadpis, "'", "''") & "'   with lines lw 3"
                SW.WriteLine(plot)
                SW.Close()
                'Lokální pracovní adresář 
                System.Environment.CurrentDirectory = dataDir
                ' The script names its files relatively, and gnuplot gets only "Naklady.txt", so
                ' the current directory has to be dataDir while gnuplot runs. It is set back to
                ' StartupPath afterwards.
                Try
                    ' When the configured executable is missing, fm is shown modally. The path
                    ' setting is read again afterwards, so a change made in that dialog takes
                    ' effect.
                    If Not IO.File.Exists(frmOptions.MySettings.gnuplotExeFilePath) Then
                        fm.ShowDialog()
                    End If
                    Dim pr As New Process
                    pr.StartInfo.FileName = frmOptions.MySettings.gnuplotExeFilePath
                    pr.StartInfo.Arguments = """Naklady.txt"""
                    pr.StartInfo.CreateNoWindow = False
                    pr.Start()
                    ' Waiting for exit makes sure Naklady.png is written before it is loaded
                    ' below. A failure to start gnuplot only shows a message, and the load step
                    ' still runs.
                    pr.WaitForExit()
                    pr.Close()
                Catch ex As Exception
                    'Při spouštění programu GnuPlot vznikla chyba. Ověřte v nastavení správnost cesty k programu 
                    mboxEx(mess.msg(117))
                End Try
                'Zpět do adresáře programu
                System.Environment.CurrentDirectory = Application.StartupPath
                Me.panel1.Text = mess.msg(118) 'Načtení grafu nákladů na investice
                Try
                    ' Switches to tab index 5 before loading, and loads only if gnuplot produced
                    ' the PNG.
                    Me.TabMain.SelectedIndex = 5
                    If IO.File.Exists(dataDir & "\Naklady.png") Then
                        pbEkonomika.Image = Image.FromFile((dataDir & "\Naklady.png").Replace("\", "/")) : pbEkonomika.Refresh()
                    End If
                Catch ex As Exception
                    gShowError(ex, "SubTimerEkonomika")
                End Try
                Me.panel1.Text = ""
            Else
                'Nenalezen soubor dotazu na ceny materiálů 
                mbox(mess.msg(135))
            End If
        Catch ex As Exception
            gShowError(ex, "")
        End Try

    End Sub

End Class
