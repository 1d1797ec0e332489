' Wraps one OLE DB connection behind the provider-neutral IDb interfaces. The constructor creates
' the connection and Connect opens it. Each query helper builds its command through GetNewCommand,
' so a transaction begun with BeginTransaction is attached automatically, then binds it to the
' shared connection and removes the timeout. Failures go to ProcessException, which rolls back an
' open transaction and may show a message box, and the helpers return success as a Boolean instead
' of throwing. The dataAdapter field keeps the adapter from the latest fill for GetLastDataAdapter
' and SaveChangesInTable.
Imports System.Data.OleDb
Imports System
Imports DBE
Public Class ClassAdoData

    Protected m_Connection As OleDbConnection
    Protected dataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Meaningful only while bIsTransaction is True; commands created during that time are enlisted
    ''' in it.
    ''' </summary>
    Protected m_OleTrans As OleDbTransaction
    Protected m_ConnectString As String
    ''' <summary>
    ''' Blocks nested transactions and tells ProcessException whether a rollback is due.
    ''' </summary>
    Protected bIsTransaction As Boolean = False
    ''' <summary>
    ''' When False, errors are still handled and transactions still rolled back; only the message
    ''' box is skipped.
    ''' </summary>
    Protected bShowException As Boolean = True
    Public Property ShowException() As Boolean
        Get
            Return bShowException
        End Get
        Set(ByVal value As Boolean)
            bShowException = value
        End Set
    End Property
    Protected Property Transaction() As Boolean
        Get
            Return bIsTransaction
        End Get

        Set(ByVal Value As Boolean)
            bIsTransaction = value
        End Set
    End Property
    Public Property ConnectString() As String
        Get
            Return m_ConnectString
        End Get

        Set(ByVal Value As String)
            m_ConnectString = Value
        End Set
    End Property
    Public Function IsConnected() As Boolean

        If IsNothing(m_Connection) = True Then Return False

        If Not m_Connection.State = ConnectionState.Open Then Return False

        Return True

    End Function
    Public Function GetIdentitySelect(ByVal IdentityTableName As String) As String
        ' Returns the same statement for every table name; @@Identity yields the last identity
        ' value generated on this connection.
        Return "SELECT @@Identity"
    End Function

    Public Function GetNewDataAdapter() As IDbDataAdapter
        ' Each call replaces the remembered adapter, so GetLastDataAdapter returns the one from
        ' the most recent fill.
        dataAdapter = New OleDbDataAdapter()
        Return dataAdapter
    End Function
    Public Function GetNewParameter() As IDataParameter
        Return New OleDbParameter()
    End Function

    Private Function GetNewCommandBuilder() As System.ComponentModel.Component
        Return (New OleDbCommandBuilder)
    End Function

    Public Function GetNewCommand() As IDbCommand
        Dim Command As IDbCommand = New OleDbCommand()
        ' While a local transaction is pending, OLE DB rejects commands that are not enlisted in
        ' it, so the pending one is attached here.
        If Transaction = True Then Command.Transaction = m_OleTrans
        Return Command
    End Function
    Public Function GetNewCommand(ByVal sql As String) As IDbCommand
        Dim Command As IDbCommand = New OleDbCommand(sql)
        If Transaction = True Then Command.Transaction = m_OleTrans
        Return Command
    End Function

    Private Function GetNewConnection() As IDbConnection
        Dim iddle As Integer
        Dim Con As IDbConnection = New OleDbConnection()
        iddle = Con.ConnectionTimeout
        Return Con
    End Function
    Public Function BeginTransaction() As Boolean
        ' A second BeginTransaction while one is open returns False and leaves the first
        ' untouched.
        If Transaction = True Then Return False
        Try
            m_OleTrans = m_Connection.BeginTransaction()
            Transaction = True
        Catch ex As Exception
            Call ProcessException(ex)
            Return False
        End Try
        Return True
    End Function
    Public Function CommitTransaction() As Boolean
        If Transaction = False Then Return False
        Try
            m_OleTrans.Commit()
        Catch ex As Exception
            ' ProcessException runs while the flag is still True, so a failed commit also attempts
            ' a rollback before the flag is cleared.
            Call ProcessException(ex)
            Transaction = False
            Return False
        End Try
        Transaction = False
        Return True
    End Function
    Public Function RollBackTransaction() As Boolean
        If Transaction = False Then Return False
        Try
            m_OleTrans.Rollback()
        Catch ex As Exception
            ' Clearing the flag first stops ProcessException from calling RollBackTransaction
            ' again for the same failure.
            Transaction = False
            Call ProcessException(ex)
            Return False
        End Try
        Transaction = False
        Return True
    End Function
    Public Function Connect() As Boolean
        If m_Connection.State = ConnectionState.Open Then Return True
        If m_ConnectString = "" Then Return False
        Try
            m_Connection.ConnectionString = m_ConnectString
            m_Connection.Open()
            Return True
        Catch ex As Exception
            Call ProcessException(ex)
            Return False
        End Try
    End Function

    Public Function DisConnect() As Boolean
        ''Obsolete
        Try
            If m_Connection.State = ConnectionState.Open Then m_Connection.Close()
        Catch ex As Exception
            Call ProcessException(ex)
            Return False
        End Try
        Return True
    End Function
    Public ReadOnly Property Connection() As IDbConnection
        Get
            Return m_Connection
        End Get
    End Property
    Public Sub New()
        If IsNothing(m_Connection) Then m_Connection = GetNewConnection()
    End Sub
    ''' <summary>
    ''' Opens at once; a failed open is only reported through ProcessException, so callers should
    ''' check IsConnected.
    ''' </summary>
    Public Sub New(ByVal ConnectString_ As String)
        If IsNothing(m_Connection) Then m_Connection = GetNewConnection()
        Me.ConnectString = ConnectString_
        Me.Connect()
    End Sub


    Public Function GetLastDataAdapter() As IDbDataAdapter
        Return dataAdapter
    End Function
    ''' <summary>
    ''' ds_ is Nothing when sql_ is empty and an empty DataSet when the fill fails; on success it
    ''' holds one table named dataTable_.
    ''' </summary>
    Public Function GetDS(ByVal sql_ As String, ByRef ds_ As DataSet, _
                          ByRef dataTable_ As String) As Boolean
        '########################################################
        ds_ = Nothing
        If sql_ = "" Then Return False
        dataAdapter = GetNewDataAdapter()
        dataAdapter.SelectCommand = GetNewCommand(sql_)
        dataAdapter.SelectCommand.Connection = (m_Connection)
        ' A timeout of zero makes the command wait without limit.
        dataAdapter.SelectCommand.CommandTimeout = 0
        ds_ = New DataSet
        Try
            dataAdapter.Fill(ds_, dataTable_)
        Catch ex As Exception
            Call ProcessException(ex, sql_)
            Return False
        End Try

        Return True
    End Function
    Public Function GetReader(ByVal sql_ As String, ByRef reader As IDataReader) As Boolean
        '###########################################################################
        Try
            Dim cmd As IDbCommand = GetNewCommand()
            cmd.CommandText = sql_
            cmd.Connection = m_Connection
            cmd.CommandTimeout = 0
            reader = cmd.ExecuteReader()
            Return True
        Catch ex As Exception
            reader = Nothing
            Call ProcessException(ex, sql_)
            Return False
        End Try
    End Function
    Public Function ExecuteNonQuery(ByVal sql_ As String) As Boolean
        '#########################################################
        Try
            Dim cmd As IDbCommand = GetNewCommand()
            cmd.CommandText = sql_
            cmd.Connection = m_Connection
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Call ProcessException(ex, sql_)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the first column of the first row as text. No row gives Nothing, whose ToString
    ''' throws the NullReferenceException caught below, and a NULL value also becomes "", so an
    ''' empty result can mean no row, NULL or a reported failure.
    ''' </summary>
    Public Function ExecuteScalar(ByVal sql_ As String) As String
        Dim vRet As String = ""

        '########################################################
        Try
            Dim cmd As IDbCommand = GetNewCommand()
            cmd.CommandText = sql_
            cmd.Connection = m_Connection
            cmd.CommandTimeout = 0
            vRet = cmd.ExecuteScalar().ToString
            Return vRet
        Catch Ex As NullReferenceException
            Return vRet
        Catch ex As Exception
            Call ProcessException(ex, sql_)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' ds_ must already exist; rows go into the table dataTable_, which is created when absent, and
    ''' other tables are kept.
    ''' </summary>
    Public Function AddTableToDS(ByRef ds_ As DataSet, ByVal sql_ As String, _
                                 ByVal dataTable_ As String) As Boolean
        '########################################################
        If sql_ = "" Then Return False
        Try
            dataAdapter = GetNewDataAdapter()
            dataAdapter.SelectCommand = GetNewCommand(sql_)
            dataAdapter.SelectCommand.Connection = (m_Connection)
            dataAdapter.SelectCommand.CommandTimeout = 0
            dataAdapter.Fill(ds_, dataTable_)
        Catch ex As Exception
            Call ProcessException(ex, sql_)
            Return False
        End Try

        Return True
    End Function
    Public Function GetDataTable(ByVal sql_ As String, ByRef dt_ As DataTable) As Boolean
        '####################################################################################
        Try
            dt_ = New DataTable
            dataAdapter = GetNewDataAdapter()
            dataAdapter.SelectCommand = GetNewCommand(sql_)
            dataAdapter.SelectCommand.Connection = (m_Connection)
            dataAdapter.SelectCommand.CommandTimeout = 0
            dataAdapter.Fill(dt_)
            Return True
        Catch ex As Exception
            ' Unlike GetDS, a failure here leaves the table as Nothing rather than empty.
            dt_ = Nothing
            Call ProcessException(ex, sql_)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' da_ is late-bound and should be an OLE DB adapter with its SelectCommand set, such as the
    ''' one from GetLastDataAdapter, because the command builder derives the insert, update and
    ''' delete statements from it.
    ''' </summary>
    Public Function SaveChangesInTable(ByRef dt_ As DataTable, ByRef da_ As Object) As Boolean
        '#####################################################################################
        Dim cb As Object = GetNewCommandBuilder()
        Try

            cb.DataAdapter = da_
            da_.Update(dt_)
            dt_.AcceptChanges()
        Catch ex As Exception
            ProcessException(ex)
            Return False
        End Try

        Return True

    End Function
    ''' <summary>
    ''' Every helper sends failures here, so an error inside a transaction ends it: after a failed
    ''' ExecuteNonQuery, CommitTransaction returns False because the flag is already cleared.
    ''' </summary>
    Protected Sub ProcessException(ByVal ex As Exception, Optional ByVal sql_ As String = "")
        If Transaction = True Then RollBackTransaction()
        If Not ShowException Then Exit Sub
        MessageBox.Show(ex.Message + vbCrLf + ex.Source + vbCrLf + ex.StackTrace + vbCrLf + sql_)
    End Sub

End Class
