Imports DBE
Imports Infragistics.Win.UltraWinGrid
''' <summary>
''' dt4, da4 and row4 must be loaded before SaveData, which uses them without checks.
''' </summary>
Public Class clsProject
    Dim dt4 As DataTable
    Dim da4 As OleDb.OleDbDataAdapter
    Dim ctrl4 As New ClassDataObj(ClassShared.ADO)
    Dim row4 As DataRow
    Dim frm As frmProject

#Region "         konstruktory  "
    Public Sub New(ByVal frm_ As Form)
        'values frm sender
        Me.frm = frm_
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
