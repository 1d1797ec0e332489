/*
 * Holds process-wide static settings, the chosen provider kind and one shared connection object,
 * that any code can read or replace without creating an instance.
 */
using System.Windows.Forms;

namespace DBE
{
    public class CPublicVaiables
    {
        public enum enProvider:byte
        {
            OLEDB,ODBC,ORACLE,SQLSERVER,ACCESS,MYSQL
        }

        static enProvider m_Provider;

        public static enProvider Provider
        {
            set
            {
                m_Provider = value;
            }
            get
            {
                return m_Provider;
            }
        }

        public static System.Data.IDbConnection DatabaseConnection;
    }
}
