Imports System.IO
Imports System.Net
Imports System.Web.Script.Serialization
Imports Guna.UI2.WinForms
Imports Keyoti.RapidSpell
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json
Imports okControls.okHTMLEditor
Imports SharedClass
Imports Twilio.Rest.Api.V2010.Account

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a Visual Basic source file for one database table. The file holds a paging list
    ''' class, a list-item class, a record class with one field per column, a helper that turns a
    ''' request query string into a SELECT statement, and two JSON web methods. One method lists
    ''' record IDs; the other returns full records on GET and inserts or updates posted records for
    ''' any other HTTP method. Column names and types are read once from the live table, and every
    ''' loop below reuses them, so the generated fields, readers and SQL stay in step.
    ''' </summary>
    Private Sub GenerateDataModelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerateDataModelToolStripMenuItem.Click

        ' InputBox returns an empty string when cancelled or left blank. The > "" comparison is
        ' then False and nothing is written; any non-empty name passes.
        Dim TableName As String = InputBox("Enter the table name to generate a model for")
        If TableName > "" Then
            ' Each table gets its own file, named after it, in a fixed folder. Running again for
            ' the same table replaces the file, because the first write below does not append.
            Dim FilePath As String = "C:\Ralmeno\OneApp\" & TableName & ".vb"
            ' Closing brackets in the name are doubled so the bracketed identifier stays a single
            ' name. TOP 1 keeps the read small, since only the result's column metadata is used.
            ' Tables(0) is read without a check, so the helper must return at least one table.
            Dim DS As DataSet = ReturnRecords("SELECT TOP 1 * FROM [" & TableName.Replace("]", "]]") & "]")
            If DS.Tables(0).Columns.Count > 0 Then
                ' This is the only write with append set to False, so it creates or truncates the
                ' file. Every later write appends, and the order of the writes is the order of the
                ' generated source.
                My.Computer.FileSystem.WriteAllText(FilePath, "'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''" & vbCrLf, False)
                My.Computer.FileSystem.WriteAllText(FilePath, "'''' " & TableName & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(FilePath, "'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''" & vbCrLf, True)
                ' The List class holds one page of results: the offset the page started at, a
                ' total count that the search method fills only for the first page, and the items.
                My.Computer.FileSystem.WriteAllText(FilePath, "Public Class " & TableName & "List" & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Public CurrentOffset As Long" & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Public RecordCount as Long" & vbCrLf, True)
                ' items starts as an empty list, so a page with no rows serializes as an empty
                ' JSON array rather than null.
                My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Public items as New List(Of " & TableName & "ListItem)" & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(FilePath, "End Class" & vbCrLf, True)
                ' List items carry only the ID, so the search method returns keys and callers read
                ' full records through the other method.
                My.Computer.FileSystem.WriteAllText(FilePath, "Public Class " & TableName & "ListItem" & vbCrLf, True)
                ' The list item's ID is always declared as a non-nullable Long, whatever the
                ' table's own ID column type is.
                My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Public ID As Long" & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(FilePath, "End Class" & vbCrLf, True)
                ' The record class gets one public field per column, in the column order of the
                ' query result.
                My.Computer.FileSystem.WriteAllText(FilePath, "Public Class " & TableName & vbCrLf, True)
                For Each DC As DataColumn In DS.Tables(0).Columns
                    ' Alias is a reserved word in Visual Basic, so the field must be written as
                    ' [Alias]. The rename is made on the DataColumn itself and stays in the shared
                    ' DataSet. Later loops therefore see "[Alias]", their own lowercase check no
                    ' longer matches, and they keep the bracketed form for member access while
                    ' stripping the brackets for lookups by column name.
                    If DC.ColumnName.ToLower = "alias" Then DC.ColumnName = "[Alias]"
                    ' The field is declared with the bare name, and its type is appended to the
                    ' same generated line by the Select below.
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Public " & DC.ColumnName.Replace("[", "").Replace("]", "") & " AS ", True)
                    ' Types are mapped by their .NET type name. Nullable columns get Nullable(Of
                    ' ...) so a generated record can tell an absent value from zero or False,
                    ' which the update code depends on through HasValue.
                    Select Case DC.DataType.ToString
                        Case "System.Int16"
                            If DC.AllowDBNull Then
                                ' Smallint (Int16) columns are declared as Integer, one size wider
                                ' than the column.
                                My.Computer.FileSystem.WriteAllText(FilePath, "Nullable(Of Integer)" & vbCrLf, True)
                            Else
                                My.Computer.FileSystem.WriteAllText(FilePath, "Integer" & vbCrLf, True)
                            End If
                        ' Int32 columns are declared as Long, which is wider than the column, so
                        ' any stored value fits the field.
                        Case "System.Int32"
                            If DC.AllowDBNull Then
                                My.Computer.FileSystem.WriteAllText(FilePath, "Nullable(Of Long)" & vbCrLf, True)
                            Else
                                My.Computer.FileSystem.WriteAllText(FilePath, "Long" & vbCrLf, True)
                            End If
                        Case "System.Int64"
                            If DC.AllowDBNull Then
                                My.Computer.FileSystem.WriteAllText(FilePath, "Nullable(Of System.Int64)" & vbCrLf, True)
                            Else
                                My.Computer.FileSystem.WriteAllText(FilePath, "System.Int64" & vbCrLf, True)
                            End If
                        ' Date columns follow the same rule as the numbers and are nullable only
                        ' when the column allows nulls.
                        Case "System.DateTime"
                            If DC.AllowDBNull Then
                                My.Computer.FileSystem.WriteAllText(FilePath, "Nullable(Of Date)" & vbCrLf, True)
                            Else
                                My.Computer.FileSystem.WriteAllText(FilePath, "Date" & vbCrLf, True)
                            End If
                        ' String is a reference type and can already hold Nothing, so it has no
                        ' nullable variant. The later null checks for strings use Is Nothing
                        ' instead of HasValue.
                        Case "System.String"
                            My.Computer.FileSystem.WriteAllText(FilePath, "String" & vbCrLf, True)
                        Case "System.Boolean"
                            If DC.AllowDBNull Then
                                My.Computer.FileSystem.WriteAllText(FilePath, "Nullable(Of Boolean)" & vbCrLf, True)
                            Else
                                My.Computer.FileSystem.WriteAllText(FilePath, "Boolean" & vbCrLf, True)
                            End If
                        Case "System.Double"
                            If DC.AllowDBNull Then
                                My.Computer.FileSystem.WriteAllText(FilePath, "Nullable(Of Double)" & vbCrLf, True)
                            Else
                                My.Computer.FileSystem.WriteAllText(FilePath, "Double" & vbCrLf, True)
                            End If
                        ' Any other type is written by its full .NET name, with array brackets
                        ' turned into Visual Basic parentheses: a column reported as System.Byte[]
                        ' becomes System.Byte(). These types are never made nullable here,
                        ' whatever AllowDBNull says.
                        Case Else
                            My.Computer.FileSystem.WriteAllText(FilePath, DC.DataType.ToString.Replace("[", "(").Replace("]", ")") & vbCrLf, True)
                    End Select
                Next
            End If
            ' Closes the record class.
            My.Computer.FileSystem.WriteAllText(FilePath, "End Class" & vbCrLf & vbCrLf, True)
            ' The generated helper splits the query string on & and each part on =. It keeps only
            ' parts with exactly one = (UBound 1) and matches the trimmed, lowercased key. usn,
            ' from and since all set the same USN value, a later duplicate key overwrites an
            ' earlier one, and unknown keys are ignored.
            My.Computer.FileSystem.WriteAllText(FilePath, "Public Function Return" & TableName & "SQLString(ByVal CompanyNbr as Long, ByVal QueryString as string) as String" & vbCrLf, True)
            ' All parsed values are strings that start empty, so "not given" is tested with = ""
            ' or > "" throughout the helper.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim USN as String = """"" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim Search as String = """"" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim Records as String = """"" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim Offset as String = """"" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim ID as String = """"" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "dim QueryStringsplit() as string" & vbCrLf, True)
            ' The split is done on the text as passed in, with no URL decoding; both web methods
            ' unescape the query string before calling the helper.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "QueryStringSplit = split(QueryString,""&"")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "For qix as integer = 0 to ubound(QueryStringSplit)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Dim ParamSplit() as string = split(QueryStringSplit(qix),""="")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "If ubound(ParamSplit) = 1 then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "select case ParamSplit(0).Trim.ToLower" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "case ""usn"", ""from"", ""since""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "USN = ParamSplit(1).Trim" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "case ""search""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Search = ParamSplit(1).Trim" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "case ""records""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Records = ParamSplit(1).Trim" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "case ""offset""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Offset = ParamSplit(1).Trim" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "case ""id""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "ID = ParamSplit(1).Trim" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "End Select" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Next" & vbCrLf, True)
            ' When a value is not given, Records defaults to 5000 and Offset to 0.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "If Records = """" Then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Records = ""5000""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "If Offset = """" Then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Offset = ""0""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End If" & vbCrLf, True)
            ' The CLng round trips make each value numeric before it is pasted into SQL: " 012"
            ' becomes "12", and a non-numeric value throws, which the calling web method catches.
            ' ID and USN are normalized only when given; Offset and Records always, because they
            ' have defaults by this point.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "If ID > """" Then ID = CLng(ID).ToString" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "If USN > """" Then USN = CLng(USN).ToString" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Offset = CLng(Offset).ToString" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Records = CLng(Records).ToString" & vbCrLf, True)
            ' A request with an ID returns that single record for the company, with no ordering or
            ' paging. Otherwise the result is filtered by company, narrowed to rows after a USN or
            ' ordered by ID, and then paged.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "If ID > """" Then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Return ""SELECT * FROM " & TableName & " WHERE CompanyNbr = "" & CompanyNbr & "" AND ID = "" & ID" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Else" & vbCrLf, True)
            ' The trailing space after the company number separates it from the next clause.
            ' Example: CompanyNbr 7 with "usn=5&records=10&offset=20" gives "SELECT * FROM T WHERE
            ' CompanyNbr = 7 AND USN > 5 ORDER BY USN OFFSET 20 ROWS FETCH NEXT 10 ROWS ONLY".
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Dim SQLSearchStatement as string = ""SELECT * FROM " & TableName & " WHERE CompanyNbr = "" & CompanyNbr & "" """ & vbCrLf, True)
            ' The search branch is emitted empty except for a placeholder comment. The Search
            ' value is parsed but does not change the SQL until fields are added to the generated
            ' file by hand.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "If Search > """" Then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "' add search fields here" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "If USN > """" Then" & vbCrLf, True)
            ' With a USN the rows are ordered by USN, so a client can page through rows after that
            ' number; without one they are ordered by ID.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "SQLSearchStatement = SQLSearchStatement & ""AND USN > "" & USN & "" ORDER BY USN """ & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Else" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "SQLSearchStatement = SQLSearchStatement & "" ORDER BY ID """ & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "End If" & vbCrLf, True)
            ' Records has already been defaulted, so the paging clause is always added here. The
            ' spaces around the generated pieces matter: ORDER BY ends with a space so OFFSET
            ' follows it, and the search method later looks for " OFFSET 0 " and " OFFSET " with
            ' spaces on both sides.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "if Records > """" then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "SQLSearchStatement = SQLSearchStatement & ""OFFSET "" & Offset & "" ROWS FETCH NEXT "" & Records & "" ROWS ONLY""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "return SQLSearchStatement" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, "End Function" & vbCrLf & vbCrLf, True)
            ' The attributes let the generated sub be called over HTTP GET with a JSON response
            ' format. The method writes its JSON straight to the response instead of returning a
            ' value.
            My.Computer.FileSystem.WriteAllText(FilePath, "<WebMethod()> _" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, "<ScriptMethod(ResponseFormat:=ResponseFormat.Json, UseHttpGet:=True, XmlSerializeString:=False)> _" & vbCrLf, True)
            ' The generated search method authorizes the call, resolves the company, logs the
            ' request, and on GET returns one page of IDs as a List object.
            My.Computer.FileSystem.WriteAllText(FilePath, "Public Sub " & TableName & "sSearch()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim RegistryVerification As New TorteTra.RegistryVerification" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim SqlConnection As DbConnection" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim SQLConnectionString As String" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim SQLCommand As DbCommand" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim DBType As String" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim CompanyNbr AS Long = 0" & vbCrLf, True)
            ' APIResults carries the success flag, message and results for every reply that is not
            ' a data listing.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim APIResults as new APIResults" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim context As HttpContext = System.Web.HttpContext.Current " & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "dim eltot as new stopwatch" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "eltot.start" & vbCrLf & vbCrLf, True)
            ' Authorize is given the raw Authorization header. On success the empty Then branch
            ' falls through; otherwise an Unauthorized result is written and the method ends.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim APICredentials as APICredentials = Authorize(HttpContext.Current.Request.Headers(""Authorization"").ToString)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "If APICredentials.Success then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Else" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "ApiResults.success = 0" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "APIResults.message = ""Unauthorized""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "context.Response.Write(Newtonsoft.Json.JsonConvert.SerializeObject(ApiResults))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "exit sub" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End If" & vbCrLf & vbCrLf, True)
            ' Two connections are built in turn. The first comes from the site's registry settings
            ' and is used only to find the Company row whose HostHeader or HostHeader2 equals the
            ' requested server name. That row's connection string and ID then replace it, so every
            ' later query runs against that company's database and is filtered by its number.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SQLConnectionString = RegistryVerification.ReturnSQLConnection(RegistryVerification.ReturnSiteID(), """")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "DBType = RegistryVerification.ReturnDBType()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SqlConnection = RalmenoData.ReturnConnection(SQLConnectionString, DBType)" & vbCrLf, True)
            ' Single quotes in the server name are doubled before it is pasted into the lookup
            ' query.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim CompanyTable As DataSet = RalmenoData.ReturnRecords(""SELECT * FROM Company WHERE HostHeader = '"" & System.Web.HttpContext.Current.Request.ServerVariables(""SERVER_NAME"").Replace(""'"",""''"") & ""' OR HostHeader2 = '"" & System.Web.HttpContext.Current.Request.ServerVariables(""SERVER_NAME"").Replace(""'"",""''"") & ""'"", SqlConnection, DBType)" & vbCrLf, True)
            ' Rows(0) is read without a check, so a host name that matches no Company row throws
            ' here.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SQLConnectionString = CompanyTable.Tables(0).Rows(0)(""ConnectionString"").ToString" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "CompanyNbr = CompanyTable.Tables(0).Rows(0)(""ID"")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SqlConnection = RalmenoData.ReturnConnection(SQLConnectionString, DBType)" & vbCrLf & vbCrLf, True)
            ' Encoded double quotes (%22) are removed before unescaping, and then + becomes a
            ' space, as in form encoding: "search=%22big+box%22" becomes "search=big box".
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim QueryString as string = HttpContext.Current.Request.QueryString.ToString.Replace(""%22"","""")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "QueryString = Uri.UnescapeDataString(QueryString).Replace(""+"","" "")" & vbCrLf, True)
            ' The request body is read once and kept in requestFromPost, because the activity log
            ' and, in the record method, the JSON save both need it.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim reader As StreamReader = New StreamReader(HttpContext.Current.Request.InputStream)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim requestFromPost As String = reader.ReadToEnd" & vbCrLf, True)
            ' Each call is logged with company, time, page, query string, body and client IP, with
            ' single quotes doubled. The empty Catch means a logging failure never stops the
            ' request. The connection is closed again after the log entry.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SqlConnection.Open()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Try" & vbCrLf, True)
            ' The Page column records the service path and method name; for a table named Order it
            ' reads ServicesV1.asmx/OrdersSearch.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "SQLCommand = RalmenoData.ReturnCommand(""INSERT INTO ActivityLog (CompanyNbr,DateTime,Page,QueryString,Form,IPAddress) VALUES ("" & CompanyNbr & "",GetDate(),'ServicesV1.asmx/" & TableName & "sSearch','"" & QueryString.Replace(""'"",""''"") & ""','"" & requestFromPost.replace(""'"", ""''"") & ""','"" & HttpContext.Current.Request.ServerVariables(""REMOTE_ADDR"") & ""')"", SqlConnection, DBType)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "SQLCommand.ExecuteNonQuery()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Catch Ex as Exception" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End Try" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SqlConnection.Close()" & vbCrLf & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "''' Return " & TableName & "s" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''" & vbCrLf, True)
            ' Only GET returns data. Any other method skips this block and gets the Unauthorized
            ' reply written after it.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "if context.Request.HTTPMethod = ""GET"" then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Try" & vbCrLf, True)
            ' Variable names are built from the table name; for a table named Order they are
            ' OrderList, OrderDS, OrderRec and OrderListItem.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Dim " & TableName & "List as New " & TableName & "List" & vbCrLf, True)
            ' The SQL comes from the generated helper, so when the client gives no paging values
            ' the defaults of 5000 rows from offset 0 apply.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Dim SQLStatement as string = Return" & TableName & "SQLString(CompanyNbr, QueryString)" & vbCrLf, True)
            ' The total count is computed only for the first page, at offset 0. The statement is
            ' split at " FROM ", and its tail is reused with " ORDER BY " turned into "-- ORDER BY
            ' ", which makes the ordering and paging a SQL line comment. "SELECT * FROM T WHERE
            ' CompanyNbr = 7 ORDER BY ID OFFSET 0 ROWS ..." yields "SELECT COUNT(T.ID) AS Cnt FROM
            ' T WHERE CompanyNbr = 7 -- ORDER BY ID OFFSET 0 ROWS ...".
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "if instr(SQLStatement, "" OFFSET 0 "") > 0 then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Dim SQLStatementSplit() as string = split(SQLStatement, "" FROM "")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Dim CountDS as dataset = RalmenoData.ReturnRecords(""SELECT COUNT(" & TableName & ".ID) AS Cnt FROM "" & SQLStatementSplit(1).Replace("" ORDER BY "",""-- ORDER BY ""), SQLConnection, DBType)" & vbCrLf, True)
            ' On later pages RecordCount keeps its default of zero.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & TableName & "List.RecordCount = CountDS.Tables(0).Rows(0)(""Cnt"")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
            ' CurrentOffset is parsed back out of the SQL. The number starts eight characters
            ' after the space that begins " OFFSET " (that text is eight characters long) and runs
            ' to the next space, so "... ORDER BY ID OFFSET 20 ROWS ..." gives "20".
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & TableName & "List.CurrentOffset = mid(SQLStatement,instr(SQLStatement, "" OFFSET "")+8,instr(instr(SQLStatement, "" OFFSET "")+8,SQLStatement,"" "")-(instr(SQLStatement, "" OFFSET "")+8))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Dim " & TableName & "DS As DataSet = RalmenoData.ReturnRecords(SQLStatement, SqlConnection, DbType)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "For Each " & TableName & "Rec As datarow In " & TableName & "DS.Tables(0).Rows" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Dim " & TableName & "ListItem As New " & TableName & "ListItem" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & TableName & "ListItem.ID = ToLong(" & TableName & "Rec(""ID""))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & TableName & "List.items.Add(" & TableName & "ListItem)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Next" & vbCrLf, True)
            ' The whole List object is serialized, so a client sees CurrentOffset, RecordCount and
            ' items.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Dim JSONResult As String = Newtonsoft.Json.JsonConvert.SerializeObject(" & TableName & "List)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "context.Response.Write(JSONResult)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Catch Ex As Exception" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "ApiResults.success = 0" & vbCrLf, True)
            ' On failure the reply carries the error message and the stack trace flattened onto
            ' one line.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "APIResults.message = ex.message & "" | "" & ex.stacktrace.replace(vbCrLf,"""")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "context.Response.Write(Newtonsoft.Json.JsonConvert.SerializeObject(ApiResults))" & vbCrLf, True)
            ' Error emails are throttled. One is sent only if more than an hour has passed since
            ' LastErrorSent, which is then reset, so a burst of failures sends one message per
            ' hour while the JSON error reply is written every time.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "If Now > dateadd(""h"",1,LastErrorSent) Then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "SendEMail(""Web Service Function Error (" & TableName & "sSearch)"", ""QueryString:<br>"" & QueryString & ""<br><br>Post Data:<br>"" & requestFromPost & ""<br><br>Error:<br>"" & ex.message & ""<br>"" & ex.StackTrace, ""errors@mail.example"", """")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "LastErrorSent = Now" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "End Try" & vbCrLf, True)
            ' Exit Sub after GET means the Unauthorized reply below is reached only by other HTTP
            ' methods.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Exit Sub" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "ApiResults.success = 0" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "APIResults.message = ""Unauthorized""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "context.Response.Write(Newtonsoft.Json.JsonConvert.SerializeObject(ApiResults))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, "End Sub" & vbCrLf & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, "<WebMethod()> _" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, "<ScriptMethod(ResponseFormat:=ResponseFormat.Json, UseHttpGet:=True, XmlSerializeString:=False)> _" & vbCrLf, True)
            ' The generated record method repeats the search method's authorization, company
            ' lookup and logging steps. It then returns full records for GET and saves posted
            ' records for any other method.
            My.Computer.FileSystem.WriteAllText(FilePath, "Public Sub " & TableName & "s()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim RegistryVerification As New TorteTra.RegistryVerification" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim SqlConnection As DbConnection" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim SQLConnectionString As String" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim SQLCommand As DbCommand" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim DBType As String" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim CompanyNbr AS Long = 0" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim APIResults as new APIResults" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim context As HttpContext = System.Web.HttpContext.Current " & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "dim eltot as new stopwatch" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "eltot.start" & vbCrLf & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim APICredentials as APICredentials = Authorize(HttpContext.Current.Request.Headers(""Authorization"").ToString)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "If APICredentials.Success then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Else" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "ApiResults.success = 0" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "APIResults.message = ""Unauthorized""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "context.Response.Write(Newtonsoft.Json.JsonConvert.SerializeObject(ApiResults))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "exit sub" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End If" & vbCrLf & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SQLConnectionString = RegistryVerification.ReturnSQLConnection(RegistryVerification.ReturnSiteID(), """")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "DBType = RegistryVerification.ReturnDBType()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SqlConnection = RalmenoData.ReturnConnection(SQLConnectionString, DBType)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim CompanyTable As DataSet = RalmenoData.ReturnRecords(""SELECT * FROM Company WHERE HostHeader = '"" & System.Web.HttpContext.Current.Request.ServerVariables(""SERVER_NAME"").Replace(""'"",""''"") & ""' OR HostHeader2 = '"" & System.Web.HttpContext.Current.Request.ServerVariables(""SERVER_NAME"").Replace(""'"",""''"") & ""'"", SqlConnection, DBType)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SQLConnectionString = CompanyTable.Tables(0).Rows(0)(""ConnectionString"").ToString" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "CompanyNbr = CompanyTable.Tables(0).Rows(0)(""ID"")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SqlConnection = RalmenoData.ReturnConnection(SQLConnectionString, DBType)" & vbCrLf & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim QueryString as string = HttpContext.Current.Request.QueryString.ToString.Replace(""%22"","""")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "QueryString = Uri.UnescapeDataString(QueryString).Replace(""+"","" "")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim reader As StreamReader = New StreamReader(HttpContext.Current.Request.InputStream)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim requestFromPost As String = reader.ReadToEnd" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SqlConnection.Open()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Try" & vbCrLf, True)
            ' This logs the same way as the search method, under the table name plus "s" as the
            ' page name.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "SQLCommand = RalmenoData.ReturnCommand(""INSERT INTO ActivityLog (CompanyNbr,DateTime,Page,QueryString,Form,IPAddress) VALUES ("" & CompanyNbr & "",GetDate(),'ServicesV1.asmx/" & TableName & "','"" & QueryString.Replace(""'"",""''"") & ""','"" & requestFromPost.replace(""'"", ""''"") & ""','"" & HttpContext.Current.Request.ServerVariables(""REMOTE_ADDR"") & ""')"", SqlConnection, DBType)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "SQLCommand.ExecuteNonQuery()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Catch Ex as Exception" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End Try" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "SqlConnection.Close()" & vbCrLf & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "''' Return " & TableName & "s" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''" & vbCrLf, True)
            ' GET reads every column into a new record object per row and returns the records as a
            ' JSON array.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "dim ObjectToJSON as New List(Of " & TableName & ")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "if context.Request.HTTPMethod = ""GET"" then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Try" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Dim " & TableName & "DS As DataSet" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & TableName & "DS = RalmenoData.ReturnRecords(Return" & TableName & "SQLString(CompanyNbr, QueryString), SQLConnection, DBTYPE)" & vbCrLf, True)
            ' In the generated loop the row variable has the table's own name and the record
            ' variable adds Rec (Order and OrderRec). In the save loop further down, the same bare
            ' name refers to the posted record instead.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "For Each " & TableName & " as datarow in " & TableName & "DS.Tables(0).Rows" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Dim " & TableName & "Rec as new " & TableName & vbCrLf, True)
            ' These loops run in the generator, not in the generated code, so the generated reader
            ' is unrolled into one assignment block per column.
            For Each DC As DataColumn In DS.Tables(0).Columns
                If DC.ColumnName.ToLower = "alias" Then DC.ColumnName = "[Alias]"
                ' Strings are copied with ToString, so a database null becomes an empty string.
                ' Other types are assigned only when the value is not DBNull, so nullable fields
                ' stay Nothing and serialize as null.
                If DC.DataType.ToString = "System.String" Then
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & TableName & "Rec." & DC.ColumnName & " = " & TableName & "(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """).ToString" & vbCrLf, True)
                Else
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "If " & TableName & "(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """).Equals(DBNull.Value) then" & vbCrLf, True)
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Else" & vbCrLf, True)
                    Select Case DC.DataType.ToString
                        Case "System.DateTime"
                            ' Each converter matches the field type chosen at the top: Int16 goes
                            ' through ToInt, Int32 and Int64 through ToLong, and unmapped types
                            ' through ToString.
                            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "Rec." & DC.ColumnName & " = CDate(" & TableName & "(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """))" & vbCrLf, True)
                        Case "System.Int16"
                            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "Rec." & DC.ColumnName & " = ToInt(" & TableName & "(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """))" & vbCrLf, True)
                        Case "System.Int32"
                            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "Rec." & DC.ColumnName & " = ToLong(" & TableName & "(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """))" & vbCrLf, True)
                        Case "System.Int64"
                            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "Rec." & DC.ColumnName & " = ToLong(" & TableName & "(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """))" & vbCrLf, True)
                        Case "System.Boolean"
                            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "Rec." & DC.ColumnName & " = ToBoolean(" & TableName & "(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """))" & vbCrLf, True)
                        Case "System.Double"
                            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "Rec." & DC.ColumnName & " = ToDouble(" & TableName & "(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """))" & vbCrLf, True)
                        Case Else
                            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "Rec." & DC.ColumnName & " = " & TableName & "(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """).ToString" & vbCrLf, True)
                    End Select
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
                End If
            Next
            ' Each record is added to the output list after all of its column assignments.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "ObjectToJSON.Add(" & TableName & "Rec)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Next" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Dim JSONResult as String = Newtonsoft.Json.JsonConvert.SerializeObject(ObjectToJSON)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "context.Response.Write(JSONResult)" & vbCrLf, True)
            ' Exit Sub after a successful GET keeps the method from falling into the save path
            ' below.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Exit Sub" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Catch ex as Exception" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "ApiResults.success = 0" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "APIResults.message = ex.message & ""|"" & ex.StackTrace.replace(vbcrlf,"""")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "context.Response.Write(Newtonsoft.Json.JsonConvert.SerializeObject(ApiResults))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "if Now > dateadd(""h"",1,LastErrorSent) then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "SendEMail(""Web Service Function Error (" & TableName & ")"", ""QueryString:<br>"" & QueryString & ""<br><br>Post Data:<br>"" & requestFromPost & ""<br><br>Error:<br>"" & ex.message & ""<br>"" & ex.StackTrace, ""errors@mail.example"", """")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "LastErrorSent = Now" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "End Try" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "''' Update " & TableName & "s" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''" & vbCrLf, True)
            ' On the save path, read-only credentials get Unauthorized before the body is parsed.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "If APICredentials.ReadOnly Then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "ApiResults.success = 0" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "ApiResults.message = ""Unauthorized""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "context.Response.Write(Newtonsoft.Json.JsonConvert.SerializeObject(ApiResults))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Exit Sub" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Dim Success" & TableName & "IDs as String = """"" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Try" & vbCrLf, True)
            ' The body must be a JSON array of records. Each item is either an update (ID given)
            ' or an insert (ID absent).
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Dim " & TableName & "s = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of " & TableName & "))(requestFromPost)" & vbCrLf, True)
            ' The connection is opened once for the whole batch and closed after the loop.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "SQLConnection.Open()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "For Each " & TableName & " as " & TableName & " in " & TableName & "s" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Dim " & TableName & "DS as DataSet" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Try" & vbCrLf, True)
            ' For an update the stored row is loaded, filtered by both company and ID. If no such
            ' row exists, the reply says the ID was not correct and the method stops; items
            ' earlier in the array stay saved.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "If " & TableName & ".ID.HasValue Then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "DS = RalmenoData.ReturnRecords(""SELECT * FROM " & TableName & " WHERE CompanyNbr = "" & CompanyNbr & "" AND ID = "" & " & TableName & ".ID.ToString, SQLConnection, DBType)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & "If " & TableName & "DS.Tables(0).Rows.Count = 0 Then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "ApiResults.success = 0" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "ApiResults.message = ""The ID was not correct""" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "context.Response.Write(Newtonsoft.Json.JsonConvert.SerializeObject(ApiResults))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "Exit Sub" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
            ' Any error while loading the stored row sets the item's ID to 0.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Catch ex as Exception" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & TableName & ".ID = 0" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "End Try" & vbCrLf, True)
            ' The merge for updates fills in fields the client left out, using the stored row, so
            ' the UPDATE below writes them back with their current values. Strings left Nothing
            ' take the stored text; nullable fields with no value take the stored value unless it
            ' is DBNull. Non-nullable fields have no absent state and are used as posted.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "If " & TableName & ".ID.HasValue Then" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Dim " & TableName & "DR as DataRow = " & TableName & "DS.Tables(0).Rows(0)" & vbCrLf, True)
            For Each DC As DataColumn In DS.Tables(0).Columns
                If DC.ColumnName.ToLower = "alias" Then DC.ColumnName = "[Alias]"
                If DC.DataType.ToString = "System.String" Then
                    ' Member access uses the column name with any brackets ([Alias]), while row
                    ' lookups by name use the bare name.
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "If " & TableName & "." & DC.ColumnName & " is Nothing Then" & vbCrLf, True)
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "." & DC.ColumnName & " = " & TableName & "DR(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """).ToString()" & vbCrLf, True)
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
                Else
                    If DC.AllowDBNull Then
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "If " & TableName & "." & DC.ColumnName & ".HasValue Then" & vbCrLf, True)
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Else" & vbCrLf, True)
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & "If " & TableName & "DR(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """).Equals(DBNull.Value) Then" & vbCrLf, True)
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & "Else" & vbCrLf, True)
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "." & DC.ColumnName & " = " & TableName & "DR(""" & DC.ColumnName.Replace("[", "").Replace("]", "") & """).ToString" & vbCrLf, True)
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
                    End If
                End If
            Next
            ' Defaults for inserts make sure every column has a value in the INSERT text.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Else" & vbCrLf, True)
            For Each DC As DataColumn In DS.Tables(0).Columns
                If DC.ColumnName.ToLower = "alias" Then DC.ColumnName = "[Alias]"
                If DC.DataType.ToString = "System.String" Then
                    ' A string the client left Nothing becomes an empty string.
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "If " & TableName & "." & DC.ColumnName & " is Nothing Then" & vbCrLf, True)
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "." & DC.ColumnName & " = """"" & vbCrLf, True)
                    My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
                Else
                    If DC.AllowDBNull Then
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "If " & TableName & "." & DC.ColumnName & ".HasValue Then" & vbCrLf, True)
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "Else" & vbCrLf, True)
                        ' A nullable field with no value gets a default chosen by type: Boolean
                        ' gets false, DateTime gets the text 1/1/1900, and everything else gets 0.
                        ' Non-nullable fields get no default code.
                        If DC.DataType.ToString = "System.Boolean" Then
                            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "." & DC.ColumnName & " = false" & vbCrLf, True)
                        Else
                            If DC.DataType.ToString = "System.DateTime" Then
                                My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "." & DC.ColumnName & " = ""1/1/1900""" & vbCrLf, True)
                            Else
                                My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & vbTab & TableName & "." & DC.ColumnName & " = 0" & vbCrLf, True)
                            End If
                        End If
                        My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
                    End If
                End If
            Next
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "If " & TableName & ".ID.HasValue Then" & vbCrLf, True)
            ' The UPDATE call is generated as a single source line: this write has no line break,
            ' the loop appends one piece per column, and the WHERE part ends the line.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "SQLCommand = RalmenoData.ReturnCommand(""UPDATE " & TableName & " SET ", True)
            ' First decides whether a comma goes before the next piece; it is reset before each
            ' column list below.
            Dim First As Boolean = True
            For Each DC As DataColumn In DS.Tables(0).Columns
                ' ID, matched in any letter case, is left out of the SET list and both INSERT
                ' lists. It only selects the row on update and comes back from the database on
                ' insert.
                If DC.ColumnName.ToUpper = "ID" Then

                Else
                    If Not First Then
                        My.Computer.FileSystem.WriteAllText(FilePath, ",", True)
                    Else
                        First = False
                    End If
                    ' Every value, numeric or not, goes through ToString, has its single quotes
                    ' doubled and is quoted. For columns ID, Name and Qty the generated text reads
                    ' "UPDATE T SET Name='...',Qty='...' WHERE ID = " & T.ID.
                    My.Computer.FileSystem.WriteAllText(FilePath, DC.ColumnName & "='"" & " & TableName & "." & DC.ColumnName & ".ToString.Replace(""'"",""''"") & ""'", True)
                End If
            Next
            My.Computer.FileSystem.WriteAllText(FilePath, " WHERE ID = "" & " & TableName & ".ID, SqlConnection, DbType)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "SQLCommand.ExecuteNonQuery()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "Else" & vbCrLf, True)
            ' The INSERT is also built on one generated line: the non-ID column list, then VALUES
            ' in the same order.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & "SQLCommand = RalmenoData.ReturnCommand(""INSERT INTO " & TableName & " (", True)
            First = True
            For Each DC As DataColumn In DS.Tables(0).Columns
                If DC.ColumnName.ToUpper = "ID" Then

                Else
                    If Not First Then
                        My.Computer.FileSystem.WriteAllText(FilePath, ",", True)
                    Else
                        First = False
                    End If
                    My.Computer.FileSystem.WriteAllText(FilePath, DC.ColumnName, True)
                End If
            Next
            My.Computer.FileSystem.WriteAllText(FilePath, ") VALUES (", True)
            First = True
            For Each DC As DataColumn In DS.Tables(0).Columns
                If DC.ColumnName.ToUpper = "ID" Then

                Else
                    If Not First Then
                        My.Computer.FileSystem.WriteAllText(FilePath, ",", True)
                    Else
                        First = False
                    End If
                    ' String values have their single quotes doubled. Other values are
                    ' concatenated directly between quotes, and the database converts the text to
                    ' the column type.
                    If DC.DataType.ToString = "System.String" Then
                        My.Computer.FileSystem.WriteAllText(FilePath, "'"" & " & TableName & "." & DC.ColumnName & ".Replace(""'"",""''"") & ""'", True)
                    Else
                        My.Computer.FileSystem.WriteAllText(FilePath, "'"" & " & TableName & "." & DC.ColumnName & " & ""'", True)
                    End If
                End If
            Next
            ' SCOPE_IDENTITY is selected in the same batch, so ExecuteScalar on the next line
            ' returns the new row's identity, which becomes the item's ID.
            My.Computer.FileSystem.WriteAllText(FilePath, ");SELECT SCOPE_IDENTITY()"", SqlConnection, DBType)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & vbTab & TableName & ".ID = SQLCommand.ExecuteScalar()" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "End If" & vbCrLf, True)
            ' Each saved ID, whether updated or new, is added to the results in input order.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & vbTab & "APIResults.results.Add(" & TableName & ".ID.ToString)" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Next" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "SQLConnection.Close()" & vbCrLf, True)
            ' Any parse or save failure ends the call with an error reply, and items already
            ' processed stay saved.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "Catch ex as Exception" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "ApiResults.success = 0" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "APIResults.message = ex.message & "" | "" & ex.stacktrace.replace(vbCrLf,"""")" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "context.Response.Write(Newtonsoft.Json.JsonConvert.SerializeObject(ApiResults))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & vbTab & "Exit Sub" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "End Try" & vbCrLf, True)
            ' This success reply is reached only after every item is saved; it carries success 1,
            ' an empty message and the list of saved IDs.
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "ApiResults.success = 1" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "APIResults.message = """"" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, vbTab & "context.Response.Write(Newtonsoft.Json.JsonConvert.SerializeObject(ApiResults))" & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText(FilePath, "End Sub" & vbCrLf, True)
            ' Reports the path of the generated file.
            ShowMessageBox("Data model saved as " & FilePath, MsgBoxStyle.OkOnly)
        End If

    End Sub

End Class
