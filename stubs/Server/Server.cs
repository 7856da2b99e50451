// Stand-in server. It stands in for two services of the company that are not in the repository
// and cannot be had: the GeneralServices web service (SOAP 1.1 and JSON, at
// /generalservices/servicesv1a.asmx) and the licensing service (/globalmanagement/licensing.asmx).
// It serves only what the programs in this repository call, in the shapes they send and parse.
// It is for testing on one machine: it listens on
// 127.0.0.1 only and has no hardening.
//
//   mono Server.exe <port> <database file>
//
// Data is kept in SQLite; on the first start the tables come from schema.sql next to the exe.
// SOAP (POST .../servicesv1a.asmx): ReturnDataset, ExecuteNonQuery, ExecuteScalar, GetSchemaTables,
//   GetSchemaColumns, GetSchemaLists, GetCharts. The SOAP Token is NOT checked (VersionUpdate.vb
//   sends the literal "serviceuser"); the raw SQL is SQL Server's dialect, of which only TOP n,
//   [brackets] and GetDate() are translated.
// JSON (GET/POST .../servicesv1a.asmx/<Op>?<query>), Basic auth checked against Users on every
//   route: UserLogin, MessageBox, Charts, any table T (GET filters, POST upsert), NewT, TSearch.
// Page images: GET /images/framework/<file> serves <file> of the folder "images" in the working folder.
// Licensing: CheckSiteID is always false, GetClientData and ReturnConnection always a SOAP fault.
// It never grants a licence.
// Conventions of this stand-in: tables with a CompanyNbr column are scoped to the signed-in user's
// company; a table C with a column <T>ID is a child list of T (each T record carries "C": [rows]);
// a column declared JSON holds a nested object (stored as its text, sent as JSON);
// NewT is a template (all columns null, ID "", child lists []); chart SQL lives in table Charts;
// Users.Password is write-only (never in a JSON reply or in GetSchemaColumns); a GET of a plain
// table with SearchList's Offset/Records keys gets the search reply. SQL values are parameters,
// table and column names come only from the schema; only the Filter of a search and the SQL of the
// SOAP operations and of Charts rows are SQL text, by design.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml;
using System.Xml.Serialization;
using Mono.Data.Sqlite;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Formatting = Newtonsoft.Json.Formatting;

class Column { public string Name, Decl; public char Kind; public bool Hidden; }

class Table
{
    public string Name; public List<Column> Columns = new List<Column>();
    // Columns a request may name (filters, sort, search); Hidden ones (Users.Password) are write-only.
    public Column Col(string name) { var c = Any(name); return c != null && !c.Hidden ? c : null; }
    public Column Any(string name) { return Columns.FirstOrDefault(c => string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase)); }
}

class SignedIn { public long ID, CompanyNbr; }

static class Server
{
    const string GsPath = "/generalservices/servicesv1a.asmx", LicPath = "/globalmanagement/licensing.asmx";
    const string GsNs = "http://www.ralmeno.com/webservices/", LicNs = "http://www.licensing.example/webservices/";
    const string SoapNs = "http://schemas.xmlsoap.org/soap/envelope/";
    static readonly UTF8Encoding Utf8 = new UTF8Encoding(false);
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    static SqliteConnection Db;
    static Dictionary<string, Table> Tables;

    static int Main(string[] args)
    {
        if (args.Length != 2) { Console.Error.WriteLine("usage: mono Server.exe <port> <database file>"); return 2; }
        Db = new SqliteConnection("Data Source=" + args[1] + ";Version=3;");
        Db.Open();
        if (Convert.ToInt64(Cmd("SELECT COUNT(*) FROM sqlite_master WHERE type = 'table'").ExecuteScalar()) == 0)
            Cmd(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql"))).ExecuteNonQuery();
        LoadSchema();
        var listener = new HttpListener();
        listener.Prefixes.Add("http://127.0.0.1:" + int.Parse(args[0]) + "/");
        listener.Start();
        Console.WriteLine("Listening on http://127.0.0.1:" + args[0] + "/ with " + args[1]);
        while (true)
        {
            var c = listener.GetContext();
            try { Handle(c); }
            catch (Exception e) { Console.WriteLine("  error: " + e.Message); try { c.Response.Abort(); } catch { } }
        }
    }

    static void Handle(HttpListenerContext c)
    {
        string raw = c.Request.RawUrl;
        if (raw.StartsWith("http", StringComparison.OrdinalIgnoreCase)) raw = new Uri(raw).PathAndQuery;
        int q = raw.IndexOf('?');
        string path = Uri.UnescapeDataString(q < 0 ? raw : raw.Substring(0, q)).TrimEnd('/');
        string query = q < 0 ? "" : raw.Substring(q + 1), lower = path.ToLowerInvariant();
        Console.WriteLine(c.Request.HttpMethod + " " + (lower.EndsWith("/userlogin") ? path : raw));
        if (lower == GsPath && c.Request.HttpMethod == "POST") Soap(c, GsNs, GeneralOp);
        else if (lower == LicPath && c.Request.HttpMethod == "POST") Soap(c, LicNs, LicensingOp);
        else if (lower.StartsWith(GsPath + "/"))
        {
            JToken reply;
            try { reply = Route(c, path.Substring(GsPath.Length + 1), query); }
            catch (Exception e) { reply = Error(e.Message); }
            Send(c, 200, "application/json; charset=utf-8", reply.ToString(Formatting.None));
        }
        else if (lower.StartsWith("/images/framework/") && File.Exists(Path.Combine("images", Path.GetFileName(path))))
        {
            byte[] b = File.ReadAllBytes(Path.Combine("images", Path.GetFileName(path)));
            c.Response.ContentLength64 = b.Length;
            c.Response.OutputStream.Write(b, 0, b.Length);
            c.Response.Close();
        }
        else Send(c, 404, "text/plain; charset=utf-8", "Not found");
    }

    static void Send(HttpListenerContext c, int status, string type, string text)
    {
        byte[] b = Utf8.GetBytes(text);
        c.Response.StatusCode = status;
        c.Response.ContentType = type;
        c.Response.ContentLength64 = b.Length;
        c.Response.OutputStream.Write(b, 0, b.Length);
        c.Response.Close();
    }

    // ---------------------------------------------------------------- SOAP 1.1, document/literal wrapped

    static void Soap(HttpListenerContext c, string ns, Func<string, Dictionary<string, string>, object> op)
    {
        string name = "";
        try
        {
            var doc = new XmlDocument();
            doc.Load(new StreamReader(c.Request.InputStream, Utf8));
            var nm = new XmlNamespaceManager(doc.NameTable); nm.AddNamespace("soap", SoapNs);
            var call = doc.SelectSingleNode("/soap:Envelope/soap:Body/*", nm) as XmlElement;
            if (call == null || call.NamespaceURI != ns) throw new Exception("No operation of " + ns + " in the request");
            name = call.LocalName;
            var args = call.ChildNodes.OfType<XmlElement>().ToDictionary(e => e.LocalName, e => e.InnerText);
            object result = op(name, args);
            var ms = new MemoryStream();
            using (var w = XmlWriter.Create(ms, new XmlWriterSettings { Encoding = Utf8 }))
            {
                w.WriteStartDocument();
                w.WriteStartElement("soap", "Envelope", SoapNs);
                w.WriteAttributeString("xmlns", "xsi", null, "http://www.w3.org/2001/XMLSchema-instance");
                w.WriteAttributeString("xmlns", "xsd", null, "http://www.w3.org/2001/XMLSchema");
                w.WriteStartElement("Body", SoapNs);
                w.WriteStartElement(name + "Response", ns);
                w.WriteStartElement(name + "Result", ns);
                if (result is DataSet) ((IXmlSerializable)result).WriteXml(w); // the schema, then the diffgram
                else if (result is string[]) foreach (string s in (string[])result) w.WriteElementString("string", ns, s);
                else if (result is bool) w.WriteString((bool)result ? "true" : "false");
                else w.WriteString(Convert.ToString(result, Inv));
                w.WriteEndDocument();
            }
            Send(c, 200, "text/xml; charset=utf-8", Utf8.GetString(ms.ToArray()));
        }
        catch (Exception e)
        {
            Console.WriteLine("  fault: " + e.Message);
            Send(c, 500, "text/xml; charset=utf-8", "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"" + SoapNs +
                "\"><soap:Body><soap:Fault><faultcode>soap:Server</faultcode><faultstring>" + SecurityElementEscape(e.Message) +
                "</faultstring><detail /></soap:Fault></soap:Body></soap:Envelope>");
        }
    }

    static string SecurityElementEscape(string s) { return System.Security.SecurityElement.Escape(s ?? ""); }

    static string Arg(Dictionary<string, string> a, string k) { string v; return a.TryGetValue(k, out v) ? v : ""; }

    static object GeneralOp(string op, Dictionary<string, string> a)
    {
        try
        {
            switch (op)
            {
                case "ReturnDataset": return ReturnDataset(Translate(Arg(a, "SQLString")));
                case "ExecuteNonQuery": return (long)Cmd(Translate(Arg(a, "SQLString"))).ExecuteNonQuery();
                case "ExecuteScalar":
                    object v = Cmd(Translate(Arg(a, "SQLString"))).ExecuteScalar();
                    return v == null || v is DBNull ? 0L : Convert.ToInt64(v, Inv);
                case "GetSchemaTables": return Tables.Keys.OrderBy(k => k, StringComparer.OrdinalIgnoreCase).ToArray();
                case "GetSchemaColumns":
                    var t = Model(Arg(a, "DataTable"));
                    return t == null ? new string[0] : t.Columns.Where(col => !col.Hidden).Select(col => col.Name).ToArray();
                case "GetSchemaLists":
                    var p = Model(Arg(a, "DataTable"));
                    return p == null ? new string[0] : Children(p).Select(ch => ch.Name).ToArray();
                case "GetCharts":
                    var names = new List<string>();
                    using (var r = Cmd("SELECT Chart FROM Charts ORDER BY Chart").ExecuteReader()) while (r.Read()) names.Add(r.GetString(0));
                    return names.ToArray();
            }
            throw new Exception("Unknown operation " + op);
        }
        finally { if (op == "ReturnDataset" || op.StartsWith("Execute")) LoadSchema(); } // raw SQL may change tables
    }

    static object LicensingOp(string op, Dictionary<string, string> a)
    {
        if (op == "CheckSiteID") return false;
        throw new Exception("The licensing stand-in grants no licence (" + op + ")");
    }

    // A DataSet as SqlDataAdapter.Fill makes it: NewDataSet with one table "Table", always present.
    static DataSet ReturnDataset(string sql)
    {
        var ds = new DataSet("NewDataSet");
        // The table "Table" is added even for a statement that returns no rows or columns, whereas
        // SqlDataAdapter.Fill adds no table when the command yields no result set.
        var table = ds.Tables.Add("Table");
        using (var r = Cmd(sql).ExecuteReader())
        {
            int n = r.FieldCount;
            var st = n > 0 ? r.GetSchemaTable() : null;
            var rows = new List<object[]>();
            while (r.Read()) { var v = new object[n]; for (int i = 0; i < n; i++) v[i] = Read(r, i); rows.Add(v); }
            var types = new Type[n];
            for (int i = 0; i < n; i++)
            {
                // Column types come from SQLite's declared type, or, with none declared, from the
                // first non-null value, and a column whose values do not all convert becomes
                // string, with dates as ISO text and blobs as Base64. SqlDataAdapter.Fill instead
                // types each column from SQL Server's own column type.
                types[i] = NetType(r.GetDataTypeName(i));
                if (types[i] == null) { var first = rows.Select(v => v[i]).FirstOrDefault(x => !(x is DBNull)); types[i] = first == null ? typeof(string) : first.GetType(); }
                if (rows.Any(v => !(v[i] is DBNull) && !Converts(v[i], types[i]))) types[i] = typeof(string);
                string name = r.GetName(i), unique = name;
                for (int k = 1; table.Columns.Contains(unique); k++) unique = name + k;
                var col = table.Columns.Add(unique, types[i]);
                col.AllowDBNull = !(st != null && false.Equals(st.Rows[i]["AllowDBNull"])) || rows.Any(v => v[i] is DBNull);
            }
            foreach (var v in rows) table.Rows.Add(v.Select((x, i) => x is DBNull ? x : Conv(x, types[i])).ToArray());
        }
        ds.AcceptChanges();
        return ds;
    }

    static Type NetType(string decl)
    {
        switch (Kind(decl))
        {
            case 'i':
                string d = decl.ToUpperInvariant();
                return d.StartsWith("BIGINT") ? typeof(long) : d.StartsWith("SMALLINT") ? typeof(short) : d.StartsWith("TINYINT") ? typeof(byte) : typeof(int);
            case 'b': return typeof(bool);
            case 'd': return typeof(DateTime);
            case 'r': return typeof(double);
            case 'm': return typeof(decimal);
            case 'x': return typeof(byte[]);
            case 's': return string.IsNullOrEmpty(decl) ? null : typeof(string); // no declared type: from the values
        }
        return typeof(string);
    }

    static bool Converts(object v, Type t) { try { Conv(v, t); return true; } catch { return false; } }

    static object Conv(object v, Type t)
    {
        if (t.IsInstanceOfType(v)) return v;
        if (t == typeof(DateTime)) return DateTime.Parse(Convert.ToString(v, Inv), Inv);
        if (t == typeof(bool) && v is string) { string b = ((string)v).Trim(); return b == "1" || (b != "0" && bool.Parse(b)); }
        if (t == typeof(string)) return v is byte[] ? Convert.ToBase64String((byte[])v) : v is DateTime ? ((DateTime)v).ToString("s") : Convert.ToString(v, Inv);
        if (t == typeof(byte[])) throw new InvalidCastException();
        return Convert.ChangeType(v, t, Inv);
    }

    // ---------------------------------------------------------------- SQL helpers and the schema

    static SqliteCommand Cmd(string sql, params object[] nameValues)
    {
        var cmd = new SqliteCommand(sql, Db);
        for (int i = 0; i + 1 < nameValues.Length; i += 2) cmd.Parameters.AddWithValue((string)nameValues[i], nameValues[i + 1] ?? DBNull.Value);
        return cmd;
    }

    // A value as read; a value that Mono cannot convert to the declared type (a date in another format) as text.
    static object Read(SqliteDataReader r, int i)
    {
        try { return r.GetValue(i) ?? DBNull.Value; } catch { return r.GetString(i); }
    }

    static string Q(string name) { return "\"" + name.Replace("\"", "\"\"") + "\""; }

    // SQL Server -> SQLite, only what the program's own SQL uses: [names], GetDate(), a leading SELECT TOP n.
    static string Translate(string sql)
    {
        var parts = Regex.Split(sql ?? "", "('(?:[^']|'')*'?)"); // odd entries are string literals
        for (int i = 0; i < parts.Length; i += 2)
        {
            parts[i] = Regex.Replace(parts[i], @"\[((?:[^\]]|\]\])*)\]", m => Q(m.Groups[1].Value.Replace("]]", "]")));
            // GetDate() becomes SQLite's datetime('now','localtime'), which yields text in the
            // form yyyy-MM-dd HH:mm:ss rather than SQL Server's datetime value.
            parts[i] = Regex.Replace(parts[i], @"\bgetdate\s*\(\s*\)", "datetime('now','localtime')", RegexOptions.IgnoreCase);
        }
        string s = string.Concat(parts);
        // Only a TOP at the very start of the statement is rewritten, into a LIMIT at the end,
        // with a trailing ';' dropped. A TOP in a subquery or after UNION passes through as
        // written, and TOP n PERCENT or WITH TIES are not understood, though SQL Server accepts
        // all of these.
        var top = Regex.Match(s, @"^\s*select\s+top\s*\(?\s*(\d+)\s*\)?\s", RegexOptions.IgnoreCase);
        if (top.Success) s = "SELECT " + s.Substring(top.Length).TrimEnd().TrimEnd(';') + " LIMIT " + top.Groups[1].Value;
        return s;
    }

    static void LoadSchema()
    {
        var tables = new Dictionary<string, Table>(StringComparer.OrdinalIgnoreCase);
        var names = new List<string>();
        using (var r = Cmd("SELECT name FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%'").ExecuteReader())
            while (r.Read()) names.Add(r.GetString(0));
        foreach (string name in names)
        {
            var t = new Table { Name = name };
            using (var r = Cmd("PRAGMA table_info(" + Q(name) + ")").ExecuteReader())
                while (r.Read())
                {
                    string decl = r.IsDBNull(2) ? "" : r.GetString(2), col = r.GetString(1);
                    t.Columns.Add(new Column { Name = col, Decl = decl, Kind = Kind(decl),
                        Hidden = name.Equals("Users", StringComparison.OrdinalIgnoreCase) && col.Equals("Password", StringComparison.OrdinalIgnoreCase) });
                }
            tables[name] = t;
        }
        Tables = tables;
    }

    // i integer, b boolean, d date/time, r float, m decimal, x blob, s text.
    static char Kind(string decl)
    {
        string d = (decl ?? "").ToUpperInvariant();
        if (d.StartsWith("BIT") || d.StartsWith("BOOL")) return 'b';
        if (d.Contains("DATE") || d.StartsWith("TIME")) return 'd';
        if (d.Contains("INT")) return 'i';
        if (d.Contains("REAL") || d.Contains("FLOA") || d.Contains("DOUB")) return 'r';
        if (d.Contains("DEC") || d.Contains("NUM") || d.Contains("MONEY")) return 'm';
        if (d.Contains("BLOB") || d.Contains("IMAGE") || d.Contains("BINARY")) return 'x';
        return 's';
    }

    static Table Find(string name) { Table t; return name != null && Tables.TryGetValue(name, out t) ? t : null; }

    // A model name as the client uses it: T, NewT or TSearch.
    static Table Model(string name)
    {
        return Find(name) ?? (name.StartsWith("New", StringComparison.OrdinalIgnoreCase) ? Find(name.Substring(3)) : null)
            ?? (name.EndsWith("Search", StringComparison.OrdinalIgnoreCase) ? Find(name.Substring(0, name.Length - 6)) : null);
    }

    // Child lists of T: tables with a column <T>ID (and no column of T with the child's name).
    static IEnumerable<Table> Children(Table t)
    {
        return Tables.Values.Where(ch => ch != t && ch.Any(t.Name + "ID") != null && t.Any(ch.Name) == null).OrderBy(ch => ch.Name);
    }

    // A request value as stored in a column of this kind (dates as yyyy-MM-dd HH:mm:ss, booleans 0/1).
    static object ToDb(Column col, object v)
    {
        if (v == null || v is DBNull) return null;
        string s = v as string;
        if (s != null && s.Trim() == "" && col.Kind != 's') return null;
        try
        {
            switch (col.Kind)
            {
                case 'i': return s != null ? long.Parse(s.Trim(), Inv) : v is bool ? ((bool)v ? 1L : 0L) : Convert.ToInt64(v, Inv);
                case 'r': return s != null ? double.Parse(s.Trim(), Inv) : Convert.ToDouble(v, Inv);
                case 'm': return s != null ? decimal.Parse(s.Trim(), NumberStyles.Float, Inv) : Convert.ToDecimal(v, Inv);
                case 'b':
                    if (s == null) return Convert.ToBoolean(v, Inv) ? 1L : 0L;
                    s = s.Trim().ToLowerInvariant();
                    if (s == "1" || s == "true") return 1L;
                    if (s == "0" || s == "false") return 0L;
                    throw new FormatException();
                case 'd':
                    DateTime dt;
                    if (v is DateTime) dt = (DateTime)v;
                    else if (!DateTime.TryParse(s, Inv, DateTimeStyles.None, out dt) && !DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, out dt))
                        throw new FormatException();
                    return dt.ToString("yyyy-MM-dd HH:mm:ss", Inv);
            }
            return Convert.ToString(v, Inv);
        }
        catch (Exception) { throw new Exception("Column " + col.Name + ": '" + Convert.ToString(v, Inv) + "' is not a valid value"); }
    }

    static JToken ToJson(Column col, object v)
    {
        if (v == null || v is DBNull) return JValue.CreateNull();
        if (col != null && col.Decl.Equals("JSON", StringComparison.OrdinalIgnoreCase) && v is string) return JToken.Parse((string)v);
        if (v is DateTime) return new JValue(((DateTime)v).ToString("yyyy-MM-ddTHH:mm:ss", Inv));
        if (col != null && col.Kind == 'b' && !(v is bool)) { try { return new JValue(Convert.ToInt64(v, Inv) != 0); } catch { } }
        if (v is byte[]) return new JValue(Convert.ToBase64String((byte[])v));
        return new JValue(v);
    }

    // ---------------------------------------------------------------- JSON routes

    static JObject Error(string message) { return new JObject { ["success"] = 0, ["message"] = message }; }

    static List<KeyValuePair<string, string>> ParseQuery(string query)
    {
        var list = new List<KeyValuePair<string, string>>();
        foreach (string part in query.Split('&'))
        {
            if (part == "") continue;
            int e = part.IndexOf('=');
            list.Add(new KeyValuePair<string, string>(Decode(e < 0 ? part : part.Substring(0, e)), e < 0 ? "" : Decode(part.Substring(e + 1))));
        }
        return list;
    }

    static string Decode(string s) { try { return Uri.UnescapeDataString(s); } catch { return s; } }

    static string Get(List<KeyValuePair<string, string>> p, string key)
    {
        return p.Where(kv => kv.Key.Equals(key, StringComparison.OrdinalIgnoreCase)).Select(kv => kv.Value).FirstOrDefault();
    }

    static SignedIn Authorize(string login, string password)
    {
        if (string.IsNullOrEmpty(login)) return null;
        using (var r = Cmd("SELECT ID, CompanyNbr FROM Users WHERE LoginName = @l AND Password = @p", "@l", login, "@p", password ?? "").ExecuteReader())
            return r.Read() ? new SignedIn { ID = r.GetInt64(0), CompanyNbr = r.IsDBNull(1) ? 0 : r.GetInt64(1) } : null;
    }

    static string[] BasicAuth(HttpListenerRequest req)
    {
        string h = req.Headers["Authorization"] ?? "";
        if (!h.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase)) return new string[] { null, null };
        try
        {
            string s = Encoding.UTF8.GetString(Convert.FromBase64String(h.Substring(6).Trim()));
            int i = s.IndexOf(':');
            return i < 0 ? new[] { s, "" } : new[] { s.Substring(0, i), s.Substring(i + 1) };
        }
        catch { return new string[] { null, null }; }
    }

    static JToken Route(HttpListenerContext c, string op, string query)
    {
        var p = ParseQuery(query);
        var basic = BasicAuth(c.Request);
        bool get = c.Request.HttpMethod == "GET", post = c.Request.HttpMethod == "POST";
        if (op.Equals("UserLogin", StringComparison.OrdinalIgnoreCase))
        {
            // The login being made is in the query (a login form has no credentials yet); else the header.
            var who = Get(p, "LoginName") != null ? Authorize(Get(p, "LoginName"), Get(p, "Password")) : Authorize(basic[0], basic[1]);
            if (who == null) return Error("Unauthorized");
            return Records(Find("Users"), who, new[] { new KeyValuePair<string, string>("ID", who.ID.ToString(Inv)) });
        }
        var u = Authorize(basic[0], basic[1]);
        if (u == null) return Error("Unauthorized");

        if (op.Equals("MessageBox", StringComparison.OrdinalIgnoreCase))
        {
            // The text is sent unencoded and may hold '&': take everything after "Type=".
            int i = query.IndexOf("Type=", StringComparison.OrdinalIgnoreCase);
            return new JObject { ["message"] = i < 0 ? "" : Decode(query.Substring(i + 5)), ["Prompt"] = null, ["Height"] = null, ["width"] = null };
        }
        if (get && op.Equals("Charts", StringComparison.OrdinalIgnoreCase) && Get(p, "Chart") != null) return Chart(u, p);

        var t = Find(op);
        if (t != null && get)
        {
            // SearchList sends its own paging keys; a list whose dataModel is the plain table name gets the search reply.
            if (t.Col("Records") == null && t.Col("Offset") == null && (Get(p, "Records") != null || Get(p, "Offset") != null)) return Search(t, u, p);
            return Records(t, u, p);
        }
        if (t != null && post)
        {
            string body = new StreamReader(c.Request.InputStream, Encoding.UTF8).ReadToEnd();
            return Post(t, u, body);
        }
        if (get && op.StartsWith("New", StringComparison.OrdinalIgnoreCase) && (t = Find(op.Substring(3))) != null) return new JArray(Template(t, new HashSet<string>()));
        if (get && op.EndsWith("Search", StringComparison.OrdinalIgnoreCase) && (t = Find(op.Substring(0, op.Length - 6))) != null) return Search(t, u, p);
        return Error("Unknown operation " + c.Request.HttpMethod + " " + op);
    }

    // Rows of T matching equality filters, in the user's company, each with its child lists.
    static JArray Records(Table t, SignedIn u, IEnumerable<KeyValuePair<string, string>> filters, HashSet<string> path = null)
    {
        var where = new List<string>(); var args = new List<object>();
        if (t.Any("CompanyNbr") != null) { where.Add("CompanyNbr = @cn"); args.Add("@cn"); args.Add(u.CompanyNbr); }
        foreach (var kv in filters)
        {
            var col = t.Col(kv.Key);
            if (col == null) throw new Exception("Unknown column " + kv.Key + " in " + t.Name);
            object v = ToDb(col, kv.Value);
            if (v == null) where.Add(Q(col.Name) + " IS NULL");
            else { where.Add(Q(col.Name) + " = @f" + args.Count); args.Add("@f" + args.Count); args.Add(v); }
        }
        string order = t.Any("ID") == null ? "rowid" : "ID";
        if (t.Name.Equals("Users", StringComparison.OrdinalIgnoreCase)) { order = "(ID = @me) DESC, ID"; args.Add("@me"); args.Add(u.ID); } // the signed-in user first
        return Rows(t, u, "SELECT * FROM " + Q(t.Name) + (where.Count > 0 ? " WHERE " + string.Join(" AND ", where) : "") + " ORDER BY " + order, args.ToArray(), path);
    }

    static JArray Rows(Table t, SignedIn u, string sql, object[] args, HashSet<string> path)
    {
        var list = new JArray();
        using (var r = Cmd(sql, args).ExecuteReader())
            while (r.Read())
            {
                var o = new JObject();
                for (int i = 0; i < r.FieldCount; i++)
                {
                    var col = t.Any(r.GetName(i));
                    if (col == null || !col.Hidden) o[r.GetName(i)] = ToJson(col, Read(r, i));
                }
                list.Add(o);
            }
        path = new HashSet<string>(path ?? new HashSet<string>(), StringComparer.OrdinalIgnoreCase) { t.Name };
        var children = Children(t).Where(ch => !path.Contains(ch.Name)).ToList();
        if (children.Count > 0 && t.Any("ID") != null)
            foreach (JObject o in list)
                foreach (var ch in children)
                    o[ch.Name] = Records(ch, u, new[] { new KeyValuePair<string, string>(t.Name + "ID", (string)o["ID"]) }, path);
        return list;
    }

    // Every column of T with null values, ID empty, and empty child lists.
    static JObject Template(Table t, HashSet<string> path)
    {
        var o = new JObject();
        foreach (var col in t.Columns.Where(col => !col.Hidden)) o[col.Name] = col.Name.Equals("ID", StringComparison.OrdinalIgnoreCase) ? (JToken)"" : JValue.CreateNull();
        foreach (var ch in Children(t)) o[ch.Name] = new JArray();
        return o;
    }

    // SearchList: Filter (an SQL condition of the page model), Sort "<col> ASC|DESC", Search, Offset, Records.
    static JObject Search(Table t, SignedIn u, List<KeyValuePair<string, string>> p)
    {
        var where = new List<string>(); var args = new List<object>();
        if (t.Any("CompanyNbr") != null) { where.Add("CompanyNbr = @cn"); args.Add("@cn"); args.Add(u.CompanyNbr); }
        string filter = (Get(p, "Filter") ?? "").Trim(), search = Get(p, "Search") ?? "", sort = (Get(p, "Sort") ?? "").Trim();
        if (filter != "") where.Add("(" + Translate(filter) + ")");
        if (search != "")
        {
            var text = t.Columns.Where(col => col.Kind == 's' && !col.Hidden).Select(col => Q(col.Name) + " LIKE @s").ToList();
            where.Add(text.Count == 0 ? "0" : "(" + string.Join(" OR ", text) + ")");
            args.Add("@s"); args.Add("%" + search + "%");
        }
        string order = t.Any("ID") == null ? "rowid" : "ID";
        if (sort != "")
        {
            var words = sort.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            var col = t.Col(words[0]);
            string dir = words.Length > 1 ? words[1].ToUpperInvariant() : "ASC";
            if (col == null || words.Length > 2 || (dir != "ASC" && dir != "DESC")) throw new Exception("Bad Sort '" + sort + "' for " + t.Name);
            order = Q(col.Name) + " " + dir + ", " + order;
        }
        long offset, records;
        if (!long.TryParse(Get(p, "Offset"), out offset) || offset < 0) offset = 0;
        if (!long.TryParse(Get(p, "Records"), out records) || records <= 0) records = -1;
        string cond = where.Count > 0 ? " WHERE " + string.Join(" AND ", where) : "";
        long count = Convert.ToInt64(Cmd("SELECT COUNT(*) FROM " + Q(t.Name) + cond, args.ToArray()).ExecuteScalar());
        args.AddRange(new object[] { "@lim", records, "@off", offset });
        var items = Rows(t, u, "SELECT * FROM " + Q(t.Name) + cond + " ORDER BY " + order + " LIMIT @lim OFFSET @off", args.ToArray(), null);
        return new JObject { ["CurrentOffset"] = offset, ["RecordCount"] = count, ["items"] = items };
    }

    static JToken Post(Table t, SignedIn u, string body)
    {
        var data = JsonConvert.DeserializeObject<JToken>(body, new JsonSerializerSettings { DateParseHandling = DateParseHandling.None });
        var list = data as JArray ?? (data is JObject ? new JArray(data) : null);
        if (list == null) return Error("The body must be a JSON array of " + t.Name + " records");
        var ids = new JArray();
        using (var tx = Db.BeginTransaction())
        {
            foreach (var o in list)
            {
                if (!(o is JObject)) throw new Exception("Each element must be a JSON object");
                ids.Add(Upsert(t, u, (JObject)o, new HashSet<string>(StringComparer.OrdinalIgnoreCase)).ToString(Inv));
            }
            tx.Commit();
        }
        return new JObject { ["success"] = 1, ["message"] = "", ["results"] = ids };
    }

    // Insert (ID null, empty or 0) or update by ID; then the child lists present in the element.
    static long Upsert(Table t, SignedIn u, JObject o, HashSet<string> path)
    {
        bool scoped = t.Any("CompanyNbr") != null, hasId = t.Any("ID") != null;
        var cols = new List<string>(); var args = new List<object>();
        long id = 0;
        foreach (var prop in o.Properties())
        {
            var col = t.Any(prop.Name);
            if (col == null || (scoped && col.Name.Equals("CompanyNbr", StringComparison.OrdinalIgnoreCase))) continue;
            object v = prop.Value is JValue ? ((JValue)prop.Value).Value : prop.Value.ToString(Formatting.None);
            if (hasId && col.Name.Equals("ID", StringComparison.OrdinalIgnoreCase)) { id = Convert.ToInt64(ToDb(col, v) ?? 0L); continue; }
            cols.Add(col.Name); args.Add("@v" + args.Count); args.Add(ToDb(col, v));
        }
        if (id == 0)
        {
            if (scoped) { cols.Add("CompanyNbr"); args.Add("@v" + args.Count); args.Add(u.CompanyNbr); }
            string names = string.Join(", ", cols.Select(Q)), values = string.Join(", ", Enumerable.Range(0, cols.Count).Select(i => (string)args[2 * i]));
            Cmd("INSERT INTO " + Q(t.Name) + (cols.Count == 0 ? " DEFAULT VALUES" : " (" + names + ") VALUES (" + values + ")"), args.ToArray()).ExecuteNonQuery();
            id = Convert.ToInt64(Cmd("SELECT last_insert_rowid()").ExecuteScalar());
        }
        else
        {
            string cond = " WHERE ID = @id" + (scoped ? " AND CompanyNbr = @cn" : "");
            args.AddRange(new object[] { "@id", id, "@cn", u.CompanyNbr });
            if (Convert.ToInt64(Cmd("SELECT COUNT(*) FROM " + Q(t.Name) + cond, args.ToArray()).ExecuteScalar()) == 0)
                throw new Exception(t.Name + " with ID " + id + " not found to update");
            if (cols.Count > 0)
                Cmd("UPDATE " + Q(t.Name) + " SET " + string.Join(", ", cols.Select((cn, i) => Q(cn) + " = " + args[2 * i])) + cond, args.ToArray()).ExecuteNonQuery();
        }
        path.Add(t.Name);
        foreach (var ch in Children(t).Where(ch => !path.Contains(ch.Name)))
        {
            var prop = o.Properties().FirstOrDefault(pr => pr.Name.Equals(ch.Name, StringComparison.OrdinalIgnoreCase));
            if (prop == null || !(prop.Value is JArray)) continue;
            string fk = ch.Any(t.Name + "ID").Name;
            foreach (var row in prop.Value.OfType<JObject>())
            {
                foreach (var old in row.Properties().Where(pr => pr.Name.Equals(fk, StringComparison.OrdinalIgnoreCase)).ToList()) old.Remove();
                row[fk] = id;
                Upsert(ch, u, row, new HashSet<string>(path, StringComparer.OrdinalIgnoreCase));
            }
        }
        return id;
    }

    // Charts?Chart=<name>&<params>: the chart's SQL (table Charts) returns Label, Text, Value rows.
    static JToken Chart(SignedIn u, List<KeyValuePair<string, string>> p)
    {
        string name = Get(p, "Chart");
        object sqlValue = Cmd("SELECT SQL FROM Charts WHERE Chart = @c", "@c", name).ExecuteScalar();
        if (sqlValue == null || sqlValue is DBNull) return Error("Chart " + name + " not found");
        string sql = Translate((string)sqlValue);
        var cmd = Cmd(sql);
        foreach (var kv in p.Where(kv => Regex.IsMatch(kv.Key, @"^\w+$") && !kv.Key.Equals("Chart", StringComparison.OrdinalIgnoreCase)))
            if (!cmd.Parameters.Contains("@" + kv.Key)) cmd.Parameters.AddWithValue("@" + kv.Key, kv.Value);
        if (!cmd.Parameters.Contains("@CompanyNbr")) cmd.Parameters.AddWithValue("@CompanyNbr", u.CompanyNbr);
        if (!cmd.Parameters.Contains("@UserID")) cmd.Parameters.AddWithValue("@UserID", u.ID);
        var sets = new List<JObject>();
        using (var r = cmd.ExecuteReader())
        {
            Func<string, int> ord = n => { for (int i = 0; i < r.FieldCount; i++) if (r.GetName(i).Equals(n, StringComparison.OrdinalIgnoreCase)) return i; return -1; };
            int li = ord("Label"), ti = ord("Text"), vi = ord("Value");
            if (li < 0 || ti < 0 || vi < 0) return Error("The SQL of chart " + name + " must return Label, Text and Value");
            while (r.Read())
            {
                string label = Convert.ToString(Read(r, li), Inv);
                var set = sets.FirstOrDefault(s => (string)s["Label"] == label);
                if (set == null) sets.Add(set = new JObject { ["Label"] = label, ["fillColor"] = null, ["datapoint"] = new JArray() });
                object v = Read(r, vi);
                ((JArray)set["datapoint"]).Add(new JObject { ["Text"] = Convert.ToString(Read(r, ti), Inv), ["Value"] = v is DBNull ? 0.0 : Convert.ToDouble(v, Inv) });
            }
        }
        return new JObject { ["dataset"] = new JArray(sets) };
    }
}
