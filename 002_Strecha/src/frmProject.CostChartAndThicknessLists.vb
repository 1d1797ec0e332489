' Handles several form actions. It opens the protocol file with xdg-open and renumbers grid layers
' after a deletion. It steps through month images in dataDir, toggles an animation timer, and
' copies Hlavni1 grid values into a table for one month. It also writes and runs a gnuplot script
' that plots the current project's Naklady.dat together with another chosen project's, then loads
' Naklady.png. Finally it fills thickness lists from the dtCenik rows of the selected material key
' and checks typed thickness values against them. The plot string is a field kept between clicks,
' so each comparison adds one more series to it.
#Region " Imports "

Imports System.IO
Imports System.Text
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Threading
Imports Strecha.Mess
Imports DBE

#End Region 'Imports

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

#Region " Declaration "

#End Region 'Declaration

#Region " Subs & Functions "

    Private Sub OpenProtokol()

        panel1.Text = ""

        If File.Exists(protokolPath) Then
            Try
                ' Backslashes become forward slashes and the path is wrapped in quotes so spaces
                ' survive; if starting xdg-open fails, the message shows the full path.
                Process.Start("xdg-open", """" & protokolPath.Replace("\", "/") & """")
            Catch ex As Exception
                SVC.mboxEx(Messages.msg(104) _
                           & vbCrLf & vbCrLf & protokolPath & vbCrLf & vbCrLf _
                           & Messages.msg(105) _
                           & vbCrLf & vbCrLf & Messages.msg(106))
            End Try
        Else
            SVC.mbox(Messages.msg(107))
        End If

    End Sub

    Private Sub grd_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.AfterRowsDeleted
        ' Cislo_Vrstvy is recomputed as 1..n over the remaining rows in table order; deleted rows
        ' are skipped because their fields can no longer be accessed. Example: deleting the second
        ' of three layers leaves numbers 1 and 2.
        Dim i As Integer = 1
        For Each r As DataRow In dtProjekt.Rows
            If r.RowState <> DataRowState.Deleted Then
                r("Cislo_Vrstvy") = i
                i += 1
            End If
        Next
        SetUpdate(True, False)
    End Sub

    Private Sub btnProchazetVlhkost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProchazetVlhkost.Click

        grafRezy = "VlhkostRez"
        ' Zero means no month is chosen yet; adding 11 before Modulo steps one place back in the
        ' 12-month cycle from the first condensation month.
        If mesic = 0 Then
            mesic = Modulo(Hlavni1.prvniMesicKondenzace13788 + 11, 12)
        End If

        Dim i As Integer
        Do
            ' The old image is disposed first because Image.FromFile keeps its file open until the
            ' image is released.
            If pbGrafRezy.Image IsNot Nothing Then pbGrafRezy.Image.Dispose()
            pbGrafRezy.Image = Nothing

            Try
                ' The current month's PNG is shown and the loop stops; a missing file advances
                ' mesic to the next month, and i counts the tries so that an empty dataDir ends
                ' the search instead of cycling forever.
                If File.Exists(dataDir & "\" & grafRezy & mesic & ".png") Then
                    pbGrafRezy.Image = Image.FromFile((dataDir & "\" & grafRezy & mesic & ".png").Replace("\", "/"))
                    pbGrafRezy.Refresh()
                    Exit Do
                Else
                    pbGrafRezy.Refresh()
                End If
                i += 1
            Catch ex As Exception
                gShowError(ex, "btnProchazetVlhkost_Click")
            End Try

            If i > 13 Then Exit Do
            mesic = Modulo(mesic + 1, 12)
        Loop

    End Sub

    Private Sub btnAnimateVlhkost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnAnimateVlhkost.Click
        ' The button text holds the state: msg(108) means stopped, so the click starts
        ' TimerAnimace and shows a red Stop; any other text stops the timer and restores the
        ' caption and colour.
        Select Case btnAnimateVlhkost.Text
            Case Messages.msg(108)
                TimerAnimace.Start()
                btnAnimateVlhkost.Text = "Stop"
                btnAnimateVlhkost.BackColor = Color.Red
            Case Else
                TimerAnimace.Stop()
                btnAnimateVlhkost.Text = Messages.msg(108)
                btnAnimateVlhkost.BackColor = btnProchazetVlhkost.BackColor
        End Select
    End Sub

    Public Sub InitHeat(ByVal mesic As Integer)

    End Sub

    Public Sub InitGrafVlhkosti(ByVal mesic As Integer)

        ' The new table replaces the old one before the month check, so a zero month leaves
        ' dtGrafVlhkost empty rather than stale.
        dtGrafVlhkost = New DataTable

        Try
            If mesic = 0 Then Exit Sub

            ' Columns are named S2..S(PočetSloupcůX-1), with at least S2 and S3. Example:
            ' PočetSloupcůX = 6 gives S2..S5, and grid column j fills index j-2, so j = 2..5 maps
            ' to 0..3.
            For i As Integer = 2 To Math.Max(Hlavni1.PočetSloupcůX - 1, 3)
                dtGrafVlhkost.Columns.Add(New DataColumn("S" & i, GetType(Double)))
            Next

            Dim r As DataRow

            For i As Integer = 2 To Hlavni1.PočetŘádků - 1
                r = dtGrafVlhkost.NewRow
                For j As Integer = 2 To Hlavni1.PočetSloupcůX - 1
                    r(j - 2) = Math.Round(Hlavni1.RoVlhkosti13788(i, j, mesic))
                Next
                ' Each row is inserted at index 0, so the table lists grid rows in reverse order,
                ' with the last grid row first.
                dtGrafVlhkost.Rows.InsertAt(r, 0)
            Next

        Catch ex As Exception
            gShowError(ex, "InitVlhkost")
        End Try

    End Sub

    Public Sub InitGrafPovrchTeOplt()
    End Sub

    Private Sub btnResetGraf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnResetGraf.Click

        If SVC.mboxq(Messages.msg(109)) = DialogResult.No Then Exit Sub

        ' Confirmation only sets the flag; nothing is cleared here.
        bGrafEkonomikaIsEmpty = True

    End Sub

    Private Sub grd_BeforeCellUpdate(ByVal sender As Object, ByVal e As BeforeCellUpdateEventArgs) _
    Handles grd.BeforeCellUpdate

        ' Rows without a material skip every check below, so their layer number can still be
        ' edited.
        If e.Cell.Row.Cells("fk_material").Value Is DBNull.Value Then Exit Sub

        Dim activeMaterial As Integer = CInt(e.Cell.Row.Cells("fk_material").Value)

        ' Layer numbers are refused because grd_AfterRowsDeleted maintains them; the key is
        ' upper-cased so its case does not matter.
        Select Case UCase(e.Cell.Column.Key)
            Case "CISLO_VRSTVY"
                SVC.mbox(Messages.msg(110))
                e.Cancel = True
                Exit Sub
        End Select


    End Sub

    Private Sub btnEkonomika_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnEkonomika.Click

        Try
            If File.Exists(dataDir & "\Naklady.dat") Then

                Dim fp As New frmProjectSelect
                fp.ShowDialog()

                ' An empty PK means the selection dialog returned no project, so no script is
                ' written.
                If fp.PK = "" Then
                    SVC.mbox(Messages.msg(111))
                    Exit Sub
                End If

                If pbEkonomika.Image IsNot Nothing Then pbEkonomika.Image.Dispose()
                pbEkonomika.Image = Nothing
                pbEkonomika.Refresh()

                ' Each run starts the script again from default-gnuplot.txt, overwriting the
                ' previous one; the settings below are appended in ISO-8859-2.
                File.Copy(Application.StartupPath & "\default-gnuplot.txt", dataDir & "\" & "Naklady.txt", True)

                Dim sw As New StreamWriter(dataDir & "\Naklady.txt", True, Encoding.GetEncoding("iso-8859-2"))

                sw.WriteLine()
                sw.WriteLine()
                sw.WriteLine("# Ekonomika")


                ' projekt 1 = aktuální

                sw.WriteLine("set ylabel " + Messages.msg(112))
                sw.WriteLine("set rmargin 5")
                ' Label 20 is placed at the right edge of the image and rotated, then given its
                ' text on the next line.
                sw.WriteLine("set label 20 at screen 0.99, 0.0 left rotate by 90")
                sw.WriteLine("set label 20 '" + Application.CompanyName + "-" + Application.ProductName _
                             + version.ToString + "'")
                sw.WriteLine("set title " + Messages.msg(113))
                sw.WriteLine("set key left")
                sw.WriteLine("set xlabel " + Messages.msg(114))
                sw.WriteLine("set autoscale")
                ' The output name is relative; it resolves in dataDir because the working
                ' directory is switched there before gnuplot runs.
                sw.WriteLine("set out 'Naklady.png'")

                Dim filePath As String = ""
                Dim title As String = ""
                Dim flag As Boolean

                ' The plot line is built from the current project only on the first click. Later
                ' clicks keep it and append the newly chosen project, so the chart collects every
                ' compared project.
                If plot = "" Then

                    filePath = dataDir & "\Naklady.dat"

                    If File.Exists(filePath) Then

                        title = txtProjektName.Text
                        ' The title is passed through Holic with the two character strings before
                        ' it is placed inside gnuplot's single quotes.
                        title = Holic(title, _
                                   "áäčďéěíĺžňóô öŕšťúů üýřžÁÄČĎÉĚÍĹźŇÓÔ ÖŔŠŤÚŮ ÜÝŘŽ", _
                                   "aacdeeilznoo_orstuu_uyrzAACDEEILLNOO_ORSTUU_UYRZ", flag)

                        plot = "plot 'Naklady.dat' title '" + title + "'   with lines lw 3"

                    Else
                        SVC.mbox(Messages.msg(115))
                    End If

                End If

                ' The compared project's data is looked up under WorkingDir\ProjectName. Its
                ' absolute path uses forward slashes, while the current project stays the relative
                ' 'Naklady.dat'.
                filePath = frmOptions.MySettings.WorkingDir & "\" & fp.ProjectName & "\Naklady.dat"

                If File.Exists(filePath) Then

                    title = fp.ProjectName
                    title = Holic(title, _
                               "áäčďéěíĺžňóô öŕšťúů üýřžÁÄČĎÉĚÍĹźŇÓÔ ÖŔŠŤÚŮ ÜÝŘŽ", _
                               "aacdeeilznoo_orstuu_uyrzAACDEEILLNOO_ORSTUU_UYRZ", flag)

                    plot &= ", '" & filePath.Replace("\", "/") & "' title '" & title & "'   with lines lw 3"

                Else
                    SVC.mbox(Messages.msg(116) & fp.ProjectName & "!")
                End If


                ' The ISO-8859-2 writer must be closed before a second writer appends to the same
                ' file.
                sw.Close()

                ' gnuplot opens the paths of the plot line by their bytes, which are UTF-8 here.
                Dim sw2 As New StreamWriter(dataDir & "\Naklady.txt", True, Encoding.UTF8)
                sw2.WriteLine(plot)
                sw2.Close()

                ' Changing the working directory lets gnuplot find Naklady.txt, Naklady.dat and
                ' Naklady.png by relative names; it is restored to the startup path afterwards.
                Environment.CurrentDirectory = dataDir

                Try
                    ' If the configured gnuplot path does not exist, the fm dialog is shown and
                    ' the start is still attempted; a failure only shows msg(117).
                    If Not File.Exists(frmOptions.MySettings.gnuplotExeFilePath) Then
                        fm.ShowDialog()
                    End If
                    Dim oProcess As New Process()
                    oProcess.StartInfo.FileName = frmOptions.MySettings.gnuplotExeFilePath
                    oProcess.StartInfo.Arguments = """Naklady.txt"""
                    oProcess.StartInfo.CreateNoWindow = False
                    oProcess.Start()
                    ' Waiting blocks the form until gnuplot exits, so Naklady.png is complete
                    ' before it is loaded below.
                    oProcess.WaitForExit()
                    oProcess.Close()

                Catch ex As Exception
                    SVC.mboxEx(Messages.msg(117))
                End Try

                Environment.CurrentDirectory = Application.StartupPath
                panel1.Text = Messages.msg(118)

                Try
                    ' Tab 5 is selected before the new chart is loaded into pbEkonomika.
                    TabMain.SelectedIndex = 5
                    ' načtení aktuální pbEkonomika
                    If File.Exists(dataDir & "\Naklady.png") Then
                        pbEkonomika.Image = Image.FromFile((dataDir & "\Naklady.png").Replace("\", "/"))
                        pbEkonomika.Refresh()
                    End If
                Catch ex As Exception
                    gShowError(ex, "SubTimerEkonomika")
                End Try

                panel1.Text = ""
            Else
                SVC.mbox(Messages.msg(115))
            End If

        Catch ex As Exception
            gShowError(ex, "")
        End Try

    End Sub

    Private Sub UpdateTloustkamaterialuCBOvGridu(ByVal fk_material As String)

        ' The list is cleared first, so an empty key leaves no thickness choices. Each matching
        ' dtCenik row adds its value with nlNUM and its display text with nlTXT.
        valueListTloustka.ValueListItems.Clear()

        If fk_material = "" Then Exit Sub

        For Each r As DataRow In dtCenik.Rows
            If nlNUM(r("fk_material")) = fk_material Then
                valueListTloustka.ValueListItems.Add(nlNUM(r("Tloustka")), nlTXT(r("Tloustka")))
            End If
        Next

    End Sub


    Private Sub UpdateCboKrokveTloustkaENTER(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cboKrTloustkaIzolace.Enter
        ' The list is rebuilt each time the combo is entered, so it follows the insulation type
        ' chosen last.
        UpdateCboKrokveTloustka()
    End Sub

    Private Sub UpdateCboKrokveTloustka()

        ' With no type selected the list is emptied. An empty VAL returns early and keeps the old
        ' items. Matching rows add their thickness as both value and text, and duplicate rows are
        ' not merged.
        Dim kv_fk_material = DirectCast(cboKrTypIzolace.SelectedItem, ClassList)

        If kv_fk_material Is Nothing Then
            cboKrTloustkaIzolace.Items.Clear()
            Exit Sub
        End If

        Dim m = kv_fk_material.VAL

        If m = "" Then Exit Sub

        cboKrTloustkaIzolace.Items.Clear()

        For Each r As DataRow In dtCenik.Rows
            If nlNUM(r("fk_material")) = m Then
                cboKrTloustkaIzolace.Items.Add(New ClassList(nlTXT(r("tloustka")), nlTXT(r("tloustka"))))
            End If
        Next

    End Sub

    Private Sub UpdateCboKrokveTloustkaLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cboKrTloustkaIzolace.Leave
        ' převede čárku na tečku
        sender.text = MyMath.CarkaToDot(sender.text)
        ' The comma is turned into a dot before validation, so the numeric comparison sees the dot
        ' form.
        ValidateKrTloustkuIzol()
    End Sub

    Private Sub cboKrTloustkaIzolace_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboKrTloustkaIzolace.SelectedIndexChanged
        ValidateKrTloustkuIzol()
    End Sub

    ''' <summary>
    ''' Values are compared numerically with CDbl, so "40" matches "40.0". The warning appears only
    ''' when nothing matches, the list has items, and the text is not "0", so any value is accepted
    ''' for a material with no listed thicknesses.
    ''' </summary>
    Private Sub ValidateKrTloustkuIzol()

        Dim kv_fk_material = DirectCast(cboKrTypIzolace.SelectedItem, ClassList)

        If kv_fk_material Is Nothing Then Exit Sub

        Dim m = cboKrTloustkaIzolace.Text

        If m = "" Then Exit Sub

        Dim Valid As Boolean
        ' The loop reuses kv_fk_material to walk the combo's ClassList items.
        For Each kv_fk_material In cboKrTloustkaIzolace.Items
            If CDbl(kv_fk_material.TEXT) = CDbl(m) Then
                Valid = True
                Exit For
            End If
        Next

        If Not Valid And Not cboKrTloustkaIzolace.Items.Count = 0 And Not cboKrTloustkaIzolace.Text = "0" Then
            SVC.mbox(Messages.msg(119))
            Exit Sub
        End If

    End Sub

    Private Sub UpdateCboLatTloustka_VrstvyENTER(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cboLatTloustka_Vrstvy.Enter
        ' převede čárku na tečku
        sender.text = MyMath.CarkaToDot(sender.text)
        ' Unlike the Kr combo, this combo converts the comma when it is entered, not when it is
        ' left.
        UpdateCboLatTloustka_Vrstvy()
    End Sub

    Private Sub UpdateCboLatTloustka_Vrstvy()

        Dim kv_fk_material = DirectCast(cboLatTypIzolace.SelectedItem, ClassList)

        If kv_fk_material Is Nothing Then
            cboLatTloustka_Vrstvy.Items.Clear()
            Exit Sub
        End If

        Dim m = kv_fk_material.VAL

        If m = "" Then Exit Sub

        cboLatTloustka_Vrstvy.Items.Clear()

        For Each r As DataRow In dtCenik.Rows
            If nlNUM(r("fk_material")) = m Then
                cboLatTloustka_Vrstvy.Items.Add(New ClassList(nlTXT(r("tloustka")), nlTXT(r("tloustka"))))
            End If
        Next

    End Sub

    Private Sub cboLatTloustka_Vrstvy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboLatTloustka_Vrstvy.Leave
        ValidateLatTloustka_Vrstvy()
    End Sub

    Private Sub cboLatTloustka_Vrstvy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cboLatTloustka_Vrstvy.SelectedIndexChanged
        ValidateLatTloustka_Vrstvy()
    End Sub

#End Region

End Class
