/*
 * Each test builds what it needs in the shared temp folder. NewDatabase makes a new SQLite file
 * for each call, runs the schema into it and returns the connection closed. Scalar opens, queries
 * and closes around one statement, so a connection must be closed between steps. RalmenoData keeps
 * the last error in a static SqlError, and RalmenoUtilities works on static connections, so the
 * tests that use them depend on the order of their own calls.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.Odbc;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using Microsoft.Win32;
using NUnit.Framework;
using TorteTra;

/// <summary>
/// TorteTra's classes as a caller uses them: RalmenoData, RalmenoDBProxy and RalmenoUtilities over
/// ODBC (unixODBC's SQLite3 driver, no DSN) on a fresh SQLite file made from the stand-in's
/// schema, StringUtility, and RegistryVerification in Mono's registry, kept in a folder of its own.
/// </summary>
public class TorteTraTests
{
    /// <summary>
    /// The "SQL" and "MySQL" types give SqlConnection, while this type gives an OdbcConnection and
    /// passes a Driver= string through as it is.
    /// </summary>
    const string Odbc = "MSSQL";

    /// <summary>
    /// NUnit runs the root SetUpFixture first, so StandInServer.Folder is already set when this
    /// runs.
    /// </summary>
    [OneTimeSetUp]
    public void OwnRegistry()
    {
        // Mono's HKLM is /etc/mono/registry unless this names another folder.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(StandInServer.Folder, "registry"));
    }

    // A closed ODBC connection to a new database with the stand-in's tables.
    static DbConnection NewDatabase()
    {
        var conn = RalmenoData.ReturnConnection("Driver=SQLite3;Database=" + Path.Combine(StandInServer.Folder, Guid.NewGuid().ToString("N") + ".db"), Odbc);
        conn.Open();
        // Lines starting with "--" are dropped before the split on ';', so comment text never
        // becomes part of a statement.
        string schema = string.Join("\n", File.ReadAllLines(Path.Combine(TestContext.CurrentContext.TestDirectory, "schema.sql")).Where(l => !l.StartsWith("--")));
        // The empty pieces, such as the one after the last ';', are skipped.
        foreach (string statement in schema.Split(';').Where(s => s.Trim() != ""))
            RalmenoData.ReturnCommand(statement, conn, Odbc).ExecuteNonQuery();
        conn.Close();
        return conn;
    }

    /// <summary>
    /// The caller must pass a closed connection, because opening one that is already open throws.
    /// </summary>
    static object Scalar(DbConnection conn, string sql)
    {
        conn.Open();
        try { return RalmenoData.ReturnCommand(sql, conn, Odbc).ExecuteScalar(); }
        finally { conn.Close(); }
    }

    [Test]
    public void RalmenoDataRunsCommandsReadersRecordsAndScalarsOverOdbc()
    {
        var conn = NewDatabase();
        Assert.IsInstanceOf<OdbcConnection>(conn);
        conn.Open();
        var insert = RalmenoData.ReturnCommand("INSERT INTO Contacts (CompanyNbr, LastName, City) VALUES (1, " + RalmenoData.ParamMarker("last", Odbc) + ", " + RalmenoData.ParamMarker("city", Odbc) + ")", conn, Odbc);
        RalmenoData.AddParameter(insert, "last", "Lovelace");
        // The assertion below expects this null to come back from the reader as an empty string,
        // not DBNull.
        RalmenoData.AddParameter(insert, "city", null);
        Assert.AreEqual(1, RalmenoData.ReturnNonQuery(insert, Odbc));
        // ReturnCommand gives every command an 1800-second timeout.
        Assert.AreEqual(1800, insert.CommandTimeout);
        // ReturnScalar returns text, so the count 1 arrives as "1", and a NULL column arrives as
        // "".
        Assert.AreEqual("1", RalmenoData.ReturnScalar(RalmenoData.ReturnCommand("SELECT COUNT(*) FROM Contacts", conn, Odbc), Odbc));
        Assert.AreEqual("", RalmenoData.ReturnScalar(RalmenoData.ReturnCommand("SELECT Phone FROM Contacts", conn, Odbc), Odbc));
        using (var reader = RalmenoData.ReturnReader(RalmenoData.ReturnCommand("SELECT LastName, City FROM Contacts", conn, Odbc), Odbc))
        {
            Assert.IsTrue(reader.Read());
            Assert.AreEqual("Lovelace", reader["LastName"]);
            Assert.AreEqual("", reader["City"]);
        }
        var records = RalmenoData.ReturnRecords("SELECT LoginName FROM Users", conn, Odbc);
        // The Users row comes from the seed data in schema.sql.
        Assert.AreEqual("developer", records.Tables[0].Rows[0]["LoginName"]);
        conn.Close();
    }

    [Test]
    public void RalmenoDataKeepsTheErrorOfABadStatement()
    {
        var conn = NewDatabase();
        conn.Open();
        // A failing statement does not throw: ReturnNonQuery gives 0 and the driver message is
        // stored in the static SqlError.
        Assert.AreEqual(0, RalmenoData.ReturnNonQuery(RalmenoData.ReturnCommand("DELETE FROM NoSuchTable", conn, Odbc), Odbc));
        StringAssert.Contains("no such table: NoSuchTable", RalmenoData.SqlError);
        StringAssert.StartsWith("[SQL ERROR] ", RalmenoData.ReturnScalar(RalmenoData.ReturnCommand("SELEC 1", conn, Odbc), Odbc));
        StringAssert.Contains("syntax error", RalmenoData.SqlError);
        // ReturnRecords on a failing query gives a DataSet with no tables.
        Assert.AreEqual(0, RalmenoData.ReturnRecords("SELECT * FROM NoSuchTable", conn, Odbc).Tables.Count);
        StringAssert.Contains("no such table", RalmenoData.SqlError);
        Assert.AreEqual("1", RalmenoData.ReturnScalar(RalmenoData.ReturnCommand("SELECT 1", conn, Odbc), Odbc));
        // A successful call resets SqlError to "", so the value only describes the last call.
        Assert.AreEqual("", RalmenoData.SqlError);
        conn.Close();
    }

    [Test]
    public void OnlySqlAndMySqlUseSqlClientAndAStringWithoutDriverNamesSqlServers()
    {
        Assert.IsInstanceOf<SqlConnection>(RalmenoData.ReturnConnection("Data Source=db1;Initial Catalog=Shop", "SQL"));
        Assert.IsInstanceOf<SqlConnection>(RalmenoData.ReturnConnection("Data Source=db1;Initial Catalog=Shop", "MySQL"));
        var conn = RalmenoData.ReturnConnection("Data Source=db1;Initial Catalog=Shop;User ID=u;Password=p", "MSSQL");
        Assert.IsInstanceOf<OdbcConnection>(conn);
        // The keys are renamed: Data Source becomes Server, Initial Catalog becomes Database, User
        // ID becomes Uid and Password becomes Pwd, and a SQL Server driver name is added in front.
        Assert.AreEqual("Driver={SQL Server};Server=db1;Database=Shop;Uid=u;Pwd=p", conn.ConnectionString);
        // unixODBC here has no driver of that name.
        Assert.Throws<OdbcException>(() => conn.Open());
    }

    /// <summary>
    /// German culture writes 12.5 as 12,5, so the expected '12.5' below shows that the proxy's SQL
    /// text uses a dot.
    /// </summary>
    [Test, SetCulture("de-DE")]
    public void DBProxyInsertsAndUpdatesQuotedValuesByTheDataDictionary()
    {
        var conn = NewDatabase();
        conn.Open();
        // The DataDictionary types InvoiceNbr as int, so the empty string added below becomes '0'.
        // CustomerName and ExternalID have no entry and are written as text, with true becoming
        // 'True'.
        foreach (var (field, type) in new[] { ("CompanyNbr", "int"), ("InvoiceNbr", "int"), ("Total", "float") })
        {
            var cmd = RalmenoData.ReturnCommand("INSERT INTO DataDictionary (TableName, FieldName, DataType) VALUES (?, ?, ?)", conn, Odbc);
            RalmenoData.AddParameter(cmd, "table", "Invoice");
            RalmenoData.AddParameter(cmd, "field", field);
            RalmenoData.AddParameter(cmd, "type", type);
            cmd.ExecuteNonQuery();
        }
        conn.Close();
        var proxy = new RalmenoDBProxy(conn);
        proxy.AddNew("Invoice");
        proxy.Add("CompanyNbr", 1);
        proxy.Add("InvoiceNbr", "");
        proxy.Add("CustomerName", "O'Brien");
        proxy.Add("ExternalID", true);
        proxy.Add("Total", 12.5);
        // Every value is quoted and the apostrophe is doubled.
        Assert.AreEqual("INSERT INTO Invoice (CompanyNbr,InvoiceNbr,CustomerName,ExternalID,Total) VALUES ('1','0','O''Brien','True','12.5')", proxy.returnSql());
        // Update with a key column name inserts the row and returns its new key, which is 1 on a
        // fresh table.
        int id = proxy.Update("ID");
        Assert.AreEqual(1, id);
        // Edit switches the proxy to UPDATE and takes the condition from the text between WHERE
        // and ORDER BY.
        proxy.Edit("SELECT * FROM Invoice WHERE ID = " + id + " ORDER BY ID");
        proxy.Add("InvoiceNbr", 7);
        proxy.Add("CustomerName", "Smith");
        proxy.Add("CustomerName", "Jones");
        // The second CustomerName replaces the first, and Total is left out because it was not
        // added after Edit.
        Assert.AreEqual("UPDATE  Invoice  SET InvoiceNbr = '7',CustomerName = 'Jones' WHERE  ID = 1 ", proxy.returnSql());
        proxy.Update();
        Assert.AreEqual("Jones 7 12.5", Scalar(conn, "SELECT CustomerName || ' ' || InvoiceNbr || ' ' || Total FROM Invoice WHERE ID = 1"));
        // A SELECT with no WHERE clause makes Edit throw.
        Assert.Throws<IndexOutOfRangeException>(() => proxy.Edit("SELECT * FROM Invoice"));
    }

    [Test]
    public void UtilitiesLogPreferencesAndAssignAContactToAMessage()
    {
        RalmenoUtilities.db = "";
        RalmenoUtilities.uConn = NewDatabase();
        // A second connection on the same database file; the clone carries the same connection
        // string.
        RalmenoUtilities.uConn1 = (DbConnection)((ICloneable)RalmenoUtilities.uConn).Clone();
        var conn = RalmenoUtilities.uConn;
        RalmenoUtilities.WriteLog("Can't reach the printer");
        // WriteLog removes the apostrophe from the message and stores it in Form, next to a fixed
        // UserID.
        Assert.AreEqual("*ES Cant reach the printer", Scalar(conn, "SELECT UserID || ' ' || Form FROM ActivityLog"));
        // An insert that fails leaves the shared connection closed for the next call.
        Scalar(conn, "DROP TABLE ActivityLog");
        // Assert.Catch accepts any exception type.
        Assert.Catch(() => RalmenoUtilities.WriteLog("lost"));

        // A preference that was never set reads as "".
        Assert.AreEqual("", RalmenoUtilities.GetPreference("ada", "Theme"));
        Assert.IsTrue(RalmenoUtilities.SetPreference("ada", "Theme", "Dark"));
        // Setting the same user and name again overwrites the row, so the count below stays at
        // one.
        Assert.IsTrue(RalmenoUtilities.SetPreference("ada", "Theme", "Light"));
        Assert.AreEqual("Light", RalmenoUtilities.GetPreference("ada", "Theme"));
        // Scalar runs ExecuteScalar directly, so SQLite's count arrives as a long, not as the
        // string ReturnScalar gives.
        Assert.AreEqual(1L, Scalar(conn, "SELECT COUNT(*) FROM Preferences"));

        conn.Open();
        var contact = RalmenoData.ReturnCommand("INSERT INTO Contacts (CompanyNbr, WorkEMail) VALUES (1, ?)", conn, Odbc);
        RalmenoData.AddParameter(contact, "work", "ada@example.com");
        contact.ExecuteNonQuery();
        conn.Close();
        // The contact is found by its WorkEMail. The repeated call adds no second link and the
        // unknown address adds none, so group_concat shows one row.
        RalmenoUtilities.CreateAssignTo("ada@example.com", "M1");
        RalmenoUtilities.CreateAssignTo("ada@example.com", "M1");
        RalmenoUtilities.CreateAssignTo("nobody@example.com", "M1");
        Assert.AreEqual("M1 contacts 1", Scalar(conn, "SELECT group_concat(MessageID || ' ' || LinkType || ' ' || LinkKey) FROM MessageLink"));
    }

    [Test]
    public void DateDiffIsEndMinusStartInTheUnitAsked()
    {
        DateTime start = new DateTime(2024, 1, 1), end = start.AddDays(365).AddMinutes(90);
        // 365 days and 90 minutes are 365 × 1440 + 90 = 525690 minutes.
        Assert.AreEqual(365 * 1440 + 90, RalmenoUtilities.DateDiff("m", start, end));
        // Swapping the start and end makes the result negative; the unit "S" gives seconds, 525690
        // × 60.
        Assert.AreEqual(-(365 * 1440 + 90) * 60.0, RalmenoUtilities.DateDiff("S", end, start));
        // Days are fractional: 90 / 1440 = 0.0625.
        Assert.AreEqual(365.0625, RalmenoUtilities.DateDiff("d", start, end));
        // The start year is a leap year, so 365 days stay inside one calendar year. Getting 1 year
        // and 4 quarters shows the units come from elapsed time, not from calendar boundaries
        // crossed.
        Assert.AreEqual(1, RalmenoUtilities.DateDiff("yyyy", start, start.AddDays(365)));
        Assert.AreEqual(4, RalmenoUtilities.DateDiff("q", start, start.AddDays(365)));
        // A null unit gives -1.
        Assert.AreEqual(-1, RalmenoUtilities.DateDiff(null, start, end));
    }

    [Test]
    public void StripHtmlAndStringUtilityCutText()
    {
        // Tags are removed with their attributes, including a tag broken across a line. The
        // newline outside the tags stays.
        Assert.AreEqual("Bold and\nnext", RalmenoUtilities.stripHTML("<p class=\"a\"><b>Bold</b> and<br\n/>\nnext</p>"));
        Assert.AreEqual("abc", StringUtility.Left("abcdef", 3));
        Assert.AreEqual("ef", StringUtility.Right("abcdef", 2));
        // Mid counts from 1, so a start of 2 begins at 'b'.
        Assert.AreEqual("bcd", StringUtility.Mid("abcdef", 2, 3));
        Assert.AreEqual("bcdef", StringUtility.Mid("abcdef", 2));
        // Left does not clamp a length longer than the string.
        Assert.Throws<ArgumentOutOfRangeException>(() => StringUtility.Left("abc", 4));
    }

    [Test]
    public void DirectoryCopyOverwritesAndGoesDownOnlyWhenAsked()
    {
        string from = Path.Combine(StandInServer.Folder, Guid.NewGuid().ToString("N")), to = from + "-copy", flat = from + "-flat";
        Directory.CreateDirectory(Path.Combine(from, "sub"));
        File.WriteAllText(Path.Combine(from, "a.txt"), "new");
        File.WriteAllText(Path.Combine(from, "sub", "b.txt"), "b");
        Directory.CreateDirectory(to);
        File.WriteAllText(Path.Combine(to, "a.txt"), "old");
        Directory.CreateDirectory(flat);
        // With the recursive flag set, files that already exist are overwritten and subfolders are
        // copied.
        Assert.IsTrue(RalmenoUtilities.DirectoryCopy(from, to, true));
        Assert.AreEqual("new", File.ReadAllText(Path.Combine(to, "a.txt")));
        Assert.AreEqual("b", File.ReadAllText(Path.Combine(to, "sub", "b.txt")));
        RalmenoUtilities.DirectoryCopy(from, flat, false);
        // Without the flag, only top-level files are copied and no subfolder is created.
        Assert.AreEqual(new[] { "a.txt" }, Directory.GetFileSystemEntries(flat).Select(Path.GetFileName).ToArray());
    }

    [Test]
    public void RegistryKeysOfAnApplication()
    {
        var reg = new RegistryVerification();
        // A new name for each run keeps keys from earlier runs in the same registry folder out of
        // the way.
        string app = "App" + Guid.NewGuid().ToString("N");
        Assert.IsFalse(reg.IsValidApp(app));
        Assert.IsNull(reg.ReturnKeys(app));
        Assert.AreEqual("", reg.GetKey(app, "Port"));
        // InstallService refuses an application that is not yet valid and creates nothing, as the
        // next check shows.
        Assert.IsFalse(reg.InstallService(app, new[] { "Port" }, new[] { "8080" }));
        Assert.IsFalse(reg.IsValidApp(app));
        // After UpgradeClient, the application counts as valid and InstallService writes the names
        // and values in pairs.
        Assert.IsTrue(reg.UpgradeClient("SITE-1", app));
        Assert.IsTrue(reg.InstallService(app, new[] { "Port", "Host" }, new[] { "8080", "h1" }));
        Assert.IsTrue(reg.SetKey(app, "Host", "h2"));
        // The order of the value names is not fixed, so they are sorted before the comparison.
        Assert.AreEqual(new[] { "Host", "Port" }, reg.ReturnKeys(app).OrderBy(k => k).ToArray());
        Assert.AreEqual("h2", reg.GetKey(app, "Host"));
        // The values live under HKLM\SOFTWARE\Ralmeno\<app>.
        Assert.AreEqual("8080", Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Ralmeno\" + app).GetValue("Port"));
    }

    [Test]
    public void SiteIDIsEmptyAndDBTypeMSSQLUntilInstalled()
    {
        var reg = new RegistryVerification();
        // Passing false lets the delete succeed when the key is absent, so the defaults below
        // hold.
        Registry.LocalMachine.DeleteSubKeyTree(@"SOFTWARE\Ralmeno\Installation", false);
        Assert.AreEqual("", reg.ReturnSiteID());
        // With no Installation key, the site ID is "" and the database type defaults to "MSSQL".
        Assert.AreEqual("MSSQL", reg.ReturnDBType());
        reg.SetKey("Installation", "DBType", "SQL");
        Assert.AreEqual("SQL", reg.ReturnDBType());
        // Removing the key again leaves the defaults in place for later tests in the same
        // registry.
        Registry.LocalMachine.DeleteSubKeyTree(@"SOFTWARE\Ralmeno\Installation");
    }
}
