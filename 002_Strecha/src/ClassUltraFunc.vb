Imports Infragistics.Win.UltraWinGrid
''' <summary>
''' Helpers for the grids.
''' </summary>
Public Class ClassUltraFunc
    ''' <summary>
    ''' Builds a drop-down value list for the column from the rows of sql and returns it, so that
    ''' the caller can refill its items later.
    ''' </summary>
    Public Shared Function CreateComboBoxColumns(ByVal grid As UltraGrid, ByVal column As UltraGridColumn, ByVal sql As String, ByVal displayMember As String, ByVal valueMember As String) As Infragistics.Win.ValueList
        Dim dt As DataTable
        Dim vl As New Infragistics.Win.ValueList
        ClassShared.ADO.GetDataTable(sql, dt)
        For Each r As DataRow In dt.Rows
            vl.ValueListItems.Add(r(valueMember), ClassUF.nlTXT(r(displayMember)))
        Next
        column.Style = ColumnStyle.DropDown
        column.ValueList = vl
        Return vl
    End Function
End Class
