''' <summary>
''' Process-wide holders for the shared database object and the main MDI window; both must be set
''' before use.
''' </summary>
Public Class ClassShared
    Private Shared m_ado As DBE.CUniAdo
    Private Shared m_MDI As frmMain

    Public Shared Property ADO() As DBE.CUniAdo
        Get
            Return m_ado
        End Get
        Set(ByVal Value As DBE.CUniAdo)
            m_ado = Value
        End Set
    End Property
    Public Shared Property MDI() As frmMain
        Get
            Return m_MDI
        End Get
        Set(ByVal Value As frmMain)
            m_MDI = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads the rows of sql, whose one ? takes value, into a new table; da comes back ready for
    ''' ClassDataObj.SaveData.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sql As String, ByVal value As Object, Optional ByRef da As Odbc.OdbcDataAdapter = Nothing) As DataTable
        Dim dt As New DataTable
        da = New Odbc.OdbcDataAdapter(sql, CType(ADO.Connection(), Odbc.OdbcConnection))
        da.SelectCommand.Parameters.AddWithValue("p", value)
        da.Fill(dt)
        Return dt
    End Function
    Public Shared Sub ActivateDummy()
        Dim frm As Form
        ' If several children are named frmDummy, the last one selected stays in front.
        For i As Integer = 0 To MDI.MdiChildren.Length - 1 '// How many MDI childs 
            frm = MDI.MdiChildren(i)
            If frm.Name = "frmDummy" Then frm.Select()
        Next
    End Sub
End Class
