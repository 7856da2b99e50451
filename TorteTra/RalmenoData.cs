/*
 * Static helpers that create connections, commands, readers, adapters and data sets for either
 * SqlClient or ODBC, chosen by a dbtype string: two values go to SqlClient and every other value,
 * empty included, to ODBC. Each helper resets the shared SqlError first, and the helpers that
 * swallow errors store the message there, so callers check SqlError right after a call. Commands
 * take their timeout from DBReadTimeout.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Data.Odbc;
using System.Data.Common;

namespace TorteTra
{
    public static class RalmenoData
    {
        /// <summary>
        /// Seconds applied as command timeout when non-zero; 0 selects the 1800-second default.
        /// </summary>
        public static int DBReadTimeout = 0;
        /// <summary>
        /// Static, so every caller sees only the most recent helper call's error.
        /// </summary>
        public static String SqlError = "";
        public static DbConnection ReturnConnection(String connString, String dbtype)
        {
            SqlError = "";
            DbConnection conn = null;
            if (dbtype == "MySQL" || dbtype == "SQL")
            {
                conn = new SqlConnection(connString);
            }
            else
            {
                // Converts ADO-style keywords to ODBC ones only when no Driver clause is present.
                // Example: Data Source=srv;Initial Catalog=db;User ID=u;Password=p becomes
                // Driver={SQL Server};Server=srv;Database=db;Uid=u;Pwd=p.
                if (connString.IndexOf("Driver") <= -1)
                {
                    connString = "Driver={SQL Server};" + connString.Replace("Data Source", "Server").Replace("Initial Catalog", "Database").Replace("User ID", "Uid").Replace("Password", "Pwd").Replace("Integrated Security=True", "Trusted_Connection=Yes");
                }
                conn = new OdbcConnection(connString);                
            }
            return conn;
        }

        public static DbCommand ReturnCommand(String sql, Object conn, String dbtype)
        {
            SqlError = "";
            sql = ReturnSql(sql, dbtype);            
            DbCommand cmd = null;
            if (dbtype == "MySQL" || dbtype == "SQL")
            {
                // conn must be the matching connection type, or the cast throws
                // InvalidCastException.
                cmd = new SqlCommand(sql, (SqlConnection)conn);
                if (DBReadTimeout != 0)
                {
                    cmd.CommandTimeout = DBReadTimeout;
                }
                else
                {
                    cmd.CommandTimeout = 1800;
                }
            }
            else
            {
                cmd = new OdbcCommand(sql, (OdbcConnection)conn);
                if (DBReadTimeout != 0)
                {
                    cmd.CommandTimeout = DBReadTimeout;
                }
                else
                {
                    cmd.CommandTimeout = 1800;
                }
            }
            return cmd;
        }

        public static DbDataReader ReturnReader(Object cmd, String dbtype)
        {
            SqlError = "";
            
            DbDataReader dr = null;
            if (dbtype == "MySQL" || dbtype == "SQL")
            {
                // Errors from ExecuteReader are not caught and propagate to the caller.
                dr = ((SqlCommand)cmd).ExecuteReader();
            }
            else
            {
                dr = ((OdbcCommand)cmd).ExecuteReader();
            }
            return dr;
        }

        public static int ReturnNonQuery(Object cmd, String dbtype)
        {
            SqlError = "";
            int i = 0;
            if (dbtype == "MySQL" || dbtype == "SQL")
            {
                try
                {
                    ((SqlCommand)cmd).CommandTimeout = 14400;
                    // The SqlClient branch replaces any timeout with 14400 seconds; the ODBC
                    // branch keeps the command's own.
                    i = ((SqlCommand)cmd).ExecuteNonQuery();
                }
                catch (Exception ex)
                {
                    // A failure returns 0, the same as no rows affected, so only SqlError tells
                    // them apart.
                    SqlError = ex.Message;
                    i = 0;
                }
            }
            else
            {
                try
                {
                    i = ((OdbcCommand)cmd).ExecuteNonQuery();
                }
                catch (Exception ex)
                {
                    SqlError = ex.Message;
                    i = 0;
                }
            }
            return i;
        }

        public static String ReturnScalar(Object cmd, String dbtype)
        {
            SqlError = "";
            Object obj = null;
            if (dbtype == "MySQL" || dbtype == "SQL")
            {
                try
                {
                    ((SqlCommand)cmd).CommandTimeout = 14400;
                    obj = ((SqlCommand)cmd).ExecuteScalar();
                }
                catch (Exception ex)
                {
                    SqlError = ex.Message;
                    // An error comes back as text starting with [SQL ERROR], not as an empty
                    // string, so callers that test for empty treat it as a found value.
                    obj = "[SQL ERROR] " + ex.Message;
                }
            }
            else
            {
                try
                {
                    obj = ((OdbcCommand)cmd).ExecuteScalar();
                }
                catch (Exception ex)
                {
                    SqlError = ex.Message;
                    obj = "[SQL ERROR] " + ex.Message;
                }
            }

            // No row gives null and becomes empty; a database null also prints as empty through
            // ToString.
            if (obj == null)
            {
                return "";
            }
            else
            {
                return obj.ToString();
            }
        }

        public static DbDataAdapter ReturnAdapter(Object cmd, String dbtype)
        {
            SqlError = "";
            DbDataAdapter da = null;
            if (dbtype == "MySQL" || dbtype == "SQL")
            {
                da = new SqlDataAdapter();
                ((SqlDataAdapter)da).SelectCommand = (SqlCommand)cmd;
            }
            else
            {
                da = new OdbcDataAdapter();
                ((OdbcDataAdapter)da).SelectCommand = (OdbcCommand)cmd;
            }
            return da;
        }

        public static DataSet ReturnRecords(String sql, Object conn, String dbtype)
        {
            SqlError = "";
            DataSet dataset = null;

            using (DbCommand cmd = RalmenoData.ReturnCommand(sql, conn, dbtype))
            {
                // Repeats the timeout ReturnCommand already set, by the same rule.
                if (DBReadTimeout != 0)
                {
                    cmd.CommandTimeout = DBReadTimeout;
                }
                else
                {
                    cmd.CommandTimeout = 1800;
                }
                using (DbDataAdapter adapter = RalmenoData.ReturnAdapter(cmd, dbtype))
                {
                    dataset = new DataSet();
                    try
                    {
                        // After a failed Fill the data set is still returned, possibly empty or
                        // partly filled, with the message in SqlError.
                        adapter.Fill(dataset);
                    }
                    catch (Exception ex)
                    {
                        SqlError = ex.Message;
                    }
                }
            }

            return dataset;
        }


        /// <summary>
        /// Passes the SQL through unchanged; ReturnCommand routes every statement through it.
        /// </summary>
        public static String ReturnSql(String sql, String dbtype)
        {
            SqlError = "";
            return sql;
        }

        internal static String ParamMarker(String name, String dbtype)
        {
            // SqlClient takes named markers while ODBC takes only positional ?, so with ODBC,
            // parameters must be added in the order their markers appear.
            if (dbtype == "MySQL" || dbtype == "SQL")
            {
                return "@" + name;
            }
            return "?";
        }

        internal static void AddParameter(DbCommand cmd, String name, Object value)
        {
            DbParameter p = cmd.CreateParameter();
            p.ParameterName = "@" + name;
            // Parameters are named with @ whatever the provider; null becomes an empty string
            // rather than a database null.
            p.Value = value == null ? "" : value;
            cmd.Parameters.Add(p);
        }
    }
}
