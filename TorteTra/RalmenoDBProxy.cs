/*
 * Collects column name and value pairs, turns them into an INSERT or UPDATE statement and runs it.
 * AddNew or Edit must come first: each clears the pairs and sets the mode, AddNew for an insert
 * into a named table, Edit for an update derived from a SELECT. Add fills the pairs, returnSql
 * builds the text while querying DataDictionary once per field to format values, and Update runs
 * the result on a cloned connection.
 */
using System;
using System.Collections;
using System.Data;
using Microsoft.Win32;
using System.Data.Common;
using System.Text.RegularExpressions;


namespace TorteTra
{
    public class RalmenoDBProxy
    {
        /// <summary>
        /// FieldNames and FieldValues are parallel lists; index i in both describes one column.
        /// </summary>
        ArrayList FieldNames;
        ArrayList FieldValues;
        /// <summary>
        /// Template built by Edit; returnSql replaces its [UPDATESQL] marker with the SET list.
        /// dbmode 0 builds an INSERT, 1 this UPDATE.
        /// </summary>
        string updateStatement;
        string tableName;
        DbCommand cmd;
        DbConnection myConn;
        int dbmode;
        string dbtype;
        bool transStatus = true;

        public RalmenoDBProxy(DbConnection myConn)
        {
            // IsStringField opens and closes myConn itself, and opening an already open connection
            // throws, so the connection is left closed here.
            if (myConn.State == ConnectionState.Open)
            {
                myConn.Close();
            }
            this.myConn = myConn;
            FieldNames = new ArrayList();
            FieldValues = new ArrayList();
            // Only that exact type name sets the value RalmenoData routes to SqlClient; every
            // other connection gets the value it routes to its ODBC branch.
            if (myConn.GetType().ToString().Equals("CoreLab.MySql.MySqlConnection"))
            {
                dbtype = "MySQL";
            }
            else
            {
                dbtype = "MSSQL";
            }
        }

        public void AddNew(String TableName)
        {
            tableName = TableName;
            updateStatement = "";
            dbmode = 0;
            FieldNames.Clear();
            FieldValues.Clear();
        }

        public void Edit(String SqlStatement)
        {
            FieldNames.Clear();
            FieldValues.Clear();
            string[] temp;
            string[] statement;

            // The splits are case-sensitive on the literal words FROM, WHERE and ORDER BY, and the
            // input must contain FROM and WHERE or indexing the split results throws. Example:
            // SELECT * FROM Orders WHERE ID = 5 ORDER BY ID gives tableName Orders and the
            // template UPDATE  Orders  SET [UPDATESQL] WHERE  ID = 5 .
            temp = Regex.Split(SqlStatement, "FROM");
            statement = Regex.Split(temp[1], "WHERE");
            String temp2 = Regex.Split(statement[1], "ORDER BY")[0];
            updateStatement = "UPDATE " + statement[0] + " SET [UPDATESQL] WHERE " + temp2;
            tableName = statement[0].Trim();
            dbmode = 1;
        }

        public void Add(String FieldName, Object FieldValue)
        {
            String temp = "";
            try
            {
                // Float, double and decimal values use the invariant culture so the decimal
                // separator is a point; a null value throws inside the try and is stored as an
                // empty string.
                temp = (FieldValue is float || FieldValue is double || FieldValue is decimal) ? Convert.ToString(FieldValue, System.Globalization.CultureInfo.InvariantCulture) : FieldValue.ToString();
            }
            catch { }
            bool b = false;
            // A repeated field name, compared case-sensitively, replaces the earlier value in
            // place and keeps its position.
            for (int i = 0; i < FieldNames.Count; i++)
            {
                if (FieldNames[i].ToString().Equals(FieldName))
                {
                    FieldValues[i] = temp;
                    b = true;
                    break;
                }
            }
            if (!b)
            {
                FieldNames.Add(FieldName);
                FieldValues.Add(temp);
            }

        }

        public String returnSql()
        {
            String fieldPart = "";
            String fieldnames = "";
            String fieldvalues = "";
            String fi;
            String fv;
            for (int i = 0; i < FieldNames.Count; i++)
            {
                fi = FieldNames[i].ToString();
                fv = FieldValues[i].ToString().Replace("'", "''");
                if (fi.IndexOf(" ") > -1)
                {
                    fi = "[" + fi + "]";
                }
                // The lookup uses the unbracketed name and runs one query per field, so myConn
                // must be closed whenever returnSql is called.
                bool b = IsStringField(FieldNames[i].ToString(), tableName);
                // Non-string columns turn empty into 0 and Boolean text into 1 or 0, yet every
                // value is still quoted. Example: Staff with Name O'Brien (text) and Active true
                // (bit) gives INSERT INTO Staff (Name,Active) VALUES ('O''Brien','1').
                if (!b && fv == "")
                {
                    fv = "0";
                }
                if (!b && fv == "True")
                {
                    fv = "1";
                }
                if (!b && fv == "False")
                {
                    fv = "0";
                }
                if (dbmode == 0)
                {
                    if (fieldnames == "")
                    {
                        fieldnames = fi;
                    }
                    else
                    {
                        fieldnames = fieldnames + "," + fi;
                    }
                    if (fieldvalues == "")
                    {
                        fieldvalues = "'" + fv + "'";
                    }
                    else
                    {
                        fieldvalues = fieldvalues + ",'" + fv + "'";
                    }
                }
                else
                {
                    if (fieldPart == "")
                    {
                        fieldPart = fi + " = '" + fv + "'";
                    }
                    else
                    {
                        fieldPart = fieldPart + ',' + fi + " = '" + fv + "'";
                    }
                }
            }
            String sql;
            if (dbmode == 0)
            {
                sql = "INSERT INTO " + tableName + " (" + fieldnames + ") VALUES (" + fieldvalues + ")";
            }
            else
            {
                sql = updateStatement.Replace("[UPDATESQL]", fieldPart);
            }
            return sql;
        }

        public int Update(String FieldName)
        {
            // Runs on a copy of myConn made through ICloneable and opened just for this call.
            DbConnection newConnection = (DbConnection)((ICloneable)myConn).Clone();
            newConnection.Open();
            DbCommand cmd = RalmenoData.ReturnCommand(returnSql(), newConnection, dbtype);
            // Errors from ExecuteNonQuery propagate, unlike ReturnNonQuery, which records them in
            // SqlError.
            cmd.ExecuteNonQuery();
            DbCommand newCmd = RalmenoData.ReturnCommand("SELECT MAX(" + FieldName + ") AS maxID FROM " + tableName, newConnection, dbtype);
            // Returns the largest value of that column in the whole table after the statement
            // runs; an empty table or a query error gives a non-numeric string and Convert.ToInt32
            // throws FormatException.
            int MaxID = Convert.ToInt32(RalmenoData.ReturnScalar(newCmd, dbtype));

            newConnection.Close();

            return MaxID;
        }

        public void Update()
        {
            DbConnection newConnection = (DbConnection)((ICloneable)myConn).Clone();
            newConnection.Open();
            DbCommand cmd = RalmenoData.ReturnCommand(returnSql(), newConnection, dbtype);
            cmd.ExecuteNonQuery();
            newConnection.Close();
        }

        /// <summary>
        /// Used to determine what the type of the field
        /// </summary>
        /// <param name="FieldName">Specify datafield to test</param>
        /// <returns>True if it is a string. False if it is not a string</returns>
        private bool IsStringField(String FieldName, String TableName)
        {
            bool returnValue;
            // Defaults to string, so a missing DataDictionary row, an unlisted type or a query
            // error (ReturnScalar's error text) all leave the value untouched by returnSql's
            // numeric conversions.
            returnValue = true;

            myConn.Open();
            cmd = RalmenoData.ReturnCommand("SELECT DataType FROM DataDictionary WHERE TableName = " + RalmenoData.ParamMarker("table", dbtype) + " AND FieldName = " + RalmenoData.ParamMarker("field", dbtype), myConn, dbtype);
            RalmenoData.AddParameter(cmd, "table", TableName);
            RalmenoData.AddParameter(cmd, "field", FieldName);
            String fieldType = RalmenoData.ReturnScalar(cmd, dbtype);
            myConn.Close();

            if (fieldType != "")
            {
                // Only these four type names, matched exactly and case-sensitively, count as
                // non-string.
                switch (fieldType)
                {
                    case "int":
                        returnValue = false;
                        break;
                    case "tinyint":
                        returnValue = false;
                        break;
                    case "float":
                        returnValue = false;
                        break;
                    case "bit":
                        returnValue = false;
                        break;
                }
            }
            return returnValue;
        }
    }
}
