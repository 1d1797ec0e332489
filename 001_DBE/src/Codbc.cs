/*
 * Wraps one ODBC connection for the data layer: it opens and closes it, runs SQL text through
 * readers, adapters, scalar and non-query commands, and builds parameterized insert, update and
 * delete commands from text templates. A single optional transaction is tracked by the Transaction
 * flag and m_ODbcTrans, and while the flag is set every command this class runs is enlisted in it.
 * Most failures go through ProcessException, which rolls back any open transaction and shows a
 * message box, so callers see only a false or empty result. The adapter from the latest fill is
 * kept so that edits to the filled table can later be saved through SaveChangesInTable.
 */
using System;
using System.Data;
using System.Data.Odbc;
namespace DBE
{
    /// <summary>
    /// Summary description for Codbc.
    /// </summary>
    public class Codbc : CAdo
    {

        /// <summary>
        /// Provider kinds for the Provider property. The constructors set the shared
        /// CPublicVaiables.Provider instead, so this property keeps its default, OLEDB, unless a
        /// caller sets it.
        /// </summary>
        public enum enProvider : byte
        {
            OLEDB, ODBC, ORACLE, SQLSERVER, ACCESS,MYSQL
        }

        private enProvider m_Provider;
        public enProvider Provider
        {
            get { return m_Provider; }
            set { m_Provider = value; }
        }


        /// <summary>
        /// The single connection every method uses; it is created with the object and reused across
        /// Connect and DisConnect calls.
        /// </summary>
        private OdbcConnection m_Connection = new OdbcConnection();
        /// <summary>
        /// Adapter from the most recent GetDS, AddTableToDS or GetDataTable call, replaced by each
        /// one; GetLastDataAdapter and the three-argument GetDataTable hand it out for saving.
        /// </summary>
        private OdbcDataAdapter dataAdapter = null;
        /// <summary>
        /// Live transaction object, meaningful only while bIsTransaction is true.
        /// </summary>
        private OdbcTransaction m_ODbcTrans = null;

        protected string m_ConnectString;
        /// <summary>
        /// True between a successful BeginTransaction and the following commit or rollback; any
        /// exception reported through ProcessException clears it by rolling back.
        /// </summary>
        protected bool bIsTransaction = false;
        protected bool Transaction
        {
            get { return bIsTransaction; }
            set { bIsTransaction = value; }
        }

        public string ConnectString
        {
            get
            {
                return m_ConnectString;
            }
            set
            {
                m_ConnectString = value;
            }
        }

        /// <summary>
        /// Only one transaction at a time is allowed, so a second call returns false and leaves the
        /// first one open. The connection must already be open, otherwise BeginTransaction throws,
        /// ProcessException shows it and the flag stays false.
        /// </summary>
        public bool BeginTransaction()
        {

            if (Transaction)
            {
                // we are already in a transaction
                return false;
            }
            try
            {
                m_ODbcTrans = m_Connection.BeginTransaction();
                Transaction = true;
            }
            catch (Exception ex)
            {
                ProcessException(ex);
                return false;
            }

            return true;
        }

        public bool CommitTransaction()
        {
            if (!Transaction)
            {
                //'we are not in a transaction
                return false;
            } try
            {
                m_ODbcTrans.Commit();
            }
            catch (Exception ex)
            {
                // The flag is still set here, so ProcessException rolls the failed transaction
                // back first; a failed commit therefore leaves no transaction open.
                ProcessException(ex);
                Transaction = false;
                return false;
            }
            Transaction = false;
            return true;
        }

        public bool RollBackTransaction()
        {
            //'are we in a transaction
            if (!Transaction)
            {
                //' we are not in a transaction
                return false;
            }
            try
            {
                m_ODbcTrans.Rollback();
            }
            catch (Exception ex)
            {
                // The flag is cleared before ProcessException so that it does not call
                // RollBackTransaction again and repeat the same failing rollback.
                Transaction = false;
                ProcessException(ex);
                return false;
            }
            //'no longer in transaction
            Transaction = false;
            return true;
        }

        public bool Connect()
        {
            // Returns true at once when already open, so Connect can be called before each use
            // without reopening.
            if (m_Connection.State == ConnectionState.Open)
            {
                // already connected to the database
                return true;
            }

            // Only the empty string is refused here, silently; any other value goes on to Open,
            // and a failure there is reported by ProcessException.
            if (m_ConnectString == "")
            {
                //' you must have a valid connecion string'
                return false;
            }

            try
            {
                m_Connection.ConnectionString = m_ConnectString;
                m_Connection.Open();
                return true;
            }
            catch (Exception ex)
            {
                ProcessException(ex);
                return false;
            }
        }
        /// <summary>
        /// Returns true when the connection was already closed. The Transaction flag is not touched
        /// here.
        /// </summary>
        public bool DisConnect()
        {
            try
            {
                if (m_Connection.State == ConnectionState.Open)
                {
                    m_Connection.Close();
                }
            }
            catch (Exception ex)
            {
                ProcessException(ex);
                return false;
            }
            return true;
        }

        public OdbcConnection Connection()
        {
            return m_Connection;
        }


        public Codbc()
        {
            // Records ODBC in the shared CPublicVaiables.Provider, not in this object's Provider
            // property.
            CPublicVaiables.Provider = CPublicVaiables.enProvider.ODBC;
        }

        public Codbc(string ConnectString_)
        {
            CPublicVaiables.Provider = CPublicVaiables.enProvider.ODBC;

            m_ConnectString = ConnectString_;
            // The result of Connect is dropped, so a failed open shows only as ProcessException's
            // message and a connection that is still closed.
            Connect();
        }

        public OdbcDataAdapter GetLastDataAdapter()
        {
            return dataAdapter;
        }

        //ADO.NET Dataset
        public bool GetDS(string sql_, out DataSet ds_, string dataTable_)
        {
            // ds_ is null for an empty query and a new DataSet otherwise, even when Fill fails, so
            // the return value and not ds_ tells success.
            ds_ = null;
            if (sql_ == "") return false;
            dataAdapter = new OdbcDataAdapter(sql_, m_Connection);
            // ADO.NET refuses to run a command on a connection with a pending local transaction
            // unless the command's Transaction is set, so every command built in this class is
            // enlisted while the flag is true.
            if (Transaction) dataAdapter.SelectCommand.Transaction = m_ODbcTrans;
            ds_ = new DataSet();

            try
            {
                dataAdapter.Fill(ds_, dataTable_);
            }
            catch (Exception ex)
            {
                // A failed Fill is shown directly instead of through ProcessException, so here an
                // open transaction stays open and the flag stays set.
                System.Windows.Forms.MessageBox.Show(ex.Message);
                return false;
            }
            return true;
        }

        //OdbcDataReader
        public bool GetReader(string sql_, out OdbcDataReader reader)
        {
            try
            {
                OdbcCommand cmd = new OdbcCommand(sql_, m_Connection);
                if (Transaction)
                {
                    cmd.Transaction = m_ODbcTrans;
                }
                // The reader is returned open for the caller to read and close; on failure the out
                // value is null.
                reader = cmd.ExecuteReader();
                return true;
            }
            catch (Exception ex)
            {
                reader = null;
                ProcessException(ex);
                return false;
            }
        }

        //Simple INSERT,DELETE,UPDATE
        public bool ExecuteNonQuery(string sql_)
        {
            try
            {
                OdbcCommand cmd = new OdbcCommand(sql_, m_Connection, null);
                if (Transaction)
                {
                    cmd.Transaction = m_ODbcTrans;
                }
                cmd.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                ProcessException(ex);
                return false;
            }
        }

        //SELECT query to return any single value
        public string ExecuteScalar(string sql_)
        {
            try
            {

                OdbcCommand cmd = new OdbcCommand(sql_, m_Connection, null);
                if (Transaction)
                {
                    cmd.Transaction = m_ODbcTrans;
                }
                // A query with no rows gives null from ExecuteScalar, and Convert.ToString turns
                // it into "" without an error, so an open transaction is kept.
                return Convert.ToString(cmd.ExecuteScalar());
            }
            catch (Exception ex)
            {
                ProcessException(ex);
                return "";
            }
        }

        /// <summary>
        /// Fills the table named dataTable_ inside an existing DataSet. An empty query runs nothing
        /// and returns false, and the new adapter becomes the last adapter.
        /// </summary>
        public bool AddTableToDS(ref DataSet ds_, string sql_, string dataTable_)
        {
            if (sql_ == "") return false;
            try
            {
                dataAdapter = new OdbcDataAdapter(sql_, m_Connection);
                if (Transaction) dataAdapter.SelectCommand.Transaction = m_ODbcTrans;
                dataAdapter.Fill(ds_, dataTable_);
            }
            catch (Exception ex)
            {
                ProcessException(ex);
                return false;
            }
            return true;
        }

        //DataTable
        public bool GetDataTable(string sql_, out DataTable dt_, out OdbcDataAdapter da_)
        {
            bool flg = GetDataTable(sql_, out dt_);
            // The two-argument overload stores its adapter in dataAdapter, so da_ is the adapter
            // that filled dt_ and can be passed straight to SaveChangesInTable.
            da_ = dataAdapter;
            return flg;
        }

        public bool GetDataTable(string sql_, out DataTable dt_)
        {
            // dt_ is always a new table, left empty when Fill fails.
            dt_ = new DataTable();

            try
            {
                dataAdapter = new OdbcDataAdapter(sql_, m_Connection);
                if (Transaction) dataAdapter.SelectCommand.Transaction = m_ODbcTrans;
                dataAdapter.Fill(dt_);
                return true;
            }
            catch (Exception ex)
            {
                ProcessException(ex);
                return false;
            }
        }

        /// <summary>
        /// Expected order: GetDataTable(sql, out dt, out da), edit dt, then pass both here. The
        /// command builder derives insert, update and delete commands from the adapter's select
        /// command, which needs the selected columns to include a primary key or unique column.
        /// </summary>
        public Boolean SaveChangesInTable(DataTable dt_, OdbcDataAdapter da_)
        {
            if (Transaction && da_.SelectCommand != null) da_.SelectCommand.Transaction = m_ODbcTrans;
            OdbcCommandBuilder builder = new OdbcCommandBuilder(da_);
            // GetChanges holds only added, modified and deleted rows, or is null when there are
            // none, in which case nothing is sent and true is returned.
            DataTable exportTable = dt_.GetChanges();

            if (exportTable != null)
            {
                try
                {
                    da_.Update(exportTable);
                    // Update marks rows as unchanged only in the copy, so the original table is
                    // accepted here too; otherwise the same edits would be sent again on the next
                    // save.
                    dt_.AcceptChanges();
                }
                catch (Exception ex)
                {
                    ProcessException(ex);
                    return false;
                }
            }
            return true;
        }



        /// <summary>
        /// Rolls back first, so any failure inside a transaction ends it and a later
        /// CommitTransaction returns false; the message then shows the exception text and its
        /// source.
        /// </summary>
        protected void ProcessException(Exception ex)
        {
            if (Transaction)
            {
                RollBackTransaction();
            }
            System.Windows.Forms.MessageBox.Show(ex.Message + "\n" + ex.Source);
        }


        /// <summary>
        /// Create an OdbcCommand object to be used for an insert command.
        /// 
        /// list          = columns which need to be changed with values
        /// </summary>
        public OdbcCommand CreateInsertDataCommand(string cmdText_, params string[] list_)
        {
            // Placeholder <0> in the template receives the comma-separated columns and <1> one ?
            // per column. Example: "INSERT INTO T (<0>) VALUES (<1>)" with columns A and B gives
            // "INSERT INTO T (A,B) VALUES (?,?)" with parameters A then B.
            string strColumnList, strParamsList;
            strColumnList = strParamsList = "";
            OdbcCommand odbccmd = new OdbcCommand();

            for (int i = 0; i < (list_.Length); i++)
            {
                if (strColumnList.Length > 0)
                    strColumnList += ",";
                if (strParamsList.Length > 0)
                    strParamsList += ",";

                strColumnList += list_[i];
                strParamsList += "?";


                OdbcParameter odbcpm = new OdbcParameter();

                odbcpm.ParameterName = list_[i];
                odbcpm.SourceColumn = list_[i];
                // ODBC binds ? markers by position, so parameters are added in column order;
                // SourceColumn lets an adapter take each value from the matching DataRow column.
                odbccmd.Parameters.Add(odbcpm);
            }

            cmdText_ = cmdText_.Replace("<0>", strColumnList);
            cmdText_ = cmdText_.Replace("<1>", strParamsList);

            // Return the insert SQL statement.
            odbccmd.CommandText = cmdText_;
            // The command gets the shared connection but no transaction, even while one is open.
            odbccmd.Connection = Connection();
            return odbccmd;
        }




        /// <summary>
        /// Create an OdbcCommand object to be used for an update command.
        /// When we had another update then we should call again CreateUpdateCommand<br></br>
        /// 
        /// list          = columns which need to be changed with values
        /// </summary>
        public OdbcCommand CreateUpdateDataCommand(string cmdText_, string PrimaryKey_, params string[] list_)
        {
            // A new command is built on every call, so each different column set needs its own
            // call.
            string strParams = "";
            OdbcCommand odbccmd = new OdbcCommand();
            for (int i = 0; i < (list_.Length); i++)
            {
                if (strParams.Length > 0)
                    strParams += " , ";

                strParams += list_[i] + " = ?";
                OdbcParameter odbcpm = new OdbcParameter();

                odbcpm.ParameterName = list_[i];
                odbcpm.SourceColumn = list_[i];
                odbccmd.Parameters.Add(odbcpm);
            }

            //where id=
            OdbcParameter odbcpm1 = new OdbcParameter();
            odbcpm1.ParameterName = PrimaryKey_;
            odbcpm1.SourceColumn = PrimaryKey_;
            odbccmd.Parameters.Add(odbcpm1);

            cmdText_ = cmdText_.Replace("<0>", strParams);
            cmdText_ = cmdText_.Replace("<1>", PrimaryKey_ + " = ?");

            odbccmd.CommandText = cmdText_;
            odbccmd.Connection = Connection();
            return odbccmd;
        }




        /// <summary>
        /// Create an OdbcCommand object to be used for a delete command.
        /// </summary>
        public OdbcCommand CreateDeleteDataCommand(string cmdText_, string PrimaryKey_)
        {
            string strParams = "";
            OdbcCommand odbccmd = new OdbcCommand();

            // Only <0> is replaced: "DELETE FROM T WHERE <0>" with key ID becomes "DELETE FROM T
            // WHERE ID = ?", bound to the ID column.
            strParams = PrimaryKey_ + " = ?";
            OdbcParameter odbcpm = new OdbcParameter();
            odbcpm.ParameterName = PrimaryKey_;
            odbcpm.SourceColumn = PrimaryKey_;
            odbccmd.Parameters.Add(odbcpm);
            cmdText_ = cmdText_.Replace("<0>", strParams);

            odbccmd.CommandText = cmdText_;
            odbccmd.Connection = Connection();
            return odbccmd;
        }

    }
}
