/*
 * Static database and file helpers that share db, the dbtype string, and two connections, uConn
 * and uConn1, which must be assigned and left closed before any call, since each method opens them
 * and closes them again. They log activity, keep per-user preferences, link a contact found by
 * email to a message, and provide date difference, HTML stripping and directory copying.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Data.Odbc;
using System.Data.Common;
using System.IO;
using System.Security.Cryptography;
using System.Text.RegularExpressions;
using Microsoft.Win32;

namespace TorteTra
{
    public static class RalmenoUtilities
    {
        public static String db = "";
        public static DbConnection uConn;
        /// <summary>
        /// Second connection, so commands can run while a reader still holds uConn.
        /// </summary>
        public static DbConnection uConn1;
        public static DataSet allEmployees = null;


        public static void WriteLog(String msg)
        {
            uConn.Open();
            try
            {
                // The message has single quotes removed rather than doubled, and the time is
                // written in the current culture's format.
                DbCommand cmd = RalmenoData.ReturnCommand("INSERT INTO ActivityLog (UserID, [DateTime],[Form]) VALUES ('*ES','" + DateTime.Now.ToString() + "','" + msg.Replace("'", "") + "')", uConn, db);
                // Errors propagate, but the finally block still closes uConn.
                cmd.ExecuteNonQuery();
            }
            finally
            {
                uConn.Close();
            }
        }

        public static Double DateDiff(String howtocompare, DateTime startDate, DateTime endDate)
        {
            Double diff = 0;

            try
            {
                // Negative when endDate is before startDate.
                TimeSpan TS = new TimeSpan(endDate.Ticks - startDate.Ticks);
                // Units match case-insensitively and any unlisted unit gives days. Example: 730
                // days apart gives 2 for yyyy and 8 for q, as a year counts as 365 days.
                switch (howtocompare.ToLower())
                {
                    case "m":
                        diff = TS.TotalMinutes;
                        break;
                    case "s":
                        diff = TS.TotalSeconds;
                        break;
                    case "t":
                        diff = Convert.ToDouble(TS.Ticks);
                        break;
                    case "mm":
                        diff = TS.TotalMilliseconds;
                        break;
                    case "yyyy":
                        diff = TS.TotalDays / 365;
                        break;
                    case "q":
                        diff = TS.TotalDays / 365 * 4;
                        break;
                    default:
                        diff = TS.TotalDays;
                        break;
                }
            }
            catch (Exception)
            {
                // A null unit string throws inside the try and yields -1.
                diff = -1;
            }
            return diff;
        }


        public static void CreateAssignTo(String assign, String key)
        {
            uConn.Open();
            try
            {
                DbCommand contactCmd = RalmenoData.ReturnCommand("SELECT * FROM [Contacts] WHERE ([HomeEMail] = " + RalmenoData.ParamMarker("home", db) + " OR [WorkEMail] = " + RalmenoData.ParamMarker("work", db) + ")", uConn, db);
                RalmenoData.AddParameter(contactCmd, "home", assign);
                RalmenoData.AddParameter(contactCmd, "work", assign);
                // Only the first matching contact is used.
                using (DbDataReader li = contactCmd.ExecuteReader())
                {
                    if (li.Read())
                    {
                        uConn1.Open();
                        // The contact ID is read from the still-open reader on uConn, which is why
                        // this query runs on uConn1.
                        DbCommand linkCmd = RalmenoData.ReturnCommand("SELECT ID FROM [MessageLink] WHERE [LinkType] = 'contacts' AND [LinkKey] = '" + li["ID"].ToString() + "' AND [MessageID] = " + RalmenoData.ParamMarker("key", db), uConn1, db);
                        RalmenoData.AddParameter(linkCmd, "key", key);
                        String id = RalmenoData.ReturnScalar(linkCmd, db);
                        uConn1.Close();
                        // Inserts a link only when none exists for this contact and message; a
                        // query error returns [SQL ERROR] text, which is not empty, so no link is
                        // inserted.
                        if (id == "")
                        {
                            uConn1.Open();
                            DbCommand insertCmd = RalmenoData.ReturnCommand("INSERT INTO [MessageLink] (MessageID,LinkType,LinkKey) VALUES (" + RalmenoData.ParamMarker("key", db) + ",'contacts'," + li["ID"].ToString() + ")", uConn1, db);
                            RalmenoData.AddParameter(insertCmd, "key", key);
                            insertCmd.ExecuteNonQuery();
                            uConn1.Close();
                        }
                    }
                }
            }
            finally
            {
                // Close on a closed connection does nothing, so both closes run on every path
                // without error.
                uConn1.Close();
                uConn.Close();
            }
        }

        public static String GetPreference(String userid, String prefname)
        {
            uConn.Open();
            DbCommand cmd = RalmenoData.ReturnCommand("SELECT PreferenceValue FROM Preferences WHERE Preference = " + RalmenoData.ParamMarker("pref", db) + " AND UserID = " + RalmenoData.ParamMarker("user", db), uConn, db);
            RalmenoData.AddParameter(cmd, "pref", prefname);
            RalmenoData.AddParameter(cmd, "user", userid);
            // Empty when no row matches, and [SQL ERROR] text on a query error.
            String pref = RalmenoData.ReturnScalar(cmd, db);
            uConn.Close();
            return pref;
        }

        public static bool SetPreference(String userid, String prefname, String prefvalue)
        {
            uConn.Open();
            try
            {
                DbCommand updateCmd = RalmenoData.ReturnCommand("UPDATE Preferences SET PreferenceValue = " + RalmenoData.ParamMarker("value", db) + " WHERE Preference = " + RalmenoData.ParamMarker("pref", db) + " AND UserID = " + RalmenoData.ParamMarker("user", db), uConn, db);
                RalmenoData.AddParameter(updateCmd, "value", prefvalue);
                RalmenoData.AddParameter(updateCmd, "pref", prefname);
                RalmenoData.AddParameter(updateCmd, "user", userid);
                // Updates first and inserts only when no row matched, so an existing preference is
                // overwritten rather than duplicated.
                if (updateCmd.ExecuteNonQuery() == 0)
                {
                    DbCommand insertCmd = RalmenoData.ReturnCommand("INSERT INTO Preferences (PreferenceValue, Preference, UserID) VALUES (" + RalmenoData.ParamMarker("value", db) + "," + RalmenoData.ParamMarker("pref", db) + "," + RalmenoData.ParamMarker("user", db) + ")", uConn, db);
                    RalmenoData.AddParameter(insertCmd, "value", prefvalue);
                    RalmenoData.AddParameter(insertCmd, "pref", prefname);
                    RalmenoData.AddParameter(insertCmd, "user", userid);
                    insertCmd.ExecuteNonQuery();
                }
            }
            finally
            {
                uConn.Close();
            }
            // True whenever it returns; failures surface as exceptions.
            return true;
        }

        public static String stripHTML(string htmlString)
        {
            //strip off the HTML
            string pattern = @"<(.|\n)*?>";
            // Removes every span from < to the nearest >, across lines. Example: <b>Hi</b> gives
            // Hi; a < with no later > stays.
            return Regex.Replace(htmlString, pattern, string.Empty);
        }

        public static bool DirectoryCopy(string srcDirectory, string destDirectory, bool copyDirectory)
        {
            // destDirectory must already exist, since only nested directories are created;
            // existing files are overwritten.
            DirectoryInfo dirInfo = new DirectoryInfo(srcDirectory);
            for (int i = 0; i < dirInfo.GetFileSystemInfos().Length; i++)
            {
                FileSystemInfo fileInfo = dirInfo.GetFileSystemInfos()[i];
                String destFile = Path.Combine(destDirectory, fileInfo.Name);
                if (fileInfo is System.IO.FileInfo)
                {
                    System.IO.File.Copy(fileInfo.FullName, destFile, true);
                }
                else if (copyDirectory)
                {
                    Directory.CreateDirectory(destFile);
                    // The recursion passes true, so once subdirectories are copied every deeper
                    // level is copied too.
                    DirectoryCopy(fileInfo.FullName, destFile, true);
                }
            }
            // True whenever it returns; failures throw.
            return true;
        }       
    }
}
