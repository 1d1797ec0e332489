/*
 * Wraps one ADO.NET connection behind a provider switch so callers can open it, run SQL into a
 * DataSet, DataTable, reader, scalar or non-query, and build parameterised insert, update and
 * delete commands. The Provider value picks the concrete classes: ACCESS uses the OleDb types and
 * every other value uses the ODBC types, while ORACLE and MYSQL change only the SQL text produced.
 * Connect must run first, because it creates the connection object that every other method reads.
 * BeginTransaction and CommitTransaction or RollBackTransaction bracket work that each command
 * method joins while the transaction flag is set. Errors are not thrown to the caller: methods
 * pass them to ProcessException, which rolls back an open transaction and shows a message box, and
 * then return false, null or an empty string.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace DBE
{
	public class CUniAdo
	{
		/// <summary>
		/// Only ACCESS selects different ADO.NET classes; ORACLE changes parameter markers in the
		/// command builders and MYSQL changes the identity query, while OLEDB and SQLSERVER fall
		/// through to the ODBC defaults everywhere.
		/// </summary>
		public enum enProvider:byte {OLEDB,ODBC,ORACLE,SQLSERVER,ACCESS,MYSQL};

		/// <summary>
		/// Same value the Provider property reads and writes; set it before the first Connect,
		/// since the connection object is built once and its type follows the provider in effect
		/// then.
		/// </summary>
		public CUniAdo.enProvider m_Provider;

		/// <summary>
		/// Created on the first Connect and kept for the life of the instance; every command,
		/// adapter and transaction in this class is bound to it.
		/// </summary>
		private System.Data.IDbConnection m_Connection = null;
		/// <summary>
		/// Holds the adapter created by the most recent GetDS, AddTableToDS or GetDataTable call,
		/// replaced on each call; GetLastDataAdapter and the three-argument GetDataTable hand it
		/// out for a later SaveChangesInTable.
		/// </summary>
		private IDbDataAdapter dataAdapter = null;
		/// <summary>
		/// Meaningful only while bIsTransaction is true; the command methods attach it to each
		/// command they build in that state.
		/// </summary>
		private System.Data.IDbTransaction m_Trans;
		protected string m_ConnectString;
		/// <summary>
		/// Set by BeginTransaction and cleared by commit or rollback; every command method checks
		/// it to decide whether to attach m_Trans, and ProcessException checks it to roll back on
		/// error.
		/// </summary>
		protected bool bIsTransaction;


		public CUniAdo.enProvider Provider
		{
			get{return m_Provider;}
			set{m_Provider = value;}
		}

		protected bool Transaction
		{
			get{return bIsTransaction;}
			set{bIsTransaction = value;}
		}

		public string ConnectString
		{
			get{return m_ConnectString;}
			set{m_ConnectString = value;}
		}



		/// <summary>
		/// The connection string stays unset here, so ConnectString must be assigned before Connect
		/// can open anything.
		/// </summary>
		public CUniAdo(enProvider DBProvider)
		{
			this.Provider = DBProvider;
		}

		public CUniAdo(enProvider DBProvider, string ConnectString_)
		{
			this.Provider = DBProvider;
			this.m_ConnectString = ConnectString_;
		}


		#region -Transaction-

		/// <summary>
		/// Needs an open connection from Connect; a second call while a transaction is already open
		/// returns false and leaves the first transaction in place.
		/// </summary>
		public bool BeginTransaction()
		{
			if(Transaction) return false;
			try
			{
				// If starting the transaction throws, the flag stays false, so later commands run
				// without a transaction.
				this.m_Trans = m_Connection.BeginTransaction();
				this.Transaction = true;
			}
			catch(Exception ex)
			{
				this.ProcessException(ex, "");
				return false;
			}
			return true;
		}

		/// <summary>
		/// Returns false without doing anything when no transaction is open.
		/// </summary>
		public bool CommitTransaction()
		{
			if(!Transaction) return false;
			try
			{
				this.m_Trans.Commit();
			}
			catch(Exception ex)
			{
				// The flag is still set here, so ProcessException first tries a rollback through
				// RollBackTransaction before the flag is cleared below.
				this.ProcessException(ex, "");
				this.Transaction = false;
				return false;
			}
			this.Transaction = false;
			return true;
		}

		/// <summary>
		/// Returns false without doing anything when no transaction is open; on success or failure
		/// the flag ends up cleared.
		/// </summary>
		public bool RollBackTransaction()
		{
			if(!this.Transaction) return false;
			try
			{
				this.m_Trans.Rollback();
			}
			catch(Exception ex)
			{
				// Clearing the flag before ProcessException matters: ProcessException rolls back
				// while the flag is set, so with these two lines swapped a failing rollback would
				// call itself again without end.
				this.Transaction = false;
				this.ProcessException(ex, "");
				return false;
			}
			this.Transaction = false;
			return true;
		}

		#endregion


		#region -Connection-

		/// <summary>
		/// Returns true if the connection is already open, false for an empty connection string or
		/// a failed open; an already-created connection object is reused rather than rebuilt.
		/// </summary>
		public bool Connect()
		{
			switch (Provider)
			{
				case enProvider.ODBC:
					if(m_Connection == null)
						m_Connection = new System.Data.Odbc.OdbcConnection(ConnectString);
					break;
				case enProvider.ACCESS:
					if(m_Connection == null)
						m_Connection = new System.Data.OleDb.OleDbConnection(ConnectString);
					break;					
				default:
					if(m_Connection == null)
						m_Connection = new System.Data.Odbc.OdbcConnection(ConnectString);
					break;
			}
  
			// An open connection is returned as is, without applying a changed ConnectString.
			if(m_Connection.State==System.Data.ConnectionState.Open)
			{
				return true;
			}
			else
			{
				// Only the empty string is refused here; the string is copied onto the connection
				// on each open attempt, so changing ConnectString between a close and the next
				// Connect takes effect.
				if(this.m_ConnectString == "")
                    return false;
                try
				{
					m_Connection.ConnectionString = m_ConnectString;
					m_Connection.Open();
					return true;
				}
				catch(Exception ex)
				{
					ProcessException(ex, "Connect");
					return false;
				}
			}

		}

		public string GetIdentitySelect()
		{
			string retString ="";

			switch (Provider)
			{
				case enProvider.ODBC:
					retString = "SELECT @@Identity";
					break;
				case enProvider.ACCESS:
					retString = "SELECT @@Identity";
					break;					
				case enProvider.MYSQL:
					retString = "SELECT LAST_INSERT_ID()";
					break;					
				case enProvider.ORACLE:
					// ORACLE gets an empty string, so a caller must check for it before running
					// the result as a query.
					retString = "";
					break;
				default:
					retString = "SELECT @@Identity";
					break;
			}
			return retString;
		}

		/// <summary>
		/// Closes only an open connection; the connection object itself is kept, so a later Connect
		/// opens it again.
		/// </summary>
		public bool DisConnect()
		{
			try
			{
                if (m_Connection.State == System.Data.ConnectionState.Open)
                    m_Connection.Close();
			}
			catch(Exception ex)
			{
				ProcessException(ex,"Disconnect");
				return false;
			}
			return true;
		}

		public System.Data.IDbConnection Connection()
		{
			return this.m_Connection;
		}

		/// <summary>
		/// Returns whichever adapter the last fill call created, or null before any fill.
		/// </summary>
		public IDbDataAdapter GetLastDataAdapter()
		{
			return dataAdapter;
		}


		#endregion -Connection-


		#region -DataSet operations-

		/// <summary>
		/// Fills a new DataSet with one table named dataTable_; an empty sql_ returns false and
		/// leaves ds_ null, while a failed fill returns false with an empty DataSet.
		/// </summary>
		public bool GetDS(string sql_, out DataSet ds_, string dataTable_)
		{
			ds_ = null;
			if(sql_ == "") return false;
			ds_ = new DataSet();
			try
			{
				switch (Provider)
				{
					case enProvider.ODBC:
						System.Data.Odbc.OdbcDataAdapter dataAdapterOdbc = new System.Data.Odbc.OdbcDataAdapter(sql_, (System.Data.Odbc.OdbcConnection)m_Connection);
						dataAdapter = dataAdapterOdbc;
						// Joins the select to the open transaction so the read runs inside it; the
						// same step recurs in every fill and command method below.
						if(Transaction) dataAdapter.SelectCommand.Transaction = m_Trans;
						dataAdapterOdbc.Fill(ds_,dataTable_);
						break;
					case enProvider.ACCESS:
						System.Data.OleDb.OleDbDataAdapter dataAdapterAccess = new System.Data.OleDb.OleDbDataAdapter(sql_, (System.Data.OleDb.OleDbConnection)m_Connection);
						dataAdapter = dataAdapterAccess;
						if(Transaction) dataAdapter.SelectCommand.Transaction = m_Trans;
						dataAdapterAccess.Fill(ds_,dataTable_);
						break;
					default:
						System.Data.Odbc.OdbcDataAdapter dataAdapterOdbc1 = new System.Data.Odbc.OdbcDataAdapter(sql_, (System.Data.Odbc.OdbcConnection)m_Connection);
						dataAdapter = dataAdapterOdbc1;
						if(Transaction) dataAdapter.SelectCommand.Transaction = m_Trans;
						dataAdapterOdbc1.Fill(ds_,dataTable_);
						break;
				}
				return true;
			}
			catch(Exception ex)
			{
				this.ProcessException(ex, sql_);
				return false;
			}
	
		}

		#endregion -DataSet operations-


		#region -Reader Operations-

		/// <summary>
		/// On success the reader is returned open and the caller owns it; on failure reader is null
		/// and false is returned.
		/// </summary>
		public bool GetReader(string sql_, out IDataReader reader)
		{
			try
			{
				IDbCommand cmd;
				switch (Provider)
				{
					case enProvider.ODBC:
						cmd = new System.Data.Odbc.OdbcCommand(sql_, (m_Connection as System.Data.Odbc.OdbcConnection));
						if(Transaction)
							cmd.Transaction = m_Trans as System.Data.Odbc.OdbcTransaction;
						break;
					case enProvider.ACCESS:
						cmd = new System.Data.OleDb.OleDbCommand(sql_, (m_Connection as System.Data.OleDb.OleDbConnection));
						if(Transaction)
							cmd.Transaction = m_Trans as System.Data.OleDb.OleDbTransaction;
						break;						
					default:
						cmd = new System.Data.Odbc.OdbcCommand(sql_, (m_Connection as System.Data.Odbc.OdbcConnection));
						if(Transaction)
							cmd.Transaction = m_Trans as System.Data.Odbc.OdbcTransaction;
						break;
				}

				// Runs on the connection opened by Connect; with no open connection this throws
				// and ends in the catch below.
				reader = cmd.ExecuteReader();
				return true;
			}
			catch(Exception ex)
			{
				reader = null;
				ProcessException(ex,sql_);
				return false;
			}
		}

		#endregion -Reader Operations-


		#region -Non Query Operations-

		/// <summary>
		/// Returns true when the statement ran, without the affected row count; any failure is
		/// reported and gives false.
		/// </summary>
		public bool ExecuteNonQuery(string sql_)
		{
			try
			{
				System.Data.IDbCommand cmd;
				switch (Provider)
				{
					case enProvider.ODBC:
						cmd = new System.Data.Odbc.OdbcCommand(sql_, (m_Connection as System.Data.Odbc.OdbcConnection));
						if(Transaction==true)
							cmd.Transaction = m_Trans as System.Data.Odbc.OdbcTransaction;
						break;
					case enProvider.ACCESS:
						cmd = new System.Data.OleDb.OleDbCommand(sql_, (m_Connection as System.Data.OleDb.OleDbConnection));
						if(Transaction==true)
							cmd.Transaction = m_Trans as System.Data.OleDb.OleDbTransaction;
						break;
					default:
						cmd = new System.Data.Odbc.OdbcCommand(sql_, (m_Connection as System.Data.Odbc.OdbcConnection));
						if(Transaction==true)
							cmd.Transaction = m_Trans as System.Data.Odbc.OdbcTransaction;
						break;
				}

				cmd.ExecuteNonQuery();
				return true;
			}
			catch(Exception ex)
			{
				this.ProcessException(ex, sql_);
				return false;
			}
		}

		#endregion -Non Query Operations-


		#region -Scalar Query Operations-

		/// <summary>
		/// Returns the first column of the first row as text, so numbers come back in their
		/// ToString form, for example 42 as "42".
		/// </summary>
		public string ExecuteScalar(string sql_)
		{
			try
			{
				IDbCommand cmd;
				switch (Provider)
				{
					case enProvider.ODBC:
						cmd = new System.Data.Odbc.OdbcCommand(sql_, m_Connection as System.Data.Odbc.OdbcConnection);
						if(Transaction)
							cmd.Transaction = m_Trans as System.Data.Odbc.OdbcTransaction;
						break;
					case enProvider.ACCESS:
						cmd = new System.Data.OleDb.OleDbCommand(sql_, m_Connection as System.Data.OleDb.OleDbConnection);
                        if (Transaction)
							cmd.Transaction = m_Trans as System.Data.OleDb.OleDbTransaction;
						break;
					default:
						cmd = new System.Data.Odbc.OdbcCommand(sql_, m_Connection as System.Data.Odbc.OdbcConnection);
						if(Transaction)
							cmd.Transaction = m_Trans as System.Data.Odbc.OdbcTransaction;
						break;
				}

				// A missing row gives null and a NULL value gives DBNull, whose ToString is empty,
				// so an empty result can mean no row, a NULL value or a failed query.
				object obj = cmd.ExecuteScalar();
				if (obj != null)
                    return obj.ToString();
				else
                    return "";

			}
			catch(Exception ex)
			{
				ProcessException(ex,sql_);
				return "";
			}
		}

		#endregion

        #region -Table operations-

		//Добавляет таблицу с именем dataTable_, сформированную в sql_,  в переданный по ссылке DataSet ds_		
		public bool AddTableToDS(ref DataSet ds_, string sql_, string dataTable_)
		{
			// ds_ must already exist; the new table is added to it, or rows are merged into a
			// table of the same name already there, and the adapter is kept for a later save.
			if(sql_ == "") return false;
			try
			{
				switch (Provider)
				{
					case enProvider.ODBC:
						System.Data.Odbc.OdbcDataAdapter dataAdapterOdbc = new System.Data.Odbc.OdbcDataAdapter(sql_, (System.Data.Odbc.OdbcConnection)m_Connection);
						dataAdapter = dataAdapterOdbc;
						if(Transaction) dataAdapter.SelectCommand.Transaction = m_Trans;
						dataAdapterOdbc.Fill(ds_,dataTable_);
						break;
					case enProvider.ACCESS:
						System.Data.OleDb.OleDbDataAdapter dataAdapterAccess = new System.Data.OleDb.OleDbDataAdapter(sql_, (System.Data.OleDb.OleDbConnection)m_Connection);
						dataAdapter = dataAdapterAccess;
						if(Transaction) dataAdapter.SelectCommand.Transaction = m_Trans;
						dataAdapterAccess.Fill(ds_,dataTable_);
						break;
					default:
						System.Data.Odbc.OdbcDataAdapter dataAdapterOdbc1 = new System.Data.Odbc.OdbcDataAdapter(sql_, (System.Data.Odbc.OdbcConnection)m_Connection);
						dataAdapter = dataAdapterOdbc1;
						if(Transaction) dataAdapter.SelectCommand.Transaction = m_Trans;
						dataAdapterOdbc1.Fill(ds_,dataTable_);
						break;

				}
				return true;
			}
			catch(Exception ex)
			{
				ProcessException(ex, sql_);
				return false;
			}
		}

		/// <summary>
		/// Delegates to the two-argument overload and then hands back the adapter that call stored,
		/// so the caller can pass dt_ and da_ to SaveChangesInTable.
		/// </summary>
		public bool GetDataTable(string sql_, out DataTable dt_, out IDbDataAdapter da_)
		{
			bool retVal = this.GetDataTable(sql_, out dt_);
            // The adapter is assigned before Fill runs, so even after a failed fill this can be
            // the new adapter rather than an older one.
            da_ = dataAdapter;
			return retVal;
		}
 

		//Получает таблицу dt_, сформированную в sql_
		public bool GetDataTable(string sql_, out DataTable dt_)
		{
			// Always returns a new table, empty when the fill fails, so callers must check the
			// return value rather than null.
			dt_ = new DataTable();
			try
			{
				switch (Provider)
				{
					case enProvider.ODBC:
						System.Data.Odbc.OdbcDataAdapter dataAdapterOdbc = new System.Data.Odbc.OdbcDataAdapter(sql_, (System.Data.Odbc.OdbcConnection)m_Connection);
						dataAdapter = dataAdapterOdbc;
						if(Transaction) dataAdapter.SelectCommand.Transaction = m_Trans;
						dataAdapterOdbc.Fill(dt_);
						break;
					case enProvider.ACCESS:
						System.Data.OleDb.OleDbDataAdapter dataAdapterAccess = new System.Data.OleDb.OleDbDataAdapter(sql_, (System.Data.OleDb.OleDbConnection)m_Connection);
						dataAdapter = dataAdapterAccess;
						if(Transaction) dataAdapter.SelectCommand.Transaction = m_Trans;
						dataAdapterAccess.Fill(dt_);
						break;
					default:
						System.Data.Odbc.OdbcDataAdapter dataAdapterOdbc1 = new System.Data.Odbc.OdbcDataAdapter(sql_, (System.Data.Odbc.OdbcConnection)m_Connection);
						dataAdapter = dataAdapterOdbc1;
						if(Transaction) dataAdapter.SelectCommand.Transaction = m_Trans;
						dataAdapterOdbc1.Fill(dt_);
						break;
				}
				return true;
			}
			catch(Exception ex)
			{
				ProcessException(ex, sql_);
				return false;
			}
		}

		/// <summary>
		/// Writes the inserted, changed and deleted rows of dt_ back through da_, which must be the
		/// adapter type for the current Provider, as returned by GetDataTable.
		/// </summary>
		public bool SaveChangesInTable(DataTable dt_, IDbDataAdapter da_)
		{
			// The generated commands take the transaction of the select command.
			if(Transaction && da_.SelectCommand != null)
				da_.SelectCommand.Transaction = m_Trans;
			try
			{
				switch (Provider)
				{
					case enProvider.ODBC:
						System.Data.Odbc.OdbcDataAdapter dataAdapterOdbc = da_ as System.Data.Odbc.OdbcDataAdapter;
						// The builder is never read, but creating it attaches it to the adapter,
						// which then derives the insert, update and delete commands from its
						// select command during Update.
						System.Data.Odbc.OdbcCommandBuilder odbcBuilder = new System.Data.Odbc.OdbcCommandBuilder(dataAdapterOdbc);
						dataAdapterOdbc.Update(dt_);
						break;
					case enProvider.ACCESS:
						System.Data.OleDb.OleDbDataAdapter dataAdapterAccess = da_ as System.Data.OleDb.OleDbDataAdapter;
						System.Data.OleDb.OleDbCommandBuilder accessBuilder = new System.Data.OleDb.OleDbCommandBuilder(dataAdapterAccess);
						dataAdapterAccess.Update(dt_);
						break;
					default:
						System.Data.Odbc.OdbcDataAdapter dataAdapterOdbc1 = da_ as System.Data.Odbc.OdbcDataAdapter;
						System.Data.Odbc.OdbcCommandBuilder odbcBuilder1 = new System.Data.Odbc.OdbcCommandBuilder(dataAdapterOdbc1);
						dataAdapterOdbc1.Update(dt_);
						break;
				}
				// Runs only after Update succeeds, marking all rows unchanged so a later save does
				// not send them again; on failure the rows keep their pending state.
				dt_.AcceptChanges();

				return true;
			}
			catch(Exception ex)
			{
				ProcessException(ex,"SaveChanges");
				return false;
			}
		}

		#endregion -Table operations-


		#region -Exception process-

		/// <summary>
		/// The sql argument is only context for the message, for example the statement text or a
		/// label such as "Connect".
		/// </summary>
		protected void ProcessException(System.Exception ex, string sql)
		{
			// Any error inside a transaction ends it: the whole transaction is rolled back before
			// the message is shown.
			if(Transaction)
				RollBackTransaction();
			// Shows a modal dialog, so this class expects to run on a Windows Forms user interface
			// thread.
			System.Windows.Forms.MessageBox.Show(ex.Message + "\r\n" + ex.Source + "\r\n"+ sql);
		}

		#endregion -Exception process-


		#region -Command operation-

		//возвращает комманд
		public System.Data.IDbCommand GetDataCommand()
		{
			// Returns an empty command with no connection; ACCESS gets an OleDb command and every
			// other provider an ODBC one.
			switch (Provider)
			{
				case enProvider.ODBC:
					return new System.Data.Odbc.OdbcCommand();
				case enProvider.ACCESS:
					return new System.Data.OleDb.OleDbCommand();
				default:
					return new System.Data.Odbc.OdbcCommand();
			}
		}
        
		//возвращает параметр
		public System.Data.IDbDataParameter GetDataParameter()
		{
			switch (Provider)
			{
				case enProvider.ODBC:
					return new System.Data.Odbc.OdbcParameter();
				case enProvider.ACCESS:
					return new System.Data.OleDb.OleDbParameter();
				default:
					return new System.Data.Odbc.OdbcParameter();
			}
		}

		/// <summary>
		/// Same provider split as the plain overload, with the parameter type taken from the
		/// column: DbType for ODBC and the defaults, OleDbType for ACCESS.
		/// </summary>
		public System.Data.IDbDataParameter GetDataParameter(System.Data.DataColumn col)
		{
			switch (Provider)
			{
				case enProvider.ODBC:
					System.Data.Odbc.OdbcParameter odbcPar = new System.Data.Odbc.OdbcParameter();
					odbcPar.DbType = this.GetDBTypeFormColumnType(col);
					return odbcPar;
				case enProvider.ACCESS:
					System.Data.OleDb.OleDbParameter accessPar = new System.Data.OleDb.OleDbParameter();
					accessPar.OleDbType = this.GetOleDBTypeFormColumnType(col);
					return accessPar;
				default:
					System.Data.Odbc.OdbcParameter odbcDefPar = new System.Data.Odbc.OdbcParameter();
					odbcDefPar.DbType = this.GetDBTypeFormColumnType(col);
					return odbcDefPar;
			}
		}

		//создает запрос на добавление данных. В cmdText_ должны быть ключи <0> для колонок и <1> для параметров.
		public System.Data.IDbCommand CreateInsertDataCommand(string cmdText_, params string[] list_)
		{
			// Fills a template, for example "INSERT INTO T (<0>) VALUES (<1>)" with A and B
			// becomes "INSERT INTO T (A,B) VALUES (?,?)", or VALUES (:A,:B) for ORACLE.
			System.Data.IDbDataParameter par;
			string colCntrlStr = "", parCntrlStr = "";
			
			IDbCommand cmd = this.GetDataCommand();
			// Parameters are added in list order because ODBC and OleDb bind "?" markers by
			// position, so their order must match the column order.
			for(int i=0; i<list_.Length; i++)
			{
				if(colCntrlStr.Length > 0) colCntrlStr +=",";
				if(parCntrlStr.Length > 0) parCntrlStr +=",";
				switch (Provider)
				{
					case enProvider.ODBC:
						par = GetDataParameter();
						colCntrlStr += list_[i];
						parCntrlStr += "?";
						break;
					case enProvider.ACCESS:
						par = GetDataParameter();
						colCntrlStr += list_[i];
						parCntrlStr += "?";						
						break;
					case enProvider.ORACLE:
						par = GetDataParameter();
						colCntrlStr += list_[i];
						parCntrlStr += ":" + list_[i];
						break;
					default:
						par = new System.Data.Odbc.OdbcParameter();
						colCntrlStr += list_[i];
						parCntrlStr += "?";
						break;
				}
				// SourceColumn ties each parameter to the DataRow column of the same name when the
				// command is used by a data adapter.
				par.ParameterName = list_[i];
				par.SourceColumn = list_[i];
				cmd.Parameters.Add(par);
			}
			
			// Every occurrence of each key is replaced; a template without a key is left unchanged
			// there.
			cmdText_ = cmdText_.Replace("<0>", colCntrlStr);
			cmdText_ = cmdText_.Replace("<1>", parCntrlStr);
			cmd.CommandText = cmdText_;
			cmd.Connection = this.Connection();
			return cmd;
		}

		//создает запрос на изменение данных. В cmdText_ должны быть ключи <0> для колонок и <1> для условия по первичному ключу.
		public System.Data.IDbCommand CreateUpdateDataCommand(string cmdText_, string PrimaryKey_, params string[] list_)
		{
			// Fills a template, for example "UPDATE T SET <0> WHERE <1>" with A, B and key ID
			// becomes "UPDATE T SET A = ? , B = ? WHERE ID = ?".
			System.Data.IDbDataParameter par;
			string setString = "";
			IDbCommand cmd = this.GetDataCommand();
			
			for(int i=0; i<list_.Length; i++)
			{
				switch (Provider)
				{
					case enProvider.ODBC:
						if(setString.Length > 0) setString += " , ";
						setString += list_[i] + " = ?";
						par = GetDataParameter();
						break;
					case enProvider.ACCESS:
						if(setString.Length > 0) setString += " , ";
						setString += list_[i] + " = ?";
						par = GetDataParameter();
						break;
					case enProvider.ORACLE:
						if(setString.Length > 0) setString += ",";
						setString += list_[i] + " = :" + list_[i];
						par = GetDataParameter();
						break;
					default:
						if(setString.Length > 0) setString += " , ";
						setString += list_[i] + " = ?";
						par = GetDataParameter();
						break;
				}
				par.ParameterName = list_[i];
				par.SourceColumn = list_[i];
				cmd.Parameters.Add(par);
			}
			
			// The key parameter is added after all set parameters to match the position of the
			// last "?" in the finished text.
			par = GetDataParameter();
			par.ParameterName = PrimaryKey_;
			par.SourceColumn = PrimaryKey_;
			cmd.Parameters.Add(par);
			cmdText_ = cmdText_.Replace("<0>", setString);

			// Done separately from <0> because the key condition has its own marker form per
			// provider, :ID for ORACLE and ? for the rest.
			switch (Provider)
			{
				case enProvider.ODBC:
					cmdText_ = cmdText_.Replace("<1>", PrimaryKey_ + " = ?");
					break;
				case enProvider.ORACLE:
					cmdText_ = cmdText_.Replace("<1>", PrimaryKey_ + " = :" + PrimaryKey_);
					break;
				case enProvider.ACCESS:
					cmdText_ = cmdText_.Replace("<1>", PrimaryKey_ + " = ?");
					break;
				default:
					cmdText_ = cmdText_.Replace("<1>", PrimaryKey_ + " = ?");
					break;
			}

			cmd.CommandText = cmdText_;
			cmd.Connection = this.Connection();
			return cmd;
		}

		//создает запрос на удаление данных. В cmdText_ должен быть ключ <0> для условия по первичному ключу.
		public System.Data.IDbCommand CreateDeleteDataCommand(string cmdText_, string PrimaryKey_)
		{
			// Fills a template, for example "DELETE FROM T WHERE <0>" with key ID becomes "DELETE
			// FROM T WHERE ID = ?", with a single key parameter.
			System.Data.IDbDataParameter par;
			string whereString = "";
			IDbCommand cmd = this.GetDataCommand();

			switch (Provider)
			{
				case enProvider.ODBC:
					whereString = PrimaryKey_ + " = ?";
					break;
				case enProvider.ACCESS:
					whereString = PrimaryKey_ + " = ?";
					break;
				case enProvider.ORACLE:
					whereString = PrimaryKey_ + " = :" + PrimaryKey_;
					break;
				default:
					whereString = PrimaryKey_ + " = ?";
					break;
			}

			par = GetDataParameter();
			par.ParameterName = PrimaryKey_;
			par.SourceColumn = PrimaryKey_;
			cmd.Parameters.Add(par);
			cmdText_ = cmdText_.Replace("<0>", whereString);
			
			cmd.CommandText = cmdText_;
			cmd.Connection = this.Connection();
			return cmd;
		}

		#endregion -Command operation-


		/// <summary>
		/// Builds a complete INSERT for tableName from the columns of dt, typing each parameter
		/// from its DataColumn and leaving the primary key out of the column list.
		/// </summary>
		public System.Data.IDbCommand CreateInsCommand(System.Data.DataTable dt, string tableName, string primaryKey_, string[] list_)
		{
			System.Data.DataColumn col = new System.Data.DataColumn(); 
			System.Data.IDbDataParameter par;
			string colCntrlStr = "", parCntrlStr = "";
			
			IDbCommand cmd = this.GetDataCommand();

			// Upper-casing makes the key comparisons below case-insensitive, so a key of "id" also
			// skips a column named "ID".
			primaryKey_ = primaryKey_.ToUpper();

			// A null list or a list holding only an empty string means all columns of dt are used.
			bool isBuildAllcol = false;
			if(list_ == null)
			{
				isBuildAllcol = true;
				list_ = new string[dt.Columns.Count];
			}
				else if(list_.Length == 1 && list_[0] == "")
				{
					isBuildAllcol = true;
				}

			int size = 0;
			// The array is sized to all columns but only the first size entries are filled, since
			// the key is skipped; the loop below stops at size.
			if(isBuildAllcol)
			{
				list_ = new string[dt.Columns.Count];
				foreach(System.Data.DataColumn c in dt.Columns)
				{
					if(c.ColumnName.ToUpper() != primaryKey_)
					{
						list_[size] = c.ColumnName;
						size ++;
					}
				}
			}
			else
				size = list_.Length;

			// An explicit list that names the key still leaves it out, through the check below.
			for(int i = 0; i < size; i ++)
			{
				if(list_[i].ToUpper() == primaryKey_)
					continue;
				if(colCntrlStr.Length > 0) colCntrlStr +=",";
				if(parCntrlStr.Length > 0) parCntrlStr +=",";
				try
				{
					col = dt.Columns[list_[i]];
				}
				catch(Exception ex)
				{
					this.ProcessException(ex, col.ToString());
					return null;
				}

				switch (Provider)
				{
					case enProvider.ODBC:
						par = GetDataParameter(col);
						// Column names are bracketed for ODBC and ACCESS but written bare for
						// ORACLE and the other providers.
						colCntrlStr += "[" + list_[i] + "]";
						parCntrlStr += "?";
						break;
					case enProvider.ACCESS:
						par = GetDataParameter(col);
						colCntrlStr += "[" + list_[i] + "]";
						parCntrlStr += "?";						
						break;
					case enProvider.ORACLE:
						par = GetDataParameter(col);
						colCntrlStr += list_[i];
						parCntrlStr += ":" + list_[i];
						break;
					default:
						par = new System.Data.Odbc.OdbcParameter();
						colCntrlStr += list_[i];
						parCntrlStr += "?";
						break;
				}
				par.ParameterName = list_[i];
				par.SourceColumn = list_[i];
				cmd.Parameters.Add(par);
			}
			
			// For columns ID, Name and Date with key ID this gives "INSERT INTO T ( [Name],[Date])
			// VALUES ( ?,? )" under ODBC.
			cmd.CommandText = "INSERT INTO " + tableName + " ( "
				+ colCntrlStr
				+ ") VALUES ( " + parCntrlStr + " )";
			cmd.Connection = this.Connection();
			return cmd;
		}

		/// <summary>
		/// Builds a complete UPDATE for tableName that sets the listed columns, or all of dt's
		/// columns, and matches rows on PrimaryKey_, with the key parameter last.
		/// </summary>
		public System.Data.IDbCommand CreateUpdCommand(System.Data.DataTable dt, string tableName, string PrimaryKey_, params string[] list_)
		{
			System.Data.DataColumn col = new System.Data.DataColumn(); 
			System.Data.IDbDataParameter par = null;
			string setString = "";
			IDbCommand cmd = this.GetDataCommand();
			bool isBuildAllcol = false;
			if(list_ == null)
			{
				isBuildAllcol = true;
				list_ = new string[dt.Columns.Count];
			}
				else if(list_.Length == 1 && list_[0] == "")
				{
					isBuildAllcol = true;
				}

			int size = 0;
			if(isBuildAllcol)
			{
				list_ = new string[dt.Columns.Count];
				foreach(System.Data.DataColumn c in dt.Columns)
				{
					list_[size] = c.ColumnName;
					size ++;
				}
			}
			else
				size = list_.Length;
			// When all columns are used, list_ has exactly size entries, so looping to its length
			// covers the same names.
			for(int i = 0; i < list_.Length; i ++)
			{
				// Only an exact-case match of the key name is skipped here.
				if(PrimaryKey_ == list_[i])
					continue;
				try
				{
					col = dt.Columns[list_[i].ToString()];
				}
				catch(Exception ex)
				{
					this.ProcessException(ex, col.ToString());
					return null;
				}

				switch (Provider)
				{
					case enProvider.ODBC:
						if(setString.Length > 0) setString += " , ";
						setString += "[" + list_[i] + "] = ?";
						par = GetDataParameter(col);
						break;
					case enProvider.ACCESS:
						if(setString.Length > 0) setString += " , ";
						setString += "[" + list_[i] + "] = ?";
						par = GetDataParameter(col);
						break;
					case enProvider.ORACLE:
						if(setString.Length > 0) setString += ",";
						setString += list_[i] + " = :" + list_[i];
						par = GetDataParameter(col);
						break;
					default:
						if(setString.Length > 0) setString += " , ";
						setString += list_[i] + " = ?";
						par = GetDataParameter(col);
						break;
				}
				par.ParameterName = list_[i];
				par.SourceColumn = list_[i];
				cmd.Parameters.Add(par);
			}

			// If building the key parameter throws, two dialogs are shown and null is returned, so
			// callers must check for null.
			try
			{
				par = GetDataParameter(dt.Columns[PrimaryKey_]);
			}
			catch(Exception ex)
			{
				System.Windows.Forms.MessageBox.Show("Update command, Error by Primary key: " + PrimaryKey_);
				this.ProcessException(ex, col.ToString());
				return null;
			}
			par.ParameterName = PrimaryKey_;
			par.SourceColumn = PrimaryKey_;
			cmd.Parameters.Add(par);

			string condition = "";

			// The key name is written bare in the condition, while set columns are bracketed for
			// ODBC and ACCESS.
			switch (Provider)
			{
				case enProvider.ODBC:
					condition = PrimaryKey_ + " = ?";
					break;
				case enProvider.ACCESS:
					condition = PrimaryKey_ + " = ?";
					break;
				case enProvider.ORACLE:
					condition = PrimaryKey_ + " = :" + PrimaryKey_;
					break;
				default:
					condition = PrimaryKey_ + " = ?";
					break;
			}

			// For columns ID and Name with key ID this gives "UPDATE T SET [Name] = ? WHERE ID =
			// ?" under ODBC, binding Name first and ID second.
			cmd.CommandText = "UPDATE " + tableName + " SET " + setString + " WHERE " + condition;
			cmd.Connection = this.Connection();
			return cmd;
		}

		/// <summary>
		/// Builds a DELETE for tableName with one typed parameter for PrimaryKey_, taken from that
		/// column of dt.
		/// </summary>
		public System.Data.IDbCommand CreateDelCommand(System.Data.DataTable dt, string tableName, string PrimaryKey_)
		{
			System.Data.DataColumn col = new System.Data.DataColumn(); 
			IDbCommand cmd = this.GetDataCommand();
			try
			{
				col = dt.Columns[PrimaryKey_];
			}
			catch(Exception ex)
			{
				this.ProcessException(ex, col.ToString());
				return null;
			}

			string whereString = "";
			System.Data.IDbDataParameter par;
			switch (Provider)
			{
				// The other providers go through ODBC too, with the key bound to the one "?".
				case enProvider.ODBC:
				default:
					par = GetDataParameter(col);
					par.ParameterName = PrimaryKey_;
					par.SourceColumn = PrimaryKey_;
					par.DbType = this.GetDBTypeFormColumnType(col);
					cmd.Parameters.Add(par);
					whereString = PrimaryKey_ + " = ?";
					break;
				case enProvider.ACCESS:
                    // Cast to OleDbParameter so the OleDb-specific type can be set;
                    // GetDataParameter returns that class when Provider is ACCESS.
                    System.Data.OleDb.OleDbParameter accessPar = (System.Data.OleDb.OleDbParameter)GetDataParameter(col);
					accessPar.ParameterName = PrimaryKey_;
					accessPar.SourceColumn = PrimaryKey_;
					accessPar.OleDbType = this.GetOleDBTypeFormColumnType(col);
					cmd.Parameters.Add(accessPar);
					whereString = PrimaryKey_ + " = ?";
					break;
				case enProvider.ORACLE:
					par = GetDataParameter(col);
					par.ParameterName = PrimaryKey_;
					par.SourceColumn = PrimaryKey_;
					par.DbType = this.GetDBTypeFormColumnType(col);
					cmd.Parameters.Add(par);
					whereString = PrimaryKey_ + " = :" + PrimaryKey_;
					break;
			}

			// For key ID this gives "DELETE FROM T WHERE ID = ?" for every provider except ORACLE,
			// which gives "ID = :ID".
			cmd.CommandText = "DELETE FROM " + tableName + " WHERE " + whereString;
			cmd.Connection = this.Connection();
			return cmd;
		}



		/// <summary>
		/// Maps a column's .NET type to a DbType only when Provider is ODBC; every other provider,
		/// and any type not listed, gets String.
		/// </summary>
		public System.Data.DbType GetDBTypeFormColumnType(System.Data.DataColumn col)
		{
			switch(Provider)
			{
				case enProvider.ODBC:
				// Exact type matches are needed, so for example an Int32 column gives Int32 while
				// a UInt32 column falls to String.
				if(col.DataType == System.Type.GetType("System.String"))  
				{return System.Data.DbType.String;}
				else if(col.DataType == System.Type.GetType("System.DateTime"))  
				{return System.Data.DbType.DateTime;}
				else if(col.DataType == System.Type.GetType("System.Int32"))  
				{return System.Data.DbType.Int32;}
				else if(col.DataType == System.Type.GetType("System.Int16"))  
				{return System.Data.DbType.Int16;}
				else if(col.DataType == System.Type.GetType("System.Int64"))  
				{return System.Data.DbType.Int64;}
				else if(col.DataType == System.Type.GetType("System.Boolean"))  
				{return System.Data.DbType.Boolean;}
				else if(col.DataType == System.Type.GetType("System.Byte"))  
				{return System.Data.DbType.Byte;}
				else if(col.DataType == System.Type.GetType("System.Double"))  
				{return System.Data.DbType.Double;}
				else if(col.DataType == System.Type.GetType("System.Single"))  
				{return System.Data.DbType.Single;}
				else if(col.DataType == System.Type.GetType("System.Decimal")) 
				{return System.Data.DbType.Decimal;}
				else
				{return System.Data.DbType.String;}
				// Providers that reach ODBC by default, such as MYSQL, also land here, so their
				// parameters are typed as String.
				default:
				{return System.Data.DbType.String;}
			}
		}
 

		/// <summary>
		/// Maps a column's .NET type to an OleDbType only when Provider is ACCESS; other providers,
		/// and any type not listed, get VarChar.
		/// </summary>
		public System.Data.OleDb.OleDbType GetOleDBTypeFormColumnType(System.Data.DataColumn col)
		{
			switch(Provider)
			{
				case enProvider.ACCESS:
					// Examples of the mapping: DateTime gives Date, Byte gives TinyInt and String
					// gives VarChar.
					if(col.DataType == System.Type.GetType("System.String"))  
					{return System.Data.OleDb.OleDbType.VarChar;}
					else if(col.DataType == System.Type.GetType("System.DateTime"))  
						{return System.Data.OleDb.OleDbType.Date;}
					else if(col.DataType == System.Type.GetType("System.Int32"))  
						{return System.Data.OleDb.OleDbType.Integer;}
					else if(col.DataType == System.Type.GetType("System.Int16"))  
						{return System.Data.OleDb.OleDbType.SmallInt;}
					else if(col.DataType == System.Type.GetType("System.Int64"))  
						{return System.Data.OleDb.OleDbType.BigInt;}
					else if(col.DataType == System.Type.GetType("System.Boolean"))  
						{return System.Data.OleDb.OleDbType.Boolean;}
					else if(col.DataType == System.Type.GetType("System.Byte"))  
						{return System.Data.OleDb.OleDbType.TinyInt;}
					else if(col.DataType == System.Type.GetType("System.Double"))  
						{return System.Data.OleDb.OleDbType.Double;}
					else if(col.DataType == System.Type.GetType("System.Single"))  
						{return System.Data.OleDb.OleDbType.Single;}
					else if(col.DataType == System.Type.GetType("System.Decimal")) 
						{return System.Data.OleDb.OleDbType.Decimal;}
					else
						{return System.Data.OleDb.OleDbType.VarChar;}
				default:
					{return System.Data.OleDb.OleDbType.VarChar;}
			}
		}
 


	}
}
