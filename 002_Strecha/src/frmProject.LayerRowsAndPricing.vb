' Holds the layer-grid, pricing, project-record and menu handlers of the project form. When the
' user leaves a grid row, the row's material fields are validated and the side controls are
' written back into it. For two material values, the insulation price is recalculated from the
' price list and the spacing figures. Project records are inserted, renamed and deleted with SQL
' built from strings. The grid edit, insert and move handlers all go through SetUpdate, which sets
' the status box and discards finished calculation results. The flags m_bDisableSave,
' m_bIsCalculating and m_bIsCalculatingFinished are shared between the handlers and decide which
' steps may run.
Imports Strecha.Mess

Imports Strecha.Lang.Common
Imports System.IO
Imports DBE
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form


#Region "DG Events"

    ''' <summary>
    ''' Runs before the active grid row loses focus. Setting e.Cancel keeps the user on the row when
    ''' the spacing or width fields are invalid.
    ''' </summary>
    Private Sub grd_BeforeRowDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grd.BeforeRowDeactivate

        ' ShuffleRows sets this flag while it swaps row contents, so activating the other row does
        ' not write the side controls over the swapped data.
        If m_bDisableSave Then Return

        Dim drv As DataRow

        Dim iPol As Integer
        Try


            ' Any error in this outer block, such as a missing active row or a non-numeric
            ' material value, is swallowed, and the row is still saved below.
            iPol = CInt(grd.ActiveRow.Cells("fk_material").Value)

            If iPol = 8 Then
                Try
                    ' The Text values are compared with 0 through implicit conversion. Non-numeric
                    ' text throws, and the Catch below shows the same message and cancels the same
                    ' way.
                    If Me.txtKrRoztec.Text <= 0 Or Me.txtKrSirkaJedne.Text <= 0 Or Me.txtKrRoztec.Text <= 0 Then
                        SVC.mbox(Messages.msg(Messages.Valid.EmptyRoztecKrokvi))
                        Me.cboKrTloustkaIzolace.SelectedIndex = -1
                        ' Returning skips writing the controls into the row. e.Cancel is set,
                        ' so the row stays active and its edits are kept.
                        e.Cancel = True
                        Return
                    Else
                        ' The validated values are kept in form fields for later use by other form
                        ' code.
                        sirkaKrokve = CSng(Me.txtKrSirkaJedne.Text)
                        roztecKrokvi = CSng(Me.txtKrRoztec.Text)
                    End If
                Catch ex As Exception
                    SVC.mbox(Messages.msg(Messages.Valid.EmptyRoztecKrokvi))
                    Me.cboKrTloustkaIzolace.SelectedIndex = -1
                    e.Cancel = True
                    Exit Sub
                End Try

            End If
            ' Same check as the material 8 branch, but for the txtLat fields. The insulation combo
            ' is not reset here.
            If iPol = 9 Then
                Try
                    If Me.txtLatRoztecLati.Text <= 0 Or Me.txtLatSirkaJedne.Text <= 0 Or Me.txtLatRoztecLati.Text <= 0 Then
                        SVC.mbox(Messages.msg(Messages.Valid.EmptyRoztecLati))
                        e.Cancel = True
                        Exit Sub
                    Else
                        sirkaLate = CSng(Me.txtLatSirkaJedne.Text)
                        roztecLati = CSng(Me.txtLatRoztecLati.Text)
                    End If

                Catch ex As Exception
                    SVC.mbox(Messages.msg(Messages.Valid.EmptyRoztecLati))
                    e.Cancel = True
                    Exit Sub
                End Try

            End If
        Catch ex As Exception

        End Try


        ' Only reached when validation passed or did not apply. The control values are written
        ' into the DataRow behind the active grid row.
        drv = cs.GetActiveRow(grd)
        If IsNothing(drv) Then Exit Sub
        ctrl.SaveControlList(drv)


    End Sub
    ''' <summary>
    ''' Recalculates Cena_Izolace for a material 8 row, only while bPrekalkulovatCeny is set. All
    ''' errors are swallowed, leaving the cell unchanged.
    ''' </summary>
    Private Sub KalkulaceCenyKr()
        If bPrekalkulovatCeny = False Then Exit Sub

        Dim iPol As Integer

        Dim dKc2 As Double
        Dim dKcPMV As Double
        Dim row() As DataRow
        Dim obal() As DataRow
        Dim tlIzolace As Double
        Try
            iPol = CInt(grd.ActiveRow.Cells("fk_material").Value)

            If iPol = 8 Then
                'materiál = krokev
                tlIzolace = cboKrTloustkaIzolace.Text
                obal = dtMaterial.Select("pk_material = " & cboKrTypIzolace._GetSelItemVAL)
                ' When several price-list rows exist for the insulation type, the list is narrowed
                ' by the thickness chosen in the combo. If not exactly one row remains, the price
                ' stays 0.
                row = dtCenik.Select("fk_material = " & cboKrTypIzolace._GetSelItemVAL)
                If row.Length > 1 Then
                    row = dtCenik.Select("fk_material = " & cboKrTypIzolace._GetSelItemVAL & " And " & "Tloustka =" & CInt(tlIzolace))
                End If
                If row.Length = 1 Then dKc2 = nlNUM(row(0)("Cena (Kc/m2)"))

                ' The price is scaled by the share of the spacing not taken by the member. For
                ' example, 200 * (100 - 20) / 100 = 160.
                dKc2 = dKc2 * (Me.txtKrRoztec.Text - Me.txtKrSirkaJedne.Text) / Me.txtKrRoztec.Text

                Try
                    obal = dtMaterial.Select("pk_material = " & cboKrParobrzda._GetSelItemVAL)
                    row = dtCenik.Select("fk_material = " & cboKrParobrzda._GetSelItemVAL)

                    ' The barrier is priced only when one is selected (value > 0). Its price is
                    ' scaled up by the layer thickness, for example 50 * (100 + 20) / 100 = 60,
                    ' giving a total of 220 with the example above.
                    If cboKrParobrzda._GetSelItemVAL > 0 Then
                        If row.Length = 1 Then
                            dKcPMV = nlNUM(row(0)("Cena (Kc/m2)"))
                        End If
                        dKcPMV = (dKcPMV * ((CDbl(Me.txtKrRoztec.Text) + CDbl(grd.ActiveRow.Cells("Tloustka_Vrstvy").Value)) / Me.txtKrRoztec.Text))
                    End If

                Catch ex As Exception
                End Try
                ' The layer's price is the insulation plus the barrier; without a price-list price it stays.
                If dKc2 + dKcPMV > 0 Then grd.ActiveRow.Cells("Cena_Izolace").Value = dKc2 + dKcPMV
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The material 9 counterpart of KalkulaceCenyKr. It uses the txtLat spacing and width fields
    ''' and has no barrier term.
    ''' </summary>
    Private Sub KalkulaceCenyLat()
        If bPrekalkulovatCeny = False Then Exit Sub
        Dim iPol As Integer
        Dim dKcLaty As Double
        Dim row() As DataRow
        Dim obal() As DataRow
        Dim tlIzolace As Double
        Try
            iPol = CInt(grd.ActiveRow.Cells("fk_material").Value)
            If iPol = 9 Then
                tlIzolace = cboLatTloustka_Vrstvy.Text
                obal = dtMaterial.Select("pk_material = " & cboLatTypIzolace._GetSelItemVAL)
                row = dtCenik.Select("fk_material = " & cboLatTypIzolace._GetSelItemVAL)
                If row.Length > 1 Then
                    row = dtCenik.Select("fk_material = " & cboLatTypIzolace._GetSelItemVAL & " And " & "Tloustka =" & CInt(tlIzolace))
                End If
                If row.Length = 1 Then dKcLaty = nlNUM(row(0)("Cena (Kc/m2)"))

                ' The same scaling as the other method: price * (spacing - width) / spacing. A
                ' result of 0 leaves the existing cell value in place.
                dKcLaty = dKcLaty * (Me.txtLatRoztecLati.Text - Me.txtLatSirkaJedne.Text) / Me.txtLatRoztecLati.Text
                If dKcLaty > 0 Then grd.ActiveRow.Cells("Cena_Izolace").Value = dKcLaty

            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub grd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.Leave


    End Sub

    ''' <summary>
    ''' Apostrophes in the name are doubled so they stay inside the SQL literal. The identity of the
    ''' new Projekt row is returned as the project key.
    ''' </summary>
    Private Function InsertProjectHeader(ByVal project_Name_ As String) As String

        ClassShared.ADO.ExecuteNonQuery("INSERT INTO Projekt (Nazev_projektu) VALUES ('" & Replace(project_Name_, "'", "''") & "')")
        Return ClassShared.ADO.ExecuteScalar("SELECT @@Identity")

    End Function
    Private Sub UpdateProjectHeader(ByVal project_Name_ As String)
        ' An empty key means the project has not been inserted yet, so there is nothing to rename.
        If PK_Project = "" Then Exit Sub
        ClassShared.ADO.ExecuteNonQuery("UPDATE Projekt SET Nazev_projektu = '" & Replace(project_Name_, "'", "''") & "' WHERE Pk_Projekt = " & PK_Project)

    End Sub
    ''' <summary>
    ''' Deletes the header row first and then each dependent table by Fk_Projekt. It stops at the
    ''' first statement that reports failure, and rows deleted before that point stay deleted.
    ''' </summary>
    Private Function DeleteProjectHeader(ByVal PK_ As String) As Boolean

        If PK_ = "" Then Return False
        If ClassShared.ADO.ExecuteNonQuery("DELETE FROM Projekt WHERE Pk_Projekt = " & PK_) = False Then Return False
        If ClassShared.ADO.ExecuteNonQuery("DELETE FROM Klima_Vypocet WHERE Fk_Projekt = " & PK_) = False Then Return False
        If ClassShared.ADO.ExecuteNonQuery("DELETE FROM Klima_VypoctoveHodnoty WHERE Fk_Projekt = " & PK_) = False Then Return False
        If ClassShared.ADO.ExecuteNonQuery("DELETE FROM Klima13788 WHERE Fk_Projekt = " & PK_) = False Then Return False
        If ClassShared.ADO.ExecuteNonQuery("DELETE FROM Klima730540 WHERE Fk_Projekt = " & PK_) = False Then Return False
        If ClassShared.ADO.ExecuteNonQuery("DELETE FROM Projekt_Vrstvy WHERE Fk_Projekt = " & PK_) = False Then Return False
        If ClassShared.ADO.ExecuteNonQuery("DELETE FROM Projekt_Ekonomika WHERE Fk_Projekt = " & PK_) = False Then Return False
        Return True

    End Function

#End Region

#Region "Menu"

    Private Sub mnuSaveAS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAS.Click

        ' Save As is refused while a calculation runs. If finished results are not yet printed,
        ' the user must confirm before continuing.
        If m_bIsCalculating Then
            SVC.mbox(Messages.msg(Messages.Valid.VypocetJeVeStavuBehu))
            Exit Sub
        End If
        If m_bIsCalculatingFinished And m_bPrintingFinished = False Then
            Select Case SVC.mboxq(Messages.msg(Messages.Valid.ChceteVypocetUlozit))
                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Cancel
                    Exit Sub
            End Select

        End If

        SaveAs()

    End Sub

    Private Sub mnuProjektRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjektRemove.Click

        If m_bIsCalculating Then
            SVC.mbox(Messages.msg(Messages.Valid.VypocetJeVeStavuBehu))
            Exit Sub
        End If
        ' A project that was never saved has no key and cannot be removed.
        If PK_Project = "" Then SVC.mbox(Messages.msg(Messages.Valid.ProjektNelzeSmazat)) : Exit Sub
        If SVC.mboxq(Messages.msg(Messages.Valid.SmazatProjektSOpravnenim) & txtProjektName.Text & Messages.msg(Messages.Valid.SmazatProjektOpravneno)) <> DialogResult.Yes Then Exit Sub

        ' Deleting the data folder is optional and separate from deleting the database record.
        ' File errors only show a message, and the database deletion still goes ahead.
        If SVC.mboxq(Messages.msg(Messages.Valid.VymazatAdresar)) = DialogResult.Yes Then
            If Directory.Exists(dataDir) Then
                Dim files() As String = Directory.GetFiles(dataDir)
                Dim i As Integer
                Try

                    ' ClearGraphs runs before the files are deleted.
                    ClearGraphs()
                    For i = 0 To files.Length - 1
                        File.Delete(files(i))
                    Next
                    Directory.Delete(dataDir)
                    System.IO.File.Delete(frmOptions.MySettings.WorkingDir & "\" & txtProjektName.Text & ".rtf")
                    System.IO.File.Delete(frmOptions.MySettings.WorkingDir & "\" & txtProjektName.Text & ".txt")
                Catch ex As Exception
                    SVC.mbox(Messages.msg(Messages.Valid.NemozneVymazatAdresar))
                End Try
            End If
        End If


        ' The form is cleared only when every delete statement succeeded. On failure the form
        ' keeps its data and no message is shown here.
        If DeleteProjectHeader(PK_Project) = False Then
            Exit Sub
        Else
            ClearForm()

            SVC.mbox(Messages.msg(Messages.Common.ZaznamSmazanInfo))

        End If


    End Sub
#End Region

#Region "Button Event"

    Private Sub btnUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUP.Click
        ShuffleRows("Prev")
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ShuffleRows("Next")
    End Sub


    ''' <summary>
    ''' Moves the active layer up ("Prev") or down ("Next") by swapping every column value with its
    ''' neighbour except PK_PROJEKT_VRSTVY and CISLO_VRSTVY. Keys and layer numbers therefore stay
    ''' with their positions while the content moves.
    ''' </summary>
    Private Sub ShuffleRows(ByVal smer As String)

        Dim ugrActive As UltraGridRow
        Dim ugrNext As UltraGridRow
        Dim enumKey As DataColumn

        ugrActive = grd.ActiveRow
        If IsNothing(ugrActive) Then Exit Sub

        If smer = "Next" Then
            ugrNext = ugrActive.GetSibling(SiblingRow.Next)
        Else
            ugrNext = ugrActive.GetSibling(SiblingRow.Previous)
        End If

        If IsNothing(ugrNext) Then Exit Sub
        ' Pending control edits are first stored into the active row so they move with it.
        ctrl.SaveControlList()
        Dim drActual As DataRowView = ugrActive.ListObject
        Dim drNext As DataRowView = ugrNext.ListObject

        ' drTmp is never added to dtProjekt. It only buffers the active row's values during the
        ' three-step swap.
        Dim drTmp As DataRow = dtProjekt.NewRow

        m_bDisableSave = True
        Try
            For Each enumKey In dtProjekt.Columns

                If UCase(enumKey.ColumnName) <> "PK_PROJEKT_VRSTVY" And UCase(enumKey.ColumnName) <> "CISLO_VRSTVY" Then
                    drTmp(enumKey.ColumnName) = drActual.Row(enumKey.ColumnName)
                End If


            Next
            For Each enumKey In dtProjekt.Columns

                If UCase(enumKey.ColumnName) <> "PK_PROJEKT_VRSTVY" And UCase(enumKey.ColumnName) <> "CISLO_VRSTVY" Then
                    drActual.Row(enumKey.ColumnName) = drNext.Row(enumKey.ColumnName)

                End If

            Next
            For Each enumKey In dtProjekt.Columns
                If UCase(enumKey.ColumnName) <> "PK_PROJEKT_VRSTVY" And UCase(enumKey.ColumnName) <> "CISLO_VRSTVY" Then
                    drNext.Row(enumKey.ColumnName) = drTmp(enumKey.ColumnName)
                End If

            Next
            ugrActive.Refresh()
            ugrNext.Refresh()
            ' The selection follows the moved content to the neighbouring row. Because
            ' m_bDisableSave is still True, the deactivate handler does not save controls during
            ' this step.
            ugrNext.Activate()
            Me.grd.Selected.Rows.Clear()
            ugrNext.Selected = True
            m_bDisableSave = False
            SetUpdate(True, False) 'potrebuju dat true protoze to hlasi true i kdyz neni PK

        Catch ex As Exception
            ' The flag is reset on failure too. Otherwise every later row change would skip
            ' saving.
            m_bDisableSave = False
            SVC.gShowError(ex, "btnUP_Click")
        End Try


    End Sub
#End Region

    ''' <summary>
    ''' Covers three states. changed without justLoaded marks the project modified, discards
    ''' finished results and graphs, and stamps today's date. Neither flag set shows the red
    ''' must-save state. justLoaded shows the saved state, even when changed is also True.
    ''' </summary>
    Public Sub SetUpdate(ByVal changed As Boolean, ByVal justLoaded As Boolean)

        If changed And justLoaded = False Then
            Me.txtStav.Text = Messages.msg(Messages.Menu.ZmenaQ)
            Me.panel1.Text = Messages.msg(Messages.Menu.ZmenaQ)

            Me.txtStav.BackColor = Color.Pink

            m_bIsCalculatingFinished = False
            ClearGraphs()
            Me.txtDatumTvorby.Text = DateTime.Now.ToShortDateString
        Else
            If justLoaded = False Then
                Me.txtStav.Text = Messages.msg(Messages.Menu.NutnoUlozitQ)
                Me.panel1.Text = Messages.msg(Messages.Menu.NutnoUlozitQ)
                Me.txtStav.BackColor = Color.Red
            Else
                Me.txtStav.Text = Messages.msg(Messages.Menu.Ulozeno)
                Me.panel1.Text = Messages.msg(Messages.Menu.Ulozeno)
                Me.txtStav.BackColor = Color.Gainsboro
            End If

        End If

    End Sub

    ''' <summary>
    ''' Saving is silently skipped during a calculation. SaveData receives the negated tise setting.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click

        Try
            If m_bIsCalculating Then Exit Sub

            SaveData(Not frmOptions.MySettings.tise)

        Catch ex As Exception
            SVC.gShowError(ex, "")
        End Try

    End Sub

    Private Sub mnuKlima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SVC.mbox(" mnuKlima_Click jsem dal do poznámky a asi jsem neměl")
    End Sub

    ''' <summary>
    ''' Keystrokes are discarded so the date can only be set by code, such as SetUpdate.
    ''' </summary>
    Private Sub txtDatumTvorby_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDatumTvorby.KeyPress
        e.Handled = True
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click

        ' Unsaved finished results need a confirmation before closing. Otherwise the window closes
        ' unless a calculation is running.
        If m_bIsCalculatingFinished And m_bPrintingFinished = False Then
            If SVC.mboxq("Výsledky výpočtu nebyly uloženy a budou ztraceny. Opravdu chcete zavřít toto okno?") = DialogResult.Yes Then
                Me.Close()
                Me.Dispose()
            End If
        Else

            If m_bIsCalculating = False Then
                Me.Close()
            Else
                SVC.mbox("Probíhá výpočet, okno nelze uzavřít.")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Numbers the new layer one above the highest CISLO_VRSTVY in the grid, starting at 1. For
    ''' example, existing layers 1, 2 and 5 give 6.
    ''' </summary>
    Private Sub grd_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grd.AfterRowInsert
        Dim dCisloVrstvy As Double
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        dCisloVrstvy = 1
        For Each row In grd.Rows
            If nlNUM(row.Cells("CISLO_VRSTVY").Value) >= dCisloVrstvy Then dCisloVrstvy = nlNUM(row.Cells("CISLO_VRSTVY").Value) + 1

        Next
        ' The number is written to the inserted row.
        e.Row.Cells("CISLO_VRSTVY").Value = dCisloVrstvy
        'zesezeni aby TRUE davalo uklada se uplne vse


        SetUpdate(True, False)
    End Sub

    Private Sub txtStav_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStav.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Every cell edit marks the project as changed and discards finished results.
    ''' </summary>
    Private Sub grd_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grd.CellChange
        SetUpdate(True, False)
    End Sub

    ''' <summary>
    ''' Runs the same save as the menu item, but without the check for a running calculation.
    ''' </summary>
    Private Sub btnSave3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKlima.Click, btnSave3.Click
        SaveData(Not frmOptions.MySettings.tise)
    End Sub
End Class
