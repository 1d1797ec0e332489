' Shows the price list table in an editable grid and writes edits back to the database. On load
' the form is translated when the language is not Czech, then LoadData fills dt and da and binds
' the grid to dt. SaveData reuses that table and adapter, so LoadData must run first. Saving is
' gated by a password prompt asked once per form instance.
Imports Infragistics.Win.UltraWinGrid

Public Class frmCenik

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub grd_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grd.InitializeLayout
        ' Key and bookkeeping columns are hidden, and visible captions come from this form's INI
        ' section, with the Czech text used when a key is absent.
        With e.Layout.Bands(0)
            .Columns("Pk_Cenik").Hidden = True
            .Columns("Fk_Material").Hidden = True
            .Columns("Nazev").Header.Caption = INIAccess.INIRead(frmMain.INIPath, Me.Name, "nazev", "Název")
            .Columns("Nazev").Width = 350
            .Columns("Tloustka").Header.Caption = INIAccess.INIRead(frmMain.INIPath, Me.Name, "tloustka", "Tloušťka")
            .Columns("Sirka").Header.Caption = INIAccess.INIRead(frmMain.INIPath, Me.Name, "sirka", "Šířka")
            .Columns("Delka").Header.Caption = INIAccess.INIRead(frmMain.INIPath, Me.Name, "delka", "Délka")
            .Columns("Cena (Kc/m2)").Header.Caption = INIAccess.INIRead(frmMain.INIPath, Me.Name, "cena", "Cena [Kč/m2](bez DPH)")
            .Columns("ValidRec").Hidden = True
            .Columns("UserDef1").Hidden = True
            .Columns("UserDef2").Hidden = True
        End With
        e.Layout.AutoFitColumns = True
        e.Layout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
 
    End Sub

    Private dt As DataTable
    Private da As Odbc.OdbcDataAdapter

    Private Sub frmCenik_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If frmOptions.MySettings.Language <> "Cesky" Then
            Call INIAccess.Translate(Me)
        End If
        LoadData()
    End Sub
    ''' <summary>
    ''' Shared data helper whose SaveData pushes dt's changes to the database.
    ''' </summary>
    Dim ctrl As New DBE.ClassDataObj(ClassShared.ADO)

    ''' <summary>
    ''' The whole price list, bound to the grid with the adapter that SaveData writes through.
    ''' </summary>
    Private Sub LoadData()
        ClassShared.ADO.GetDataTable("SELECT * FROM Cenik", dt, da)
        grd.DataSource = dt
    End Sub
    ''' <summary>
    ''' Set after the first correct password so that later saves in the same form skip the prompt.
    ''' </summary>
    Dim bIsPWD As Boolean = False

    Private Sub btnSaveProjekt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveProjekt.Click
        If Not bIsPWD Then
            Dim pwd As String
            pwd = mboxIn("Editace ceníku je možná jen po vložení hesla", "Zadej heslo")
            If pwd <> "grace" Then
                MsgBox("Špatné heslo")
                Exit Sub
            Else
                bIsPWD = True
            End If
        End If
        SaveData()
    End Sub
    ''' <summary>
    ''' Passes dt's changed rows to the helper with table Cenik and key column Pk_Cenik, through the
    ''' adapter created by LoadData.
    ''' </summary>
    Private Sub SaveData()
        Dim ColNames() As String
        If Not ctrl.SaveData(dt, "Cenik", "Pk_Cenik", ColNames, da) Then
            Exit Sub
        End If

    End Sub


    Private Sub grd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.Leave
        Dim r As UltraGridRow
        r = grd.ActiveRow
        ' Clearing and restoring the active row makes the grid leave the row, which commits
        ' pending cell edits into dt before focus moves on, while the same row stays active.
        If Not IsNothing(grd.ActiveRow) Then
            grd.ActiveRow = Nothing
            grd.ActiveRow = r
        End If
    End Sub

End Class
