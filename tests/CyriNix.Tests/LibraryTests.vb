''' <summary>
''' The libraries as their callers use them: SearchList on a form over the stand-in's
''' search route, the chart control, and the program's direct database mode.
''' </summary>
Public Class LibraryTests

    ' Three contacts of their own (one without a city), found by the list's filter on WorkEMail.
    Private Shared Function SeedContacts() As String
        ' A fresh GUID in the address tags this call's three rows, so the list's filter finds them
        ' and not the rows of an earlier seeding in the same run's database.
        Dim Marker As String = "sl-" & Guid.NewGuid().ToString("N") & "@example.com"
        Using Window As New CyriNix.Form1 With {.APIUser = "developer", .APIPassword = "developer"}
            Window.GeneralServices.Url = Harness.Url
            ' Adams has no City, so his row later reads "Adams|", an empty field after the
            ' separator.
            Window.CallAPIMethod("Contacts", "", "[{""ID"":"""",""LastName"":""Carter"",""City"":""Leeds"",""WorkEMail"":""" & Marker & """}," &
                                 "{""ID"":"""",""LastName"":""Adams"",""WorkEMail"":""" & Marker & """}," &
                                 "{""ID"":"""",""LastName"":""Baker"",""City"":""Oslo"",""WorkEMail"":""" & Marker & """}]")
        End Using
        Return Marker
    End Function

    ' A SearchList set up as a caller sets it up (Form1.9.vb DrawForm), shown on its own form.
    Private Shared Function ShowList(Marker As String, Columns As SharedClass.Class1.controlColumns()) As SearchControl.SearchList
        Dim Model As New SharedClass.Class1.FormControl With {.dataModel = "ContactsSearch", .listDataFilter = "WorkEMail = '" & Marker & "'", .controlColumns = Columns.ToList()}
        ' A page size of 2 splits the three seeded contacts into two pages: two rows on the first
        ' and one on the second.
        Dim List As New SearchControl.SearchList With {.Name = "ContactList", .ControlModel = Model, .APIUser = "developer", .APIPassword = "developer", .PageSize = 2}
        List.GeneralServices.Url = Harness.Url
        ' This first, zero-width column holds the record ID; Rows below skips it, and SubItems(1)
        ' in the handlers is the first visible column.
        List.ListView1.Columns.Add("ID", 0)
        ' Headers are added in columnIndex order, so their positions follow each column's
        ' columnIndex rather than the array's order.
        For Each Col In Columns.OrderBy(Function(c) c.columnIndex)
            List.ListView1.Columns.Add(Col.Text, Col.Width)
        Next
        ' Hosting the list on a shown form and pumping messages gives it a created window before
        ' any fetch.
        Dim Host As New Form With {.Size = New Size(600, 380)}
        Host.Controls.Add(List)
        Host.Show()
        Application.DoEvents()
        Return List
    End Function

    Private Shared Function Rows(List As SearchControl.SearchList) As String()
        ' Each item becomes its sub-item texts after the ID joined by |; an item for Adams with no
        ' city gives "Adams|".
        Return (From i As ListViewItem In List.ListView1.Items Select String.Join("|", From s As ListViewItem.ListViewSubItem In i.SubItems Skip 1 Select s.Text)).ToArray()
    End Function

    Private Shared Function Part(Of T As Control)(List As SearchControl.SearchList, Name As String) As T
        ' Looks up a direct child of the list by name and casts it to T; a part nested one level
        ' deeper would not be found here.
        Return CType(List.Controls(Name), T)
    End Function

    Private Shared Function NameCol() As SharedClass.Class1.controlColumns
        Return New SharedClass.Class1.controlColumns With {.Name = "colLast", .Text = "Last", .Width = 120, .dataColumn = "LastName", .columnIndex = 0, .sort = "ASC"}
    End Function

    Private Shared Function CityCol() As SharedClass.Class1.controlColumns
        Return New SharedClass.Class1.controlColumns With {.Name = "colCity", .Text = "City", .Width = 100, .dataColumn = "City", .columnIndex = 1, .sort = ""}
    End Function

    <Test>
    Public Sub SearchListPagesSearchesAndTellsItsCaller()
        Dim List = ShowList(SeedContacts(), {NameCol(), CityCol()})
        Dim Server = Net.ServicePointManager.FindServicePoint(New Uri(Harness.Url))
        Dim Connections As Integer = Server.CurrentConnections
        Dim Picked As New List(Of String)
        ' Records the sender's name and the LastName of the one selected item; the ID sits at
        ' SubItems(0), so SubItems(1) is the Last column.
        AddHandler List.SelectedIndexChanged, Sub(s, e) If List.ListView1.SelectedItems.Count = 1 Then Picked.Add(s.Name & " " & List.ListView1.SelectedItems(0).SubItems(1).Text)
        AddHandler List.ColumnWidthChanged, Sub(s, e) Picked.Add(s.Name & " width " & CType(e, ColumnWidthChangedEventArgs).ColumnIndex)
        Assert.AreEqual("ContactsSearch Search", Part(Of Label)(List, "TitleLabel").Text)
        List.PageNumber = 1
        List.PopulateList()
        ' Sorted by LastName ascending, the first two of Adams, Baker and Carter fill page 1.
        Assert.AreEqual({"Adams|", "Baker|Oslo"}, Rows(List))
        Dim Pages = Part(Of ComboBox)(List, "PageNumberComboBox")
        Assert.AreEqual({1, 2}, Pages.Items.Cast(Of Object).ToArray())
        ' Choosing the second page fetches again and shows only Carter, the third contact.
        Pages.SelectedIndex = 1
        Assert.AreEqual({"Carter|Leeds"}, Rows(List))
        ' Index 0 of the page-size list is 10, so all three contacts fit on one page and the page
        ' number returns to 1.
        Part(Of ComboBox)(List, "PageSizeComboBox").SelectedIndex = 0
        Assert.AreEqual(10, List.PageSize)
        Assert.AreEqual({"Adams|", "Baker|Oslo", "Carter|Leeds"}, Rows(List))
        Assert.AreEqual("1", Pages.Text)
        Part(Of TextBox)(List, "SearchText").Text = "bak"
        ' The search button is a PictureBox with no PerformClick, so its protected OnClick is
        ' invoked through reflection to raise Click.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Part(Of PictureBox)(List, "SearchButton"), {EventArgs.Empty})
        Assert.AreEqual({"Baker|Oslo"}, Rows(List))
        Assert.AreEqual({1}, Pages.Items.Cast(Of Object).ToArray())
        List.ListView1.Items(0).Selected = True
        List.ListView1.Columns(1).Width = 150
        ' Selecting the row raises SelectedIndexChanged with one selected item, and widening
        ' column 1 (the Last column, after the hidden ID) raises ColumnWidthChanged; both reach
        ' the caller in that order.
        Assert.AreEqual({"ContactList Baker", "ContactList width 1"}, Picked.ToArray())
        ' Each fetch frees its connection for the next (a server has two unless raised): four fetches, one connection.
        Assert.LessOrEqual(Server.CurrentConnections, Connections + 1)
        List.FindForm().Dispose()
    End Sub

    <Test>
    Public Sub SearchListSortsByTheLastSortedColumnAndStopsAtAGap()
        Dim City = CityCol()
        ' City moves to index 2, leaving index 1 unused, and sorts DESC, which makes it the last
        ' sorted column.
        City.columnIndex = 2
        City.sort = "DESC"
        Dim List = ShowList(SeedContacts(), {NameCol(), City})
        ' Left unset by the caller, the page number is the first page's.
        List.PopulateList()
        Assert.AreEqual("1", Part(Of ComboBox)(List, "PageNumberComboBox").Text)
        ' Only the Last column before the gap is filled, and rows follow City descending: Oslo
        ' gives Baker, Leeds gives Carter, and Adams, without a city, falls to page 2.
        Assert.AreEqual({"Baker", "Carter"}, Rows(List))
        List.APIPassword = "wrong"
        ' With a wrong password the fetch throws MissingMemberException, and the rows shown before
        ' are gone afterwards.
        Assert.Catch(Of MissingMemberException)(Sub() List.PopulateList())
        Assert.AreEqual(0, List.ListView1.Items.Count)
        List.FindForm().Dispose()
    End Sub

    <Test>
    Public Sub ChartKeepsTheLayoutOnResize()
        Dim Chart As New Chart.UserControl1
        Chart.TitleBackColor = "#FFFF00"
        Chart.GunaChart1.BackColor = Color.White
        Dim Top As Integer = Chart.GunaChart1.Top
        Chart.Size = New Size(400, 300)
        ' Resized to 400 by 300, the title is inset 25 on each side (400 - 50 = 350 wide) at the
        ' top, and the chart keeps its Top and takes the rest, 300 - Top high.
        Assert.AreEqual(New Rectangle(25, 0, 350, Chart.ChartTitle.Height), Chart.ChartTitle.Bounds)
        Assert.AreEqual(New Rectangle(0, Top, 400, 300 - Top), Chart.GunaChart1.Bounds)
        ' The resize gives the chart the title's back colour again.
        Assert.AreEqual(Color.Yellow.ToArgb(), Chart.GunaChart1.BackColor.ToArgb())
    End Sub

    ' Direct database mode: Load takes the connection from the site's registry settings, which
    ' stops in TorteTra's Encryption under Mono; the three SQL calls go through RalmenoData on the
    ' connection set as SQLConnection, here an ODBC connection to a SQLite file.
    <Test>
    Public Sub DirectDatabaseModeStopsInEncryptionAtLoadAndRunsSqlThroughRalmenoData()
        Harness.Start()
        Dim Ini As String = "c:\ralmeno\oneapp\developer\oneapp.ini"
        Dim Before As String() = If(IO.File.Exists(Ini), IO.File.ReadAllLines(Ini), {})
        IO.File.WriteAllLines(Ini, Before.Concat({"DirectDBConnection=True"}))
        Try
            Dim ex = Assert.Throws(Of NotSupportedException)(Sub() Harness.Form1.Form1_Load(Harness.Form1, EventArgs.Empty))
            StringAssert.Contains("TorteTra.Encryption.DecryptMessage", ex.StackTrace)
            ' A new SQLite file reached through ODBC, set as the window's connection so
            ' ExecuteNonQuery, ExecuteScalar and ReturnRecords all run on it.
            Harness.Form1.SQLConnection = TorteTra.RalmenoData.ReturnConnection("Driver=SQLite3;Database=" & IO.Path.Combine(Harness.Folder, Guid.NewGuid().ToString("N") & ".db"), Harness.Form1.DBType)
            Harness.Form1.SQLConnection.Open()
            Assert.AreEqual(0, Harness.Form1.ExecuteNonQuery("CREATE TABLE Notes (ID INTEGER PRIMARY KEY, Note TEXT)"))
            Assert.AreEqual(2, Harness.Form1.ExecuteNonQuery("INSERT INTO Notes (Note) VALUES ('first'), ('second')"))
            ' INTEGER PRIMARY KEY numbers the two inserted rows 1 and 2, so MAX(ID) is 2.
            Assert.AreEqual(2, Harness.Form1.ExecuteScalar("SELECT MAX(ID) FROM Notes"))
            Assert.AreEqual("second", Harness.Form1.ReturnRecords("SELECT Note FROM Notes ORDER BY ID").Tables(0).Rows(1)("Note"))
            Assert.IsInstanceOf(Of Data.Odbc.OdbcCommand)(Harness.Form1.SQLCommand)
        Finally
            ' Restores the ini file, clears the registry setting and drops the connection so later
            ' tests don't start in direct database mode or on this connection.
            IO.File.WriteAllLines(Ini, Before)
            Harness.Form1.SetRegistryKey("DirectDBConnection", "")
            If Harness.Form1.SQLConnection IsNot Nothing Then Harness.Form1.SQLConnection.Close()
            Harness.Form1.SQLConnection = Nothing
        End Try
    End Sub

End Class
