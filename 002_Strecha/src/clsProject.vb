Imports DBE
Imports Infragistics.Win.UltraWinGrid
''' <summary>
''' dt4, da4 and row4 must be loaded before SaveData, which uses them without checks.
''' </summary>
Public Class clsProject
    Dim dt4 As DataTable
    Dim da4 As Odbc.OdbcDataAdapter
    Public ctrl4 As New ClassDataObj(ClassShared.ADO)
    Dim row4 As DataRow
    Dim frm As frmProject

#Region "         konstruktory  "
    Public Sub New(ByVal frm_ As Form)
        'values frm sender
        Me.frm = frm_
    End Sub
#End Region

#Region "         načtení dat  "
    ''' <summary>
    ''' Loads the project's calculation row (a new one when the project has none) into the form's
    ''' controls.
    ''' </summary>
    Public Sub LoadData(ByVal PK As String)
        dt4 = ClassShared.GetDataTable("SELECT * FROM Klima_Vypocet WHERE Fk_Projekt = ?", PK, da4)
        If dt4.Rows.Count = 0 Then dt4.Rows.Add(dt4.NewRow())
        row4 = dt4.Rows(0)
        ctrl4.ShowControls(row4)
    End Sub

    ''' <summary>
    ''' Makes the loaded row a new one, so that the next SaveData inserts it for a copy.
    ''' </summary>
    Public Sub SetAdded()
        dt4.AcceptChanges()
        row4.SetAdded()
    End Sub
#End Region

#Region "         ukládání dat  "
    Public Sub SaveData()

        'správný klíč dat
        For Each r4 As DataRow In dt4.Rows
            ' Every calculation row is stored under the project key currently on the form.
            r4.Item("FK_Projekt") = frm.PK_Project
        Next

        'zapsání dat z formuláře do datových objektů
        ctrl4.SaveControlList(row4)
        ' zápis do databáze
        With ctrl4
            If Not .SaveData(dt4, "Klima_Vypocet", "Pk_Klima_Vypocet", , da4) Then Exit Sub

        End With

    End Sub

#End Region
End Class
