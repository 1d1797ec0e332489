using System; 
using System.Windows.Forms;

using System.Data;
using System.Data.SqlClient;
using System.Data.OleDb;

using DBE;
/* 
 =====================================================================
 Class CAdo
 ---------------------------------------------------------------------
*/
namespace DBE
{
	// zaklad pro pristup k daty
	public class CAdo
	{
		public CAdo() 
		{
		}
	}
	public class Coledb : CAdo
	{
	
		// static definovana connection - viz konstruktory
		protected static OleDbConnection m_Connection = new OleDbConnection();  // sdilena connection pro vsechny objekty
		// adapter
		protected OleDbDataAdapter dataAdapter;
		// transakce
		protected OleDbTransaction m_OleTrans;
		// connect string
		protected string m_ConnectString;
		/// <summary>
		/// The transaction flag belongs to each instance, but the connection is shared. Two
		/// instances can each believe they own a transaction on the same connection.
		/// </summary>
		protected bool bIsTransaction;

		// privatni property - stav transakce
		protected bool Transaction
		{
			get
			{
				return this.bIsTransaction;
			}
			set
			{
				this.bIsTransaction = value;
			}
		}

		// public property - jen pro nastaveni
		public string ConnectString
		{
			get
			{
				return this.m_ConnectString;
			}
			set
			{
				this.m_ConnectString = value;
			}
		}

		/*  
		 * oledb transakce
		*/
		// begin transaction
		public bool BeginTransaction()   
		{
			// nastartuj transakci
			if ( this.Transaction == true)
				return false;

			try
			{
				// The transaction starts on the shared connection. A second BeginTransaction on
				// this instance returns false until a commit or rollback clears the flag.
				this.m_OleTrans = m_Connection.BeginTransaction();
				this.Transaction = true; // priznak transakce
			}
			catch (Exception ex)
			{
				ProcessException(ex);
				return false;
			}
			return true;
		}

		// commit
		public bool CommitTransaction()
		{
			if (this.Transaction == false)
				return false;

			try
			{
				// The flag is cleared even when Commit throws, so a failed commit never blocks a
				// later BeginTransaction.
				this.m_OleTrans.Commit();
			}
			catch (Exception ex)
			{
				ProcessException(ex);
				this.Transaction = false; // priznak transakce
				return false;
			}
			this.Transaction = false; // priznak transakce
			return true;
		}

		// rollback
		public bool RollBackTransaction()
		{
			if (this.Transaction == false)
				return false;

			try
			{
				this.m_OleTrans.Rollback();
			}
			catch (Exception ex)
			{
				// ProcessException would call back into this method while the flag is still true, so
				// the flag is cleared before the call.
				this.Transaction = false; // priznak transakce
				ProcessException(ex);
				return false;
			}
			this.Transaction=false; // priznak transakce
			return true;
		}

		/*
		 *  pripojeni k db
		*/
		public bool Connect()
		{
			// If the shared connection is already open, this returns true without applying this
			// instance's connect string.
			if ( m_Connection.State == ConnectionState.Open)
				return true;

			// nezadan connect string
			if (this.m_ConnectString == "") return false;

			try 
			{
				// The connect string can only be changed while the connection is closed, which the
				// open check above ensures.
				m_Connection.ConnectionString = this.m_ConnectString;
				m_Connection.Open();
				return true;
			}
			catch(Exception ex) 
			{
				ProcessException(ex);
				return false;
			} 
		}


		/*  
		 * Odpojeni
		*/
		public bool DisConnect()
		{
			try 
			{
				if ( m_Connection.State == ConnectionState.Open ) 
					m_Connection.Close();
			}
			catch(Exception ex) 
			{
				ProcessException(ex);
				return false;
			} 
			return true;
		}


		/*
		 *  get connection - pro pouzote mimo objekt
		*/
		public static OleDbConnection Connection()
		{
			return m_Connection;
		}

		/*
		 *  konstruktor
		*/
        public Coledb()
        { 
        }

		/*
		 *   constructor (string) - provede se connect
		*/
		public Coledb(string ConnectString_)
		{
			// A failed connect does not throw here. It only shows a message, so callers must check
			// the connection state themselves.
			m_ConnectString = ConnectString_;
			Connect();
		}

		/*
		 *  vraci posledni pouzity adapter
		*/
		public OleDbDataAdapter GetLastDataAdapter()
		{
			return this.dataAdapter;
		}

		/*********************************************
		 *  naplni dataset odaty
		 *  in:
		 *		@sql_		- sql prikaz
		 *  in/out:
		 *		@ds_		- dataset 
		 *		@dataTable_ - jmeno pro tabulku v DS
		 *  return bool - status
		 **********************************************/
		public bool GetDS(string sql_, out DataSet ds_, string dataTable_)
		{
			// The out parameter is set before the empty-SQL check, so callers get null rather than
			// an unassigned value.
			ds_ = null;
			
			// nemam dotazovac
			if ( sql_ == "" ) 
				return false;

			// new adapter
			this.dataAdapter = new OleDbDataAdapter(sql_, m_Connection);
			// transakce
			if (Transaction == true)
				this.dataAdapter.SelectCommand.Transaction = this.m_OleTrans;
			ds_ = new DataSet();

			try 
			{
				// A fill error is shown directly rather than through ProcessException, so an open
				// transaction is not rolled back here.
				this.dataAdapter.Fill(ds_, dataTable_);
			} 
			catch(Exception ex) 
			{
				MessageBox.Show(ex.Message);
				return false;
			}
			return true;
		}

		/**************
		  * rychly reader
		***************/
		public bool GetReader(string sql_, out OleDbDataReader reader)
		{
			try 
			{
				OleDbCommand cmd = new OleDbCommand(sql_, m_Connection); 
				// transakce
				if (Transaction == true)
					cmd.Transaction = this.m_OleTrans;

				// The returned reader keeps the shared connection busy until the caller closes it.
				reader = cmd.ExecuteReader();
				return true;
			} 
			catch(Exception ex) 
			{
				reader = null;
				ProcessException(ex);
				return false;
			}
		}

		/*******************************************************************
		 *  ExecuteNonQuery
		 *  in 
		 *		@sql_ - sql statement
		 *******************************************************************/
		public bool ExecuteNonQuery(string sql_)
		{
			try 
			{
				OleDbCommand cmd = new OleDbCommand(sql_, m_Connection); 

				// transakce
				if (Transaction == true)
					cmd.Transaction = this.m_OleTrans;

				cmd.ExecuteNonQuery();
				return true;
			} 
			catch(Exception ex) 
			{
				ProcessException(ex);
				return false;
			}
		}
		
		/***********************************
		 *  ExecuteScalar
		 ***********************************/
		public string ExecuteScalar(string sql_)
		{
			try 
			{
				OleDbCommand cmd = new OleDbCommand(sql_, m_Connection); 

				// transakce
				if (Transaction == true)
					cmd.Transaction = this.m_OleTrans;

				// ExecuteScalar gives null when there are no rows. ToString then throws a
				// NullReferenceException, which the handler below turns into "". A DBNull result
				// becomes "" through ToString.
				return cmd.ExecuteScalar().ToString();
			} 
			catch (NullReferenceException)
			{
				// no value in database, no errors
				return "";
			}
			catch(Exception ex) 
			{
				ProcessException(ex);
				return "";
			}
		}


		/**************************************************************
		 *  AddTableToDS
		 *  naplni dataset odaty
		 *  parameters:
		 *		IN		sql_		- sql prikaz
		 *		IN/OUT	ds_			- dataset 
		 *		IN		dataTable_	- jmeno pro tabulku v DS
		 *  return bool - status
		 **************************************************************/
		public bool AddTableToDS(ref DataSet ds_, string sql_, string dataTable_)
		{
			if ( sql_ == "" ) 
				return false;

			try 
			{
				// new adapter
				this.dataAdapter = new OleDbDataAdapter(sql_, m_Connection);
				// transakce
				if (Transaction == true)
					this.dataAdapter.SelectCommand.Transaction = this.m_OleTrans;
				// fill the table
				this.dataAdapter.Fill(ds_, dataTable_);
			} 
			catch(Exception ex) 
			{
				ProcessException(ex);
				return false;
			}
			return true;
		}


		/******************************
		 *  get dataTable - ulozi se i adapter
		*******************************/
		public bool GetDataTable(string sql_, out DataTable dt_, out OleDbDataAdapter da_)
		{
			// The adapter passed back is the one created by the last fill, so its select command
			// matches dt_.
			bool vysl = this.GetDataTable(sql_, out dt_);
			da_ = this.dataAdapter;
			return vysl;
		}



		/******************************
		 *  get dataTable
		*******************************/
		public bool GetDataTable(string sql_, out DataTable dt_)
		{
			dt_ = new DataTable();

			try 
			{
				// new adapter
				this.dataAdapter = new OleDbDataAdapter(sql_, m_Connection);
				// transakce
				if (Transaction == true)
					this.dataAdapter.SelectCommand.Transaction = this.m_OleTrans;
				// fill the table
				this.dataAdapter.Fill(dt_);
				return true;
			} 
			catch(Exception ex) 
			{
				dt_ = null;
				ProcessException(ex);
				return false;
			}
		}

		/*********************************
		 *  save changes to data
		 *********************************/
		public bool SaveChangesInTable(DataTable dt_, OleDbDataAdapter da_)
		{
		
			// transakce - generated commands take the transaction of the select command
			if (Transaction == true && da_.SelectCommand != null)
				da_.SelectCommand.Transaction = this.m_OleTrans;
			// and save changes to dataTable only
			OleDbCommandBuilder cb = new OleDbCommandBuilder(da_);
			// GetChanges returns null when nothing changed. In that case the method returns true
			// without touching the database.
			DataTable changes = dt_.GetChanges();
			if (changes != null)
			{
				try 
				{
					// Update runs on the copy of the changes, so the original table still holds
					// pending states until AcceptChanges is called below.
					da_.Update(changes);
					// after save force values
					dt_.AcceptChanges();
				}
				catch(Exception ex) 
				{
					ProcessException(ex);
					return false;
				}
			}
			return true;
		}



		/***************************************
		 *  data processing - exception handler
		***************************************/
		protected void ProcessException(Exception ex)
		{

		 	// is transaction
			if (this.Transaction == true) 
				RollBackTransaction();

			MessageBox.Show(ex.Message + "\n" + ex.Source);
		}


		/**************************************
		 *  vrací OLEDATA command pro updList
		 **************************************/
		public System.Data.OleDb.OleDbCommand CreateInsertDataCommand(string cmdText_, params string[] list_)
		{
			System.Data.OleDb.OleDbParameter parameter;
			string columnList, paramList;
			
			columnList = paramList = "";
			System.Data.OleDb.OleDbCommand cmd = new System.Data.OleDb.OleDbCommand();
			// The columnList string holds the column names and the paramList string holds the
			// placeholders. For example, list "A","B" with "INSERT INTO T (<0>) VALUES (<1>)"
			// gives "INSERT INTO T (A,B) VALUES (?,?)".
			for (int i = 0; i < list_.Length; i++)
			{
				if (columnList.Length > 0) columnList += ",";
				if (paramList.Length > 0) paramList += ",";
				columnList += list_[i];
				paramList += "?";
				// OLE DB parameters are positional, so their order must match the order of the ?
				// marks. The names only map to source columns.
				parameter = new System.Data.OleDb.OleDbParameter();
				parameter.ParameterName = list_[i];
				parameter.SourceColumn  = list_[i];
				cmd.Parameters.Add(parameter);

			}
			cmdText_ = cmdText_.Replace("<0>", columnList);
			cmdText_ = cmdText_.Replace("<1>", paramList);
			cmd.CommandText = cmdText_;
			cmd.Connection = Connection();
			
            return cmd;
		}


		/**************************************
		 *  vrací OLEDATA update command
		 **************************************/
		public System.Data.OleDb.OleDbCommand CreateUpdateDataCommand(string cmdText_, string PrimaryKey_, params string[] list_)
		{
			System.Data.OleDb.OleDbParameter parameter;
			string set = "";

			System.Data.OleDb.OleDbCommand cmd = new System.Data.OleDb.OleDbCommand();
			// For example, list "A","B" and key "ID" with "UPDATE T SET <0> WHERE <1>" gives
			// "UPDATE T SET A = ? , B = ? WHERE ID = ?". The key parameter must be added last.
			for (int i = 0; i < list_.Length; i++)
			{
				if (set.Length > 0) set += " , ";
				set += list_[i] + " = ?";
				parameter = new System.Data.OleDb.OleDbParameter();
				parameter.ParameterName = list_[i];
				parameter.SourceColumn  = list_[i];
				cmd.Parameters.Add(parameter);
			}
			parameter = new System.Data.OleDb.OleDbParameter();
			parameter.ParameterName = PrimaryKey_;
			parameter.SourceColumn  = PrimaryKey_;
			cmd.Parameters.Add(parameter);

			cmdText_ = cmdText_.Replace("<0>", set);
			cmdText_ = cmdText_.Replace("<1>", PrimaryKey_ + " = ?"); 
			cmd.CommandText = cmdText_;
			cmd.Connection = Connection();
			
            return cmd;
		}


		/**************************************
		 *  vrací OLEDATA delete command
		 **************************************/
		public System.Data.OleDb.OleDbCommand CreateDeleteDataCommand(string cmdText_, string PrimaryKey_)
		{
			System.Data.OleDb.OleDbParameter parameter;
			string set = "";

			System.Data.OleDb.OleDbCommand cmd = new System.Data.OleDb.OleDbCommand();
			// For example, key "ID" with "DELETE FROM T WHERE <0>" gives "DELETE FROM T WHERE ID =
			// ?".
			set = PrimaryKey_ + " = ?";
			parameter = new System.Data.OleDb.OleDbParameter();
			parameter.ParameterName = PrimaryKey_;
			parameter.SourceColumn  = PrimaryKey_;
			cmd.Parameters.Add(parameter);

			cmdText_ = cmdText_.Replace("<0>", set);
			cmd.CommandText = cmdText_;
			cmd.Connection = Connection();
			
            return cmd;
		}

	}

}
