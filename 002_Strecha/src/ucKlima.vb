Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Boundary conditions of a project (tab "Okrajové podmínky"): the 12 months for ČSN EN ISO 13788
''' (Klima13788), the periods for ČSN 73 0540 (Klima730540), the design values
''' (Klima_VypoctoveHodnoty) and Rse/Rsi for the U calculation (Klima_Vypocet). This control is the
''' only code that reads and writes these tables. It loads the climate of any project key, builds a
''' new climate from the wizard's answers, and saves under PK_Project, which the form sets before
''' SaveData.
''' </summary>
Public Class ucKlima

#Region "Promenne"
    ''' <summary>
    ''' Raised when the user changes the climate (wizard, copy from another project, edit).
    ''' </summary>
    Public Event dataChanged()

    Private m_PK_Project As String = ""

    Private dt13788 As DataTable
    Private da13788 As Odbc.OdbcDataAdapter
    Private dt730540 As DataTable
    Private da730540 As Odbc.OdbcDataAdapter
    Private dtNavrhove As DataTable
    Private daNavrhove As Odbc.OdbcDataAdapter
    ' One data object saves through the adapters above: DBE adds its row handler to an adapter on
    ' every save, and the handler of a data object that is done no longer knows the key column.
    Private ctrl As New DBE.ClassDataObj(ClassShared.ADO)

    Private m_prumTeVzduch As Double
    Private m_maxTeVzduch As Double
    Private m_minTeVzduch As Double

    ' Columns saved in each table, without the key. Klima_VypoctoveHodnoty is read with t_int as
    ' its third column, because frmProject takes the interior temperature from cell 2 of row 0.
    Private ReadOnly cols13788() As String = {"Mesic_Cislo", "Mesic_Text", "t_ext", "t_int", "Rh_ext", "Rh_int", "Rse", "Rsi", "Fk_Projekt"}
    Private ReadOnly cols730540() As String = {"Období_Cislo", "Pocet_Dni", "t_ext", "t_int", "Rh_ext", "Rh_int", "Rse", "Rsi", "Fk_Projekt"}
    Private ReadOnly colsNavrhove() As String = {"t_ext", "t_int", "Rh_ext", "Rh_int", "Rse", "Rsi", "Fk_Projekt"}

    ' Reference climate: mean monthly air temperature [°C] and relative humidity [%] of the Czech
    ' Republic (territorial normal 1981-2010, rounded), valid at the mean altitude of the territory.
    ' Other altitudes shift the temperatures by the gradient below.
    Private ReadOnly tRef() As Double = {-2.1, -1.0, 2.6, 7.7, 12.8, 15.8, 17.7, 17.3, 12.9, 8.0, 3.0, -1.0}
    Private ReadOnly rhRef() As Double = {86, 83, 78, 71, 72, 73, 72, 73, 79, 83, 87, 88}
    Private Const VYSKA_REF As Double = 430      ' m n. m.
    Private Const GRADIENT As Double = 0.6       ' K na 100 m

    ' Design relative humidity of the outdoor air in winter (ČSN 73 0540-3) [%].
    Private Const RH_EXT_NAVRH As Double = 84
    ' Rsi for the surface temperature check in design conditions (ČSN 73 0540) [m2K/W].
    Private Const RSI_NAVRH As Double = 0.25
    ' Rse of an outdoor surface (ČSN EN ISO 6946) [m2K/W].
    Private Const RSE_6946 As Double = 0.04
    ' Excess of interior over exterior vapour pressure of humidity class 1 at a monthly mean of 0 °C
    ' or less (ČSN EN ISO 13788, annex A); class n has n times this value [Pa].
    Private Const DP_TRIDA As Double = 270
#End Region 'Promenne

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Vlastnosti"
    Public Property PK_Project() As String
        Get
            Return m_PK_Project
        End Get
        Set(ByVal Value As String)
            m_PK_Project = Value
        End Set
    End Property

    ''' <summary>
    ''' Annual mean of the monthly outdoor air temperatures made by the last LoadNewData.
    ''' </summary>
    Public ReadOnly Property prumTeVzduch() As Double
        Get
            Return m_prumTeVzduch
        End Get
    End Property

    Public ReadOnly Property maxTeVzduch() As Double
        Get
            Return m_maxTeVzduch
        End Get
    End Property

    Public ReadOnly Property minTeVzduch() As Double
        Get
            Return m_minTeVzduch
        End Get
    End Property
#End Region 'Vlastnosti

#Region "Nacitani"
    ''' <summary>
    ''' With bVyberProjekt the user picks a project in frmProjectSelect; its climate is copied into
    ''' the grids and its key comes back in PK ("" when the dialog is cancelled). Otherwise the
    ''' climate of key PK is loaded; a key without climate rows ("-1" new project, "-3" after a
    ''' change of the construction type) leaves the grids empty.
    ''' </summary>
    Public Sub LoadProjectData(ByVal bVyberProjekt As Boolean, ByRef PK As Object)
        Try
            If bVyberProjekt Then
                Dim fm As New frmProjectSelect
                fm.ShowDialog()
                PK = fm.PK
                If PK = "" Then Exit Sub
            End If

            NactiKlima(CLng(PK))

            ' A copied climate is saved under this project on the next save.
            If bVyberProjekt Then RaiseEvent dataChanged()
        Catch ex As Exception
            SVC.gShowError(ex, "ucKlima.LoadProjectData")
        End Try
    End Sub

    Private Sub NactiKlima(ByVal PK As Long)
        dt13788 = ClassShared.GetDataTable("SELECT Pk_Klima, " & Join(cols13788, ", ") & " FROM Klima13788 WHERE Fk_Projekt = ? ORDER BY Mesic_Cislo", PK, da13788)
        dt730540 = ClassShared.GetDataTable("SELECT Pk_Klima, " & Join(cols730540, ", ") & " FROM Klima730540 WHERE Fk_Projekt = ? ORDER BY Období_Cislo", PK, da730540)
        dtNavrhove = ClassShared.GetDataTable("SELECT Pk_Klima_Vyp, " & Join(colsNavrhove, ", ") & " FROM Klima_VypoctoveHodnoty WHERE Fk_Projekt = ?", PK, daNavrhove)
        Me.grd.DataSource = dt13788
        Me.grd730540.DataSource = dt730540
        Me.grdNavrhove.DataSource = dtNavrhove

        ' Rse and Rsi of the U calculation live in the project's Klima_Vypocet row; no row gives "".
        Dim dtVypocet As DataTable = ClassShared.GetDataTable("SELECT Rse, Rsi FROM Klima_Vypocet WHERE Fk_Projekt = ?", PK)
        Me.txtRse.Text = If(dtVypocet.Rows.Count > 0, ClassUF.nlTXT(dtVypocet.Rows(0)("Rse")), "")
        Me.txtRsi.Text = If(dtVypocet.Rows.Count > 0, ClassUF.nlTXT(dtVypocet.Rows(0)("Rsi")), "")
    End Sub

    ''' <summary>
    ''' Builds the three climate tables from the wizard's answers. The monthly outdoor air comes from
    ''' the reference climate moved to the altitude m_n_m; the interior of ČSN EN ISO 13788 follows
    ''' the humidity class, that of ČSN 73 0540 and of the design values is Ti and RHi. A soil exterior
    ''' (msg 325, 327-329) replaces the outdoor air by the soil temperature at the depth of the kind
    ''' (Z1 = λ/cρ of the soil, m2/s) with 100 % humidity and Rse = 0. Errors are thrown to the caller.
    ''' Tek (mean temperature of the heating season) is not needed for the tables.
    ''' </summary>
    Public Sub LoadNewData(ByVal m_n_m As Double, ByVal Te As Double, ByVal Exterier As Object, ByVal Ti As Double, ByVal RHi As Double, ByVal RHtrida As Object, ByVal typKce As Integer, ByVal Tek As Double, ByVal Z1 As Double)
        Dim i As Integer
        Dim tVzduch(11), rhVzduch(11), tExt(11), rhExt(11), rhInt13788(11) As Double

        ' The tables keep the columns of the database even when no project was loaded yet.
        If dt13788 Is Nothing Then NactiKlima(-1)

        ' Outdoor air, e.g. 600 m gives the reference temperatures minus 1,0 K.
        For i = 0 To 11
            tVzduch(i) = Math.Round(tRef(i) - GRADIENT * (m_n_m - VYSKA_REF) / 100, 1)
            rhVzduch(i) = rhRef(i)
        Next
        m_prumTeVzduch = tVzduch.Average()
        m_maxTeVzduch = tVzduch.Max()
        m_minTeVzduch = tVzduch.Min()

        ' Interior humidity by the class (ČSN EN ISO 13788, annex A): the vapour pressure excess is
        ' full at 0 °C and below, falls linearly to none at 20 °C, and is raised by the factor 1,1.
        Dim trida As Integer = 0
        If Not RHtrida Is Nothing Then trida = CInt(RHtrida)
        For i = 0 To 11
            Dim dp As Double
            If tVzduch(i) <= 0 Then
                dp = DP_TRIDA * trida
            ElseIf tVzduch(i) < 20 Then
                dp = DP_TRIDA * trida * (20 - tVzduch(i)) / 20
            Else
                dp = 0
            End If
            Dim pe As Double = rhVzduch(i) / 100 * TlakNasycenePary(tVzduch(i))
            rhInt13788(i) = Math.Round(Math.Min(100, (pe + 1.1 * dp) / TlakNasycenePary(Ti) * 100), 1)
        Next

        ' Surface resistances by the heat flow direction of the construction type and by the kind of
        ' exterior (the additions are written in the texts of msg 320-324).
        Dim Rsi As Double = RsiDle6946(typKce)
        Dim Rse As Double = RSE_6946
        Dim zemina As Boolean = False
        Dim hloubka As Double = 0
        Select Case CStr(Exterier)
            Case Mess.Messages.msg(320)
                Rse = Rsi
            Case Mess.Messages.msg(321)
                Rse = RSE_6946 + 0.06
            Case Mess.Messages.msg(322)
                Rse = RSE_6946 + 0.2
            Case Mess.Messages.msg(323)
                Rse = RSE_6946 + 0.3
            Case Mess.Messages.msg(324)
                Rse = RSE_6946 + 0.49
            Case Mess.Messages.msg(325)
                ' Under a floor the annual wave is taken as fully damped: the annual mean.
                zemina = True
                hloubka = 0
            Case Mess.Messages.msg(327)
                zemina = True
                hloubka = 0.5
            Case Mess.Messages.msg(328)
                zemina = True
                hloubka = 1.5
            Case Mess.Messages.msg(329)
                zemina = True
                hloubka = 2.5
        End Select

        For i = 0 To 11
            tExt(i) = tVzduch(i)
            rhExt(i) = rhVzduch(i)
        Next
        If zemina Then
            Rse = 0
            ' Annual wave damped in the soil: amplitude exp(-z/d) and lag z/d with the penetration
            ' depth d = Sqr(Z1 * year / pi), e.g. Z1 = 5E-7 gives d = 2,24 m. Z1 = 0 (unknown soil)
            ' keeps only the annual mean.
            Dim tlum As Double = 0
            Dim posun As Double = 0
            If hloubka > 0 And Z1 > 0 Then
                Dim d As Double = Math.Sqrt(Z1 * 365 * 24 * 3600 / Math.PI)
                tlum = Math.Exp(-hloubka / d)
                posun = hloubka / d
            End If
            Dim amplituda As Double = (m_maxTeVzduch - m_minTeVzduch) / 2
            Dim iMax As Integer = Array.IndexOf(tVzduch, m_maxTeVzduch)
            For i = 0 To 11
                tExt(i) = Math.Round(m_prumTeVzduch + amplituda * tlum * Math.Cos(2 * Math.PI * (i - iMax) / 12 - posun), 1)
                rhExt(i) = 100
            Next
        End If

        Dim r As DataRow
        dt13788.Rows.Clear()
        For i = 0 To 11
            r = dt13788.NewRow
            r("Mesic_Cislo") = i + 1
            ' Month names are msg 354, 356, ... 376.
            r("Mesic_Text") = Mess.Messages.msg(354 + 2 * i)
            r("t_ext") = tExt(i)
            r("t_int") = Ti
            r("Rh_ext") = rhExt(i)
            r("Rh_int") = rhInt13788(i)
            r("Rse") = Rse
            r("Rsi") = Rsi
            dt13788.Rows.Add(r)
        Next

        ' ČSN 73 0540: one period per month, with the design interior humidity all year.
        dt730540.Rows.Clear()
        For i = 0 To 11
            r = dt730540.NewRow
            r("Období_Cislo") = i + 1
            r("Pocet_Dni") = MyMath.DnuVMesici(i + 1)
            r("t_ext") = tExt(i)
            r("t_int") = Ti
            r("Rh_ext") = rhExt(i)
            r("Rh_int") = RHi
            r("Rse") = Rse
            r("Rsi") = Rsi
            dt730540.Rows.Add(r)
        Next

        ' Design values: the design outdoor temperature, or for soil its coldest month.
        dtNavrhove.Rows.Clear()
        r = dtNavrhove.NewRow
        If zemina Then
            r("t_ext") = tExt.Min()
            r("Rh_ext") = 100
        Else
            r("t_ext") = Te
            r("Rh_ext") = RH_EXT_NAVRH
        End If
        r("t_int") = Ti
        r("Rh_int") = RHi
        r("Rse") = Rse
        r("Rsi") = RSI_NAVRH
        dtNavrhove.Rows.Add(r)

        Me.txtRse.Text = CStr(Rse)
        Me.txtRsi.Text = CStr(Rsi)

        RaiseEvent dataChanged()
    End Sub

    ''' <summary>
    ''' Rsi of ČSN EN ISO 6946 by the heat flow direction of the construction type (1-5, the items
    ''' of cboTypKonstrukce, msg 380-384).
    ''' </summary>
    Private Function RsiDle6946(ByVal typKce As Integer) As Double
        Select Case typKce
            Case 1, 2
                ' heat flow upwards (roof, ceiling)
                Return 0.1
            Case 3
                ' heat flow downwards (floor)
                Return 0.17
            Case Else
                ' horizontal heat flow (walls)
                Return 0.13
        End Select
    End Function

    ''' <summary>
    ''' Saturated vapour pressure [Pa] over water, and over ice below 0 °C (ČSN EN ISO 13788).
    ''' </summary>
    Private Function TlakNasycenePary(ByVal t As Double) As Double
        If t >= 0 Then
            Return 610.5 * Math.Exp(17.269 * t / (237.3 + t))
        Else
            Return 610.5 * Math.Exp(21.875 * t / (265.5 + t))
        End If
    End Function
#End Region 'Nacitani

#Region "Ukladani"
    ''' <summary>
    ''' Replaces the climate rows of PK_Project by the rows in the grids (which may come from another
    ''' project or from the wizard) and writes Rse/Rsi into the project's Klima_Vypocet row, which
    ''' clsProject has saved just before. A table that was never loaded is left as it is in the
    ''' database.
    ''' </summary>
    Public Function SaveData() As Boolean
        Try
            If m_PK_Project = "" Or m_PK_Project = "-1" Then Return False
            Dim PK As Long = CLng(m_PK_Project)

            ' Finishes a cell edit that is still open.
            Me.grd.UpdateData()
            Me.grd730540.UpdateData()
            Me.grdNavrhove.UpdateData()

            If Not UlozTabulku(ctrl, dt13788, da13788, "Klima13788", "Pk_Klima", cols13788, PK) Then Return False
            If Not UlozTabulku(ctrl, dt730540, da730540, "Klima730540", "Pk_Klima", cols730540, PK) Then Return False
            If Not UlozTabulku(ctrl, dtNavrhove, daNavrhove, "Klima_VypoctoveHodnoty", "Pk_Klima_Vyp", colsNavrhove, PK) Then Return False

            Dim daVypocet As Odbc.OdbcDataAdapter
            Dim dtVypocet As DataTable = ClassShared.GetDataTable("SELECT Pk_Klima_Vypocet, Rse, Rsi FROM Klima_Vypocet WHERE Fk_Projekt = ?", PK, daVypocet)
            For Each row As DataRow In dtVypocet.Rows
                row("Rse") = Me.txtRse.Text
                row("Rsi") = Me.txtRsi.Text
            Next
            Return ctrl.SaveData(dtVypocet, "Klima_Vypocet", "Pk_Klima_Vypocet", New String() {"Rse", "Rsi"}, daVypocet)
        Catch ex As Exception
            SVC.gShowError(ex, "ucKlima.SaveData")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes the table's rows of the project and inserts every row of dt under its key; DBE gives
    ''' the inserted rows their new keys.
    ''' </summary>
    Private Function UlozTabulku(ByVal ctrl As DBE.ClassDataObj, ByVal dt As DataTable, ByVal da As Odbc.OdbcDataAdapter, ByVal tableName As String, ByVal primaryKey As String, ByVal cols() As String, ByVal PK As Long) As Boolean
        If dt Is Nothing Then Return True
        Dim cmd As New Odbc.OdbcCommand("DELETE FROM " & tableName & " WHERE Fk_Projekt = ?", CType(ClassShared.ADO.Connection(), Odbc.OdbcConnection))
        cmd.Parameters.AddWithValue("p", PK)
        cmd.ExecuteNonQuery()
        For Each row As DataRow In dt.Rows
            If row.RowState <> DataRowState.Deleted Then row("Fk_Projekt") = PK
        Next
        ' Rows removed in the grid go away here; all others become new rows.
        dt.AcceptChanges()
        For Each row As DataRow In dt.Rows
            row.SetAdded()
        Next
        Return ctrl.SaveData(dt, tableName, primaryKey, cols, da)
    End Function
#End Region 'Ukladani

#Region "Udalosti"
    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout, grd730540.InitializeLayout, grdNavrhove.InitializeLayout
        For Each col As UltraGridColumn In e.Layout.Bands(0).Columns
            ' Mono's ODBC layer may end the non-ASCII name Období_Cislo with a NUL character.
            Select Case UCase(col.Key.TrimEnd(ChrW(0)))
                Case "PK_KLIMA", "PK_KLIMA_VYP", "FK_PROJEKT", "FK_KLIMA_HEADER"
                    col.Hidden = True
                Case "MESIC_CISLO"
                    col.Header.Caption = Mess.Messages.msg(350)
                Case "MESIC_TEXT"
                    col.Header.Caption = Mess.Messages.msg(349)
                Case "OBDOBÍ_CISLO"
                    col.Header.Caption = Mess.Messages.msg(352)
                Case "POCET_DNI"
                    col.Header.Caption = Mess.Messages.msg(351)
                Case "T_EXT"
                    col.Header.Caption = INIAccess.INIRead(frmMain.INIPath, "ucKlima", "t_ext", "te [°C]")
                Case "T_INT"
                    col.Header.Caption = INIAccess.INIRead(frmMain.INIPath, "ucKlima", "t_int", "ti [°C]")
                Case "RH_EXT"
                    col.Header.Caption = INIAccess.INIRead(frmMain.INIPath, "ucKlima", "Rh_ext", "φe [%]")
                Case "RH_INT"
                    col.Header.Caption = INIAccess.INIRead(frmMain.INIPath, "ucKlima", "Rh_int", "φi [%]")
                Case "RSE"
                    col.Header.Caption = "Rse [m2K/W]"
                Case "RSI"
                    col.Header.Caption = "Rsi [m2K/W]"
            End Select
        Next
        e.Layout.AutoFitColumns = True
    End Sub

    Private Sub grd_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grd.CellChange, grd730540.CellChange, grdNavrhove.CellChange
        RaiseEvent dataChanged()
    End Sub

    Private Sub txtRse_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRse.TextChanged, txtRsi.TextChanged
        ' Only typing counts; texts set by loading or by the form are not a change.
        If sender.Focused Then RaiseEvent dataChanged()
    End Sub
#End Region 'Udalosti

End Class
