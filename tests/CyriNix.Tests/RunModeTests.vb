Imports System.IO
Imports System.Reflection
Imports Newtonsoft.Json
Imports SharedClass

''' <summary>
''' Run mode as a user meets it: pages of the user's forms.txt drawn by the signed-in program, their
''' scripts, records shown from and saved to the stand-in server, search lists, autocomplete, combo
''' lists, charts, server message boxes and the text-box menu. The records are the tests' own tables
''' (Run…) in the stand-in's database, made through the program's own SQL call.
''' </summary>
Public Class RunModeTests

#Region "Pages and records"

    ''' <summary>
    ''' Builds a visible, enabled control model of the given kind; an empty inControl puts it on the
    ''' page itself, and callers set inControl to a container's name to nest it.
    ''' </summary>
    Private Shared Function C(Name As String, Type As String, Optional X As Integer = 10, Optional Y As Integer = 40, Optional Width As Integer = 150, Optional Height As Integer = 26) As Class1.FormControl
        Return New Class1.FormControl With {.Name = Name, .Type = Type, .x = X, .y = Y, .width = Width, .height = Height, .visible = True, .enabled = True, .inControl = ""}
    End Function

    ''' <summary>
    ''' A column whose header text is its data column, so a list header reads, for example, "Item";
    ''' the row-panel check relies on that.
    ''' </summary>
    Private Shared Function Col(Name As String, Index As Integer, DataColumn As String, Optional Type As String = "DataGridViewTextBoxColumn") As Class1.controlColumns
        Return New Class1.controlColumns With {.Name = Name, .columnIndex = Index, .Text = DataColumn, .dataColumn = DataColumn, .Type = Type, .Width = 120, .visible = True}
    End Function

    Private Shared Function Page(Name As String, ParamArray Controls() As Class1.FormControl) As Class1.Form
        Return New Class1.Form With {.name = Name, .width = 1000, .height = 760, .formControls = Controls.ToList()}
    End Function

    ''' <summary>
    ''' Signs in with these pages as the user's forms.txt and draws the first in run mode, as File >
    ''' Run Mode does on the window already shown.
    ''' </summary>
    Private Shared Sub Show(ParamArray Pages() As Class1.Form)
        ' Sign-in and the switch to run mode both run under Quietly, so a script error raised
        ' while the first page is drawn fails the test instead of waiting on a message box.
        Quietly(Sub()
                    Harness.Start(JsonConvert.SerializeObject(New Class1.Forms With {.forms = Pages.ToList()}))
                    ' The run-mode menu item draws the first of Pages on the window Harness.Start
                    ' already showed.
                    Harness.Form1.RunModeToolStripMenuItem.PerformClick()
                    Application.DoEvents()
                End Sub)
    End Sub

    ''' <summary>Runs Action; a message box it shows (a script's error) is closed and fails the test.</summary>
    Private Shared Sub Quietly(Action As Action)
        ' Answer returns the message box it closed, or Nothing when none appeared during Action,
        ' so a non-null result means a box was shown.
        Assert.IsNull(Harness.Answer(Of CyriNix.MessageBox)(Sub(m) m.Close(), Action), "a message box was shown")
    End Sub

    Private Shared Sub Press(Name As String)
        Quietly(Sub() CType(Ctl(Name), Button).PerformClick())
    End Sub

    Private Shared Function Ctl(Name As String) As Control
        Return Harness.Form1.GetControl(Name)
    End Function

    ''' <summary>Raises a control event that only the control itself may raise (focus, keys, mouse, drop).</summary>
    Private Shared Sub Raise(Target As Control, Method As String, e As EventArgs)
        ' OnGotFocus, OnClick, OnKeyUp and the like are protected on Control, so they are reached
        ' through reflection; the invoke dispatches to Target's own override, as when the
        ' framework raises the event.
        GetType(Control).GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, {e})
    End Sub

    Private Shared Function Orders() As Class1.Form
        ' Resets the order tables' contents on each call, so each test starts from the same rows:
        ' order 1 with two lines, order 2 with one; Shipping and Pack hold JSON objects that
        ' Obj.Field columns read.
        Sql("CREATE TABLE IF NOT EXISTS RunOrders (ID INTEGER PRIMARY KEY, CompanyNbr INT NOT NULL, Customer NVARCHAR(100), Paid BIT, Rush BIT, OrderDate DATETIME, Notes NTEXT, Shipping JSON);
             CREATE TABLE IF NOT EXISTS RunOrderLines (ID INTEGER PRIMARY KEY, RunOrdersID INT NOT NULL, CompanyNbr INT NOT NULL, Item NVARCHAR(100), Qty INT, Pack JSON);
             DELETE FROM RunOrders; DELETE FROM RunOrderLines;
             INSERT INTO RunOrders VALUES (1, 1, 'Acme', 1, 0, '2024-03-15 13:47:00', '<p>Back door</p>', '{""City"":""Lyon"",""Insured"":true,""Fragile"":true,""ShipDate"":""2024-03-20T00:00:00""}'),
                                         (2, 1, 'Globex', 0, 1, '2024-05-02 00:00:00', '', '{""City"":""Oslo"",""Insured"":false,""Fragile"":false,""ShipDate"":""2024-05-09T00:00:00""}');
             INSERT INTO RunOrderLines VALUES (1, 1, 1, 'Anvil', 2, '{""Size"":""L""}'), (2, 1, 1, 'Rocket skates', 1, '{""Size"":""S""}'), (3, 2, 1, 'Stapler', 10, '{""Size"":""S""}')")
        ' Both pictures go into the folder the server serves from; runpanel.png is then grown to
        ' 1001 bytes, which the row-panel check expects to arrive whole.
        Picture("runlogo.png") : Picture("runpanel.png")
        ' A last piece of a single byte, as the download reads 1000 at a time.
        Using Served = File.Open(Path.Combine(Harness.Folder, "images", "runpanel.png"), FileMode.Open) : Served.SetLength(1001) : End Using
        ' Binds a control to a RunOrders column; containers that list rows pass Nothing and name
        ' their rows' table through listDataModel instead.
        Dim O = Function(Control As Class1.FormControl, Column As String) As Class1.FormControl
                    Control.dataModel = "RunOrders" : Control.dataColumn = Column : Return Control
                End Function
        ' The tree's root reads "All orders"; its first level groups the orders by Customer and
        ' the second lists each order's RunOrderLines by Item.
        Dim Tree = O(C("OrdersTree", "TreeView", 700, 300, 280, 150), Nothing)
        Tree.text = "All orders"
        Tree.controlColumns.Add(New Class1.controlColumns With {.columnIndex = 0, .folderDataColumn = "Customer"})
        Tree.controlColumns.Add(New Class1.controlColumns With {.columnIndex = 1, .folderDataModel = "RunOrderLines", .folderDataColumn = "Item"})
        Dim Grid = O(C("LinesGrid", "DataGridView", 10, 300, 330, 150), Nothing)
        ' Pack.Size reads Size from each line's Pack JSON, giving L or S per row.
        Grid.listDataModel = "RunOrderLines" : Grid.controlColumns.AddRange({Col("GridItem", 0, "Item"), Col("GridQty", 1, "Qty"), Col("GridSize", 2, "Pack.Size")})
        Dim List = O(C("LinesList", "ListView", 350, 300, 330, 150), Nothing)
        List.listDataModel = "RunOrderLines" : List.controlColumns.AddRange({Col("ListItem", 0, "Item"), Col("ListQty", 1, "Qty"), Col("ListSize", 2, "Pack.Size")})
        ' PanelList0 repeats the panel PanelList0-0 for each record shown; the controls naming
        ' PanelList0-0 as inControl make up each row.
        Dim Flow = O(C("PanelList0", "FlowlayoutPanel", 10, 470, 600, 250), Nothing)
        Dim Panel = C("PanelList0-0", "Panel", 0, 0, 560, 60) : Panel.inControl = "PanelList0"
        Dim PanelLabel = C("PLCustomer", "Label", 70, 20) : PanelLabel.inControl = "PanelList0-0" : PanelLabel.dataColumn = "Customer"
        Dim PanelPicture = C("PLLogo", "PictureBox", 5, 5, 50, 50) : PanelPicture.inControl = "PanelList0-0" : PanelPicture.image = "runpanel.png"
        ' missing.png is never written to the served folder, so this box has nothing to download.
        Dim PanelMissing = C("PLMissing", "PictureBox", 60, 5, 20, 20) : PanelMissing.inControl = "PanelList0-0" : PanelMissing.image = "missing.png"
        ' A Time-format picker with no data column takes its value from the model's text, a date
        ' with a time of day.
        Dim PanelTime = C("PLTime", "DateTimePicker", 150, 5, 100, 26) : PanelTime.inControl = "PanelList0-0" : PanelTime.format = "Time" : PanelTime.text = "2024-03-15 13:47:00"
        Dim PanelLines = C("PLLines", "ListView", 300, 5, 200, 50) : PanelLines.inControl = "PanelList0-0" : PanelLines.controlColumns.Add(Col("PLLinesItem", 0, "Item"))
        Dim PanelCalendar = C("PLCalendar", "MonthCalendar", 600, 5, 230, 170) : PanelCalendar.inControl = "PanelList0-0"
        Dim PanelSite = C("PLSite", "WebBrowser", 520, 5, 60, 50) : PanelSite.inControl = "PanelList0-0" : PanelSite.url = "https://www.example.com/row"
        Dim ShipTime = C("ShipTime", "DateTimePicker", 220, 250, 100, 28) : ShipTime.format = "Time" : ShipTime.text = "2024-03-15 13:47:00"
        ' Joins the typed ID into a filter such as ID=1 and fills the page with the matching
        ' RunOrders record.
        Dim Show = C("ShowButton", "Button", 200, 40, 90, 30) : Show.text = "Show" : Show.OnClick = "Form1.FillScreen(""RunOrders"", ""ID="" & Form1.GetControl(""OrderID"").Text)"
        Dim Logo = C("Logo", "PictureBox", 600, 40, 64, 64) : Logo.image = "runlogo.png"
        Dim Site = C("Site", "WebBrowser", 700, 200, 280, 60) : Site.url = "https://www.example.com/orders"
        Dim Picker = O(C("OrderPicker", "DateTimePicker", 10, 250, 200, 28), "OrderDate") : Picker.format = "Short"
        ' The flow panel comes before its row panel, and the row panel before the controls that
        ' name it as inControl.
        Return Page("RunOrder", O(C("OrderID", "TextBox"), "ID"), Show, O(C("Customer", "TextBox", 10, 80), "Customer"),
                    O(C("Paid", "CheckBox", 10, 120), "Paid"), O(C("Rush", "ToggleSwitch", 200, 120, 50, 22), "Rush"),
                    O(C("ShipCity", "TextBox", 10, 150), "Shipping.City"), O(C("Insured", "CheckBox", 10, 190), "Shipping.Insured"),
                    O(C("Fragile", "ToggleSwitch", 200, 190, 50, 22), "Shipping.Fragile"), O(C("ShipCalendar", "MonthCalendar", 350, 40, 230, 170), "Shipping.ShipDate"),
                    Picker, Logo, O(C("Notes", "HTMLEditor", 700, 40, 280, 120), "Notes"), Site, Grid, List, Tree, Flow, Panel, PanelLabel, PanelPicture,
                    PanelMissing, PanelTime, PanelLines, PanelCalendar, PanelSite, ShipTime)
    End Function

    Private Shared Function Products() As Class1.Form
        ' Five products, one of them (Gizmo) without a category; both parts belong to product 2,
        ' and the three categories feed the combo lists.
        Sql("CREATE TABLE IF NOT EXISTS RunProducts (ID INTEGER PRIMARY KEY, CompanyNbr INT NOT NULL, Name NVARCHAR(100), Category NVARCHAR(100));
             CREATE TABLE IF NOT EXISTS RunProductParts (ID INTEGER PRIMARY KEY, RunProductsID INT NOT NULL, CompanyNbr INT NOT NULL, Part NVARCHAR(100), Category NVARCHAR(100));
             CREATE TABLE IF NOT EXISTS RunCategories (ID INTEGER PRIMARY KEY, CompanyNbr INT NOT NULL, Name NVARCHAR(100));
             DELETE FROM RunProducts; DELETE FROM RunProductParts; DELETE FROM RunCategories;
             INSERT INTO RunProducts VALUES (1, 1, 'Widget', 'Tools'), (2, 1, 'Wind-up robot', 'Toys'), (3, 1, 'Stapler', 'Office'), (4, 1, 'Gadget', 'Tools'), (5, 1, 'Gizmo', NULL);
             INSERT INTO RunProductParts VALUES (1, 2, 1, 'Spring', 'Toys'), (2, 2, 1, 'Box', 'Office');
             INSERT INTO RunCategories VALUES (1, 1, 'Toys'), (2, 1, 'Tools'), (3, 1, 'Office')")
        ' Binds a control to a RunProducts column and places it in the named container; an empty
        ' name leaves it on the page.
        Dim P = Function(Control As Class1.FormControl, Column As String, InTab As String) As Class1.FormControl
                    Control.dataModel = "RunProducts" : Control.dataColumn = Column : Control.inControl = InTab : Return Control
                End Function
        ' Both tab pages name ProductTabs as their container; the search list sits on the Search
        ' tab and the detail controls on the Detail tab, index 1.
        Dim SearchTab = C("SearchTab", "TabPage") : SearchTab.inControl = "ProductTabs" : SearchTab.text = "Search"
        Dim DetailTab = C("DetailTab", "TabPage") : DetailTab.inControl = "ProductTabs" : DetailTab.text = "Detail"
        ' pageSize is text here; two rows per page spread the five products over three pages.
        Dim Search = C("ProductSearch", "SearchList", 5, 5, 600, 300) : Search.inControl = "SearchTab" : Search.dataModel = "RunProductsSearch" : Search.pageSize = "2"
        Search.controlColumns.AddRange({Col("SLName", 0, "Name"), Col("SLCategory", 1, "Category")})
        ' A "Table.Column" source lists that column's values; the test expects them as Office,
        ' Tools, Toys.
        Dim Combo = P(C("CategoryCombo", "ComboBox", 10, 80), "Category", "DetailTab") : Combo.listDataSource = "RunCategories.Name"
        ' The bracketed condition narrows the source, leaving Office and Tools.
        Dim Filtered = C("FilteredCombo", "ComboBox", 200, 80) : Filtered.inControl = "DetailTab" : Filtered.listDataSource = "RunCategories.Name (Name <> 'Toys')"
        ' Not in Table.Column form, so the text runs as SQL: names starting with To, descending,
        ' give Toys then Tools.
        Dim Raw = C("RawCombo", "ComboBox", 400, 80) : Raw.inControl = "DetailTab" : Raw.listDataSource = "SELECT Name FROM RunCategories WHERE Name LIKE 'To%' ORDER BY Name DESC"
        Dim Parts = P(C("PartsGrid", "DataGridView", 10, 120, 400, 150), Nothing, "DetailTab")
        Parts.listDataModel = "RunProductParts"
        ' A combo-box column of the grid takes its choices from the same source as CategoryCombo.
        Dim PartCategory = Col("PartCategory", 1, "Category", "DataGridViewComboBoxColumn") : PartCategory.listDataSource = "RunCategories.Name"
        Parts.controlColumns.AddRange({Col("PartName", 0, "Part"), PartCategory})
        ' ProductID is bound to ID and flagged isID; the picking tests read the chosen record's ID
        ' from it.
        Dim ID = P(C("ProductID", "TextBox", 10, 10), "ID", "DetailTab") : ID.isID = True
        ' Autocomplete waits for two typed characters and lists, for each matching name, the name
        ' followed by its Category.
        Dim Lookup = P(C("ProductLookup", "TextBox", 700, 40, 250), "Name", "") : Lookup.searchTextSize = 2 : Lookup.listDataSource = "RunProducts.Name,RunProducts.Category"
        ' hyperlink names the page that the text-box menu's Open and Open in new page show, with
        ' the record whose ID is the box's text.
        Dim Link = C("OrderLink", "TextBox", 700, 400, 250) : Link.dataModel = "RunOrders" : Link.dataColumn = "ID" : Link.hyperlink = "RunOrder"
        ' A lookup inside LookupPanel, a plain panel on the page, with a one-column source.
        Dim PanelLookup = C("PanelLookup", "TextBox", 5, 5, 250) : PanelLookup.inControl = "LookupPanel" : PanelLookup.searchTextSize = 2 : PanelLookup.listDataSource = "RunProducts.Name"
        Return Page("RunProducts", C("ProductTabs", "TabControl", 10, 40, 650, 420), SearchTab, DetailTab, Search,
                    ID, P(C("ProductName", "TextBox", 10, 44), "Name", "DetailTab"),
                    Combo, Filtered, Raw, Parts, Lookup, Link, C("LookupPanel", "Panel", 700, 100, 270, 40), PanelLookup)
    End Function

    Private Shared Function Scripts() As Class1.Form
        Sql("CREATE TABLE IF NOT EXISTS RunContacts (ID INTEGER PRIMARY KEY, CompanyNbr INT NOT NULL, FirstName NVARCHAR(100), LastName NVARCHAR(100)); DELETE FROM RunContacts")
        ' Builds script that appends a value and a space to EventLog: Log("""Click""") yields
        ' Form1.GetControl("EventLog").Text &= "Click" & " ".
        Dim Log = Function(Text As String) "Form1.GetControl(""EventLog"").Text &= " & Text & " & "" """
        Dim K = Function(Control As Class1.FormControl, Column As String) As Class1.FormControl
                    Control.dataModel = "RunContacts" : Control.dataColumn = Column : Return Control
                End Function
        Dim Box = C("ScriptBox", "TextBox", 10, 100)
        ' TextChanged logs sender.Text in brackets, so setting the box to ab adds Text(ab).
        Box.OnGotFocus = Log("""GotFocus""") : Box.OnClick = Log("""BoxClick""") : Box.OnLostFocus = Log("""LostFocus""") : Box.OnTextChanged = Log("""Text("" & sender.Text & "")""")
        Dim Click = C("ClickButton", "Button", 200, 100, 90, 30) : Click.text = "Click me" : Click.OnClick = Log("""Click""")
        Dim Source = C("SourceList", "ListView", 10, 140, 180, 120) : Source.controlColumns.Add(Col("SourceColumn", 0, "Source"))
        ' The count check keeps the script from reading SelectedItems(0) when a selection change
        ' leaves nothing selected.
        Source.OnItemSelect = "If sender.SelectedItems.Count > 0 Then " & Log("""Select("" & sender.SelectedItems(0).Text & "")""")
        Dim Target = C("TargetList", "ListView", 200, 140, 180, 120) : Target.controlColumns.Add(Col("TargetColumn", 0, "Target"))
        Target.OnItemDragDrop = Log("""Drop("" & sender.SelectedItems(0).Text & "")""")
        Dim NameLabel = C("NameLabel", "Label", 450, 100) : NameLabel.text = "Name"
        ' Saves the bound RunContacts controls under the shown ID; with ContactID empty, the test
        ' sees a new record come back with its ID.
        Dim Save = C("SaveButton", "Button", 450, 200, 90, 30) : Save.text = "Save" : Save.OnClick = "Form1.UpdateRalmenoObject(""RunContacts"", Form1.GetControl(""ContactID"").Text)"
        Dim Clear = C("ClearButton", "Button", 550, 200, 90, 30) : Clear.text = "Clear" : Clear.OnClick = "Form1.ClearScreen()"
        ' Opens RunOrder with the record ID=1 in a separate window, leaving the main window's page
        ' in place.
        Dim Popup = C("PopupButton", "Button", 10, 300, 150, 30) : Popup.text = "Order 1" : Popup.OnClick = "Form1.OpenInNewWindow(""RunOrder"", ""ID=1"")"
        ' A declaration with nothing after the equals sign can't compile, so clicking shows the
        ' error message box.
        Dim Broken = C("BrokenButton", "Button", 200, 300, 150, 30) : Broken.text = "Broken" : Broken.OnClick = "Dim x As Integer = "
        Dim Result = Page("RunScripts", C("LoadLabel", "Label", 10, 40, 300), C("EventLog", "Label", 10, 70, 600), Box, Click, Source, Target,
                          K(C("ContactID", "TextBox", 550, 60), "ID"), NameLabel, K(C("FirstName", "TextBox", 550, 100), "FirstName"),
                          K(C("LastName", "TextBox", 550, 140), "LastName"), Save, Clear, Popup, Broken)
        ' Runs when the page is drawn; the scripts test checks LoadLabel before it clears the
        ' event log.
        Result.OnLoad = "Form1.GetControl(""LoadLabel"").Text = ""Loaded"""
        Return Result
    End Function

    Private Shared Sub Sql(Text As String)
        ' Runs through the main window's own SQL call; page builders run as Show's arguments, so
        ' their tables are reset before Show signs in again.
        Harness.Form1.ExecuteNonQuery(Text)
    End Sub

    ''' <summary>A picture the stand-in serves at /images/framework/{Name}.</summary>
    Private Shared Sub Picture(Name As String)
        Directory.CreateDirectory(Path.Combine(Harness.Folder, "images"))
        Using Image As New Bitmap(16, 16)
            Image.Save(Path.Combine(Harness.Folder, "images", Name), Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>The window a script or menu opened.</summary>
    Private Shared Function Popup(Open As Action) As Form
        ' Single fails the test unless exactly one window opened during Open.
        Dim Before = Application.OpenForms.Cast(Of Form).ToList()
        Open()
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form).Except(Before).Single()
    End Function

    ''' <summary>The window closed and the main window active again, where Form1 draws its pages next.</summary>
    Private Shared Sub ClosePopup(Window As Form)
        Window.Close()
        Harness.Form1.LastActiveForm = Harness.Form1
    End Sub

#End Region

    <Test>
    Public Sub ShowingARecordFillsEveryKindOfControl()
        Show(Orders())
        ' Typing ID 1 and clicking Show fills the page with order 1 and its lines through the
        ' button's FillScreen script.
        Ctl("OrderID").Text = "1"
        Press("ShowButton")
        Assert.AreEqual("Acme", Ctl("Customer").Text)
        Assert.IsTrue(CType(Ctl("Paid"), CheckBox).Checked)
        ' The ToggleSwitch casts to CheckBox; Rush 0 leaves it off while Paid 1 ticks the check
        ' box.
        Assert.IsFalse(CType(Ctl("Rush"), CheckBox).Checked)
        ' A date with a time of day, as a save stores it.
        Assert.AreEqual(#3/15/2024 1:47:00 PM#, CType(Ctl("OrderPicker"), DateTimePicker).Value)
        ' ShipTime has no data column, so this is its own model text, not the record's.
        Assert.AreEqual(#3/15/2024 1:47:00 PM#, CType(Ctl("ShipTime"), DateTimePicker).Value)
        ' Obj.Field columns read the nested object, on every kind of control.
        Assert.AreEqual("Lyon", Ctl("ShipCity").Text)
        ' Insured and Fragile come from the Shipping JSON, true for order 1; Fragile is a
        ' ToggleSwitch read as a CheckBox.
        Assert.IsTrue(CType(Ctl("Insured"), CheckBox).Checked)
        Assert.IsTrue(CType(Ctl("Fragile"), CheckBox).Checked)
        ' The ShipDate string in Shipping selects its day on the calendar.
        Assert.AreEqual(#3/20/2024#, CType(Ctl("ShipCalendar"), MonthCalendar).SelectionStart)
        ' Pictures come from the service's site into c:\ralmeno\.
        Assert.IsNotNull(CType(Ctl("Logo"), PictureBox).Image)
        ' The downloaded copy is looked for under the same c:\ralmeno\ path the program writes to,
        ' resolved to a full path.
        Assert.IsTrue(File.Exists(Path.Combine(Path.GetFullPath("c:\ralmeno\"), "runlogo.png")))
        Dim Notes = Ctl("Notes")
        Assert.AreEqual("<p>Back door</p>", Notes.Text)
        ' The HTML editor's inner control fills the editor's client height.
        Assert.AreEqual(Notes.ClientSize.Height, Notes.Controls(0).Height)
        Assert.AreEqual("https://www.example.com/orders", CType(Ctl("Site"), Microsoft.Web.WebView2.WinForms.WebView2).Source.ToString())
        Dim Grid As DataGridView = Ctl("LinesGrid")
        ' Only order 1's lines appear, Anvil and Rocket skates, since Stapler belongs to order 2;
        ' cells go through CStr because Qty may come back as a number.
        Assert.AreEqual({"Anvil", "2", "Rocket skates", "1"}, {Grid.Rows(0).Cells(0).Value, Grid.Rows(0).Cells(1).Value, Grid.Rows(1).Cells(0).Value, Grid.Rows(1).Cells(1).Value}.Select(Function(v) CStr(v)).ToArray())
        Dim List As ListView = Ctl("LinesList")
        ' In the ListView the quantity is sub-item 1, beside the item text.
        Assert.AreEqual({"Anvil", "2", "Rocket skates", "1"}, List.Items.Cast(Of ListViewItem).SelectMany(Function(i) {i.Text, i.SubItems(1).Text}).ToArray())
        ' Obj.Field columns of a list read the nested object of each row.
        Assert.AreEqual({"L", "S", "L", "S"}, {Grid.Rows(0).Cells(2).Value, Grid.Rows(1).Cells(2).Value, List.Items(0).SubItems(2).Text, List.Items(1).SubItems(2).Text})
        Dim Tree As TreeView = Ctl("OrdersTree")
        ' Nodes(0) is the "All orders" root; below it each customer, and below the first customer
        ' the items of its order lines.
        Assert.AreEqual({"Acme", "Globex"}, Tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Assert.AreEqual({"Anvil", "Rocket skates"}, Tree.Nodes(0).Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        ' With one record shown, the flow panel holds a single row panel.
        Dim Panel = Ctl("PanelList0").Controls.Cast(Of Control).Single()
        ' A bound row control is named after its template with -1 added for this row.
        Assert.AreEqual("Acme", Panel.Controls("PLCustomer-1").Text)
        Assert.IsNotNull(CType(Panel.Controls("PLLogo-1"), PictureBox).Image)
        ' All 1001 bytes arrived, including the one-byte last piece.
        Assert.AreEqual(1001, New FileInfo("c:\ralmeno\runpanel.png").Length)
        ' A picture that can't be had leaves its box empty; the row's other controls are built
        ' from their own definitions, in the row's panel.
        Assert.IsNull(CType(Panel.Controls("PLMissing-1"), PictureBox).Image)
        ' This row control keeps its template name and the template's left, width and time.
        Dim RowTime As DateTimePicker = Panel.Controls("PLTime")
        Assert.AreEqual({150, 100, #3/15/2024 1:47:00 PM#}, {RowTime.Left, RowTime.Width, RowTime.Value})
        ' The row's own list builds its columns from its definition, so its header is Item.
        Assert.AreEqual("Item", CType(Panel.Controls("PLLines"), ListView).Columns(0).Text)
        Assert.AreEqual(600, Panel.Controls("PLCalendar").Left)
        Assert.AreEqual("https://www.example.com/row", CType(Panel.Controls("PLSite"), Microsoft.Web.WebView2.WinForms.WebView2).Source.ToString())
    End Sub

    <Test>
    Public Sub SavingARecordWritesObjFieldColumnsIntoTheNestedObject()
        Show(Orders())
        Ctl("OrderID").Text = "1"
        Press("ShowButton")
        ' Changing ShipCity and saving writes City back into the Shipping JSON rather than a
        ' column of its own.
        Ctl("ShipCity").Text = "Lille"
        Harness.Form1.UpdateRalmenoObject("RunOrders", "1")
        ' GetRalmenoObject returns the matching records late-bound, hence Saved(0).Shipping.City
        ' below.
        Dim Saved As Object = Harness.Form1.GetRalmenoObject("RunOrders", "ID=1")
        Assert.AreEqual("Lille", Saved(0).Shipping.City)
    End Sub

    <Test>
    Public Sub AnEmptyResultOrAServerErrorLeavesThePageAsItWas()
        Show(Orders())
        ' An empty filter returns both orders.
        Quietly(Sub() Harness.Form1.FillScreen("RunOrders", ""))
        ' A panel list shows every record of the result, the other controls the first.
        Assert.AreEqual(2, Ctl("PanelList0").Controls.Count)
        Assert.AreEqual("Acme", Ctl("Customer").Text)
        ' No match for ID 999: no message box, and the page keeps order 1's customer.
        Quietly(Sub() Harness.Form1.FillScreen("RunOrders", "ID=999"))
        Assert.AreEqual("Acme", Ctl("Customer").Text)
        ' ID=x makes the server fail; its message box is answered with OK, and the page stays as
        ' it was.
        Dim Shown = Harness.Answer(Of CyriNix.MessageBox)(Sub(m) m.OKButton.PerformClick(), Sub() Harness.Form1.FillScreen("RunOrders", "ID=x"))
        Assert.IsNotNull(Shown, "the server's error message is shown")
        Assert.AreEqual("Acme", Ctl("Customer").Text)
        ' The failed fill leaves the two row panels built by the earlier fill.
        Assert.AreEqual(2, Ctl("PanelList0").Controls.Count)
    End Sub

    <Test>
    Public Sub SearchListPagesSearchesAndShowsThePickedRecord()
        Show(Products())
        Dim List As SearchControl.SearchList = Ctl("ProductSearch")
        ' Shows each row as Name/Category, read from sub-items 1 and 2.
        Dim Rows = Function() List.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & "/" & i.SubItems(2).Text).ToArray()
        ' The search button has no PerformClick, so its Click is raised through OnClick.
        Raise(List.Controls.Find("SearchButton", True)(0), "OnClick", EventArgs.Empty)
        ' The first page holds the first two of the five products.
        Assert.AreEqual({"Widget/Tools", "Wind-up robot/Toys"}, Rows())
        Dim Pages As ComboBox = List.Controls.Find("PageNumberComboBox", True)(0)
        ' Five products at two per page make three pages.
        Assert.AreEqual(3, Pages.Items.Count)
        Pages.SelectedIndex = 2
        ' A null column shows as an empty cell.
        Assert.AreEqual({"Gizmo/"}, Rows())
        ' Typing Wi and searching again narrows the list to the two names starting with Wi.
        List.Controls.Find("SearchText", True)(0).Text = "Wi"
        Raise(List.Controls.Find("SearchButton", True)(0), "OnClick", EventArgs.Empty)
        Assert.AreEqual({"Widget/Tools", "Wind-up robot/Toys"}, Rows())
        ' Picking Wind-up robot fills the detail controls with record 2 and switches the tab
        ' control to the Detail tab, index 1.
        Quietly(Sub() List.ListView1.Items(1).Selected = True)
        Assert.AreEqual("2", Ctl("ProductID").Text)
        Assert.AreEqual("Wind-up robot", Ctl("ProductName").Text)
        Assert.AreEqual(1, CType(Ctl("ProductTabs"), TabControl).SelectedIndex)
    End Sub

    <Test>
    Public Sub AutocompleteListsMatchesAndShowsThePickedRecord()
        Show(Products())
        Dim Box = Ctl("ProductLookup")
        Dim Choices = Harness.Form1.AutoCompleteListBox
        ' Focus first, as a user entering the box; each typed letter is then a text change
        ' followed by a KeyUp.
        Raise(Box, "OnGotFocus", EventArgs.Empty)
        Box.Text = "W" : Raise(Box, "OnKeyUp", New KeyEventArgs(Keys.W))
        Assert.IsFalse(Choices.Visible, "shorter than searchTextSize")
        Box.Text = "Wi" : Raise(Box, "OnKeyUp", New KeyEventArgs(Keys.I))
        Assert.IsTrue(Choices.Visible)
        ' Each match is followed by its Category, so Widget/Tools and Wind-up robot/Toys flatten
        ' into four entries.
        Assert.AreEqual({"Widget", "Tools", "Wind-up robot", "Toys"}, Choices.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
        ' The second column is shown under each match but is no choice.
        Choices.SelectedIndex = 1
        Assert.AreEqual("", Ctl("ProductID").Text)
        ' Index 2, Wind-up robot, shows record 2, puts the name in the box and hides the list.
        Choices.SelectedIndex = 2
        Assert.AreEqual("2", Ctl("ProductID").Text)
        Assert.AreEqual("Wind-up robot", Box.Text)
        Assert.IsFalse(Choices.Visible)
        ' A box in a panel on the page lists its matches too.
        Dim Inner = Ctl("PanelLookup")
        Inner.Text = "Ga" : Raise(Inner, "OnKeyUp", New KeyEventArgs(Keys.A))
        ' Ga matches only Gadget, and its one-column source adds no category line.
        Assert.AreEqual({"Gadget"}, Choices.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
    End Sub

    <Test>
    Public Sub ComboListsComeFromTheirSql()
        Show(Products())
        Dim Items = Function(Name As String) CType(Ctl(Name), ComboBox).Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()
        Assert.AreEqual({"Office", "Tools", "Toys"}, Items("CategoryCombo"))
        Assert.AreEqual({"Office", "Tools"}, Items("FilteredCombo"))
        ' A source without "Table.Column" is SQL of its own.
        Assert.AreEqual({"Toys", "Tools"}, Items("RawCombo"))
        Dim Grid As DataGridView = Ctl("PartsGrid")
        Assert.AreEqual({"Office", "Tools", "Toys"}, CType(Grid.Columns("PartCategory"), DataGridViewComboBoxColumn).Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
        ' Showing product 2 selects Toys in its combo and fills the parts grid's category column
        ' per part: Spring is Toys, Box is Office.
        Quietly(Sub() Harness.Form1.FillScreen("RunProducts", "ID=2"))
        Assert.AreEqual("Toys", Ctl("CategoryCombo").Text)
        Assert.AreEqual({"Toys", "Office"}, {Grid.Rows(0).Cells(1).Value, Grid.Rows(1).Cells(1).Value})
    End Sub

    <Test>
    Public Sub PageScriptsRunOnLoadAndOnTheControlsEvents()
        Show(Scripts())
        Assert.AreEqual("Loaded", Ctl("LoadLabel").Text)
        Dim Log = Ctl("EventLog")
        ' Cleared after the load, so the log holds only the events raised below.
        Log.Text = ""
        Dim Box = Ctl("ScriptBox")
        ' Raised directly, as a focus, a click, a typing and a leave; the text change logs between
        ' the click and the leave.
        Raise(Box, "OnGotFocus", EventArgs.Empty)
        Raise(Box, "OnClick", EventArgs.Empty)
        Box.Text = "ab"
        Raise(Box, "OnLostFocus", EventArgs.Empty)
        ' Press goes through Quietly, so the button's logging script must not raise an error box.
        Press("ClickButton")
        Dim Source As ListView = Ctl("SourceList"), Target As ListView = Ctl("TargetList")
        Source.Items.Add("Alpha")
        Source.Items(0).Selected = True
        ' A move drop of the selected source item onto TargetList; the item moves across and the
        ' drop script runs.
        Raise(Target, "OnDragDrop", New DragEventArgs(New DataObject(Source.Items(0)), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        Assert.AreEqual(0, Source.Items.Count)
        Assert.AreEqual("Alpha", Target.Items(0).Text)
        ' Each event runs its script once.
        Assert.AreEqual("GotFocus BoxClick Text(ab) LostFocus Click Select(Alpha) Drop(Alpha) ", Log.Text)
    End Sub

    <Test>
    Public Sub ScriptSavesTheShownRecordAndClearScreenEmptiesOnlyBoundControls()
        Show(Scripts())
        Ctl("FirstName").Text = "Ada" : Ctl("LastName").Text = "Lovelace"
        ' ContactID is empty, so this save makes a new record and the page shows its new ID.
        Press("SaveButton")
        Dim ID As String = Ctl("ContactID").Text
        ' Val turns the shown ID into a number; a positive value means the server assigned one.
        Assert.That(Val(ID), Iz.GreaterThan(0), "the new record is shown with its ID")
        Ctl("LastName").Text = "Byron"
        ' A second save with the shown ID updates that record instead of adding one, as the single
        ' FirstName=Ada result shows.
        Press("SaveButton")
        Assert.AreEqual(ID, Ctl("ContactID").Text)
        Dim Saved As Object = Harness.Form1.GetRalmenoObject("RunContacts", "FirstName=Ada")
        Assert.AreEqual(1, Saved.Count)
        Assert.AreEqual("Byron", Saved(0).LastName)
        ' Clear empties only the controls bound to a data column; labels, buttons and the load
        ' label keep their text.
        Press("ClearButton")
        Assert.AreEqual({"", "", ""}, {Ctl("ContactID").Text, Ctl("FirstName").Text, Ctl("LastName").Text})
        Assert.AreEqual({"Name", "Save", "Loaded"}, {Ctl("NameLabel").Text, Ctl("SaveButton").Text, Ctl("LoadLabel").Text})
    End Sub

    <Test>
    Public Sub ScriptOpensAPageWithItsRecordInAPopup()
        Show(Scripts(), Orders())
        ' The button's script opens RunOrder with ID=1 in a new window.
        Dim Window = Popup(Sub() Press("PopupButton"))
        Try
            ' The pop-up's title is the page name.
            Assert.AreEqual("RunOrder", Window.Text)
            Assert.AreEqual("Acme", Window.Controls("Customer").Text)
            ' The record's controls live on the pop-up; the main window still holds the scripts
            ' page.
            Assert.IsNull(Harness.Form1.Controls("Customer"), "Form1 keeps its own page")
            Assert.IsNotNull(Harness.Form1.Controls("PopupButton"))
            ' With the main window active again, a lookup on the pop-up still finds its picture.
            Harness.Form1.LastActiveForm = Harness.Form1
            ' Given the pop-up as the window to search, the lookup finds its Logo even while the
            ' main window is the active one.
            Assert.AreSame(Window.Controls("Logo"), Harness.Form1.GetControlPictureBox("Logo", Window))
        Finally
            ' Closed in Finally so a failed assertion doesn't leave the pop-up as the active
            ' window for later tests.
            ClosePopup(Window)
        End Try
        ' The main window's next page takes the place of its own page.
        Harness.Form1.SelectedForm = "RunOrder"
        ' Drawing RunOrder on the main window removes the scripts page's controls.
        Harness.Form1.DrawForm()
        Assert.IsNull(Harness.Form1.Controls("PopupButton"))
    End Sub

    <Test>
    Public Sub ScriptWithACompileErrorShowsTheMessageBox()
        Show(Scripts())
        Dim Buttons As Boolean() = Nothing
        ' Records which buttons the error box shows before answering it with OK.
        Dim Shown = Harness.Answer(Of CyriNix.MessageBox)(Sub(m)
                                                               Buttons = {m.OKButton.Visible, m.CancelButton.Visible, m.YesButton.Visible, m.NoButton.Visible}
                                                               m.OKButton.PerformClick()
                                                           End Sub,
                                                           Sub() CType(Ctl("BrokenButton"), Button).PerformClick())
        Assert.IsNotNull(Shown)
        ' A script error offers only OK.
        Assert.AreEqual({True, False, False, False}, Buttons)
    End Sub

    <Test>
    Public Sub ServerMessageBoxShowsTheButtonsAskedAndReturnsThePressedOne()
        Show(Scripts())
        Dim Seen As Boolean() = Nothing, BoxSize As Size
        Dim Result = MsgBoxResult.Ok
        ' Answered with No; ShowMessageBox returns the button pressed.
        Harness.Answer(Of CyriNix.MessageBox)(Sub(m)
                                                  Seen = {m.YesButton.Visible, m.NoButton.Visible, m.OKButton.Visible, m.CancelButton.Visible}
                                                  BoxSize = m.Size
                                                  m.NoButton.PerformClick()
                                              End Sub, Sub() Result = Harness.Form1.ShowMessageBox("Delete it?", MsgBoxStyle.YesNo))
        Assert.AreEqual(MsgBoxResult.No, Result)
        Assert.AreEqual({True, True, False, False}, Seen)
        ' The stand-in's reply gives no size, so the box is 200 by 200.
        Assert.AreEqual(New Size(200, 200), BoxSize)
        Harness.Answer(Of CyriNix.MessageBox)(Sub(m)
                                                  Seen = {m.YesButton.Visible, m.NoButton.Visible, m.OKButton.Visible, m.CancelButton.Visible}
                                                  m.CancelButton.PerformClick()
                                              End Sub, Sub() Result = Harness.Form1.ShowMessageBox("Go on?", MsgBoxStyle.OkCancel))
        Assert.AreEqual(MsgBoxResult.Cancel, Result)
        ' OkCancel shows only OK and Cancel.
        Assert.AreEqual({False, False, True, True}, Seen)
        ' A reply without Prompt, Height and width (here the server's refusal) is shown with the
        ' buttons asked.
        Harness.Form1.APIPassword = "wrong"
        Try
            ' The refused request still produces a box, and pressing OK returns Ok.
            Dim Shown = Harness.Answer(Of CyriNix.MessageBox)(Sub(m) m.OKButton.PerformClick(), Sub() Result = Harness.Form1.ShowMessageBox("Anyone?", MsgBoxStyle.OkOnly))
            Assert.IsNotNull(Shown)
            Assert.AreEqual(MsgBoxResult.Ok, Result)
        Finally
            ' Restored even on failure, so later calls on this shared window use the right
            ' password.
            Harness.Form1.APIPassword = "developer"
        End Try
    End Sub

    <Test>
    Public Sub VerticalBarChartIsFilledFromTheChartsRoute()
        ' The Charts row's query names each dataset by Label and selects only the signed-in
        ' company's rows through @CompanyNbr.
        Sql("CREATE TABLE IF NOT EXISTS RunSales (ID INTEGER PRIMARY KEY, CompanyNbr INT NOT NULL, Region NVARCHAR(50), Month NVARCHAR(10), Amount MONEY);
             DELETE FROM RunSales; DELETE FROM Charts WHERE Chart = 'RunSales';
             INSERT INTO RunSales VALUES (1, 1, 'North', 'Jan', 120), (2, 1, 'North', 'Feb', 95), (3, 1, 'South', 'Jan', 40), (4, 1, 'South', 'Feb', 25);
             INSERT INTO Charts (Chart, SQL) VALUES ('RunSales', 'SELECT Region AS Label, Month AS Text, Amount AS Value FROM RunSales WHERE CompanyNbr = @CompanyNbr ORDER BY ID')")
        Dim Model = C("SalesChart", "VerticalBarChart", 10, 40, 600, 400)
        Model.chart = "RunSales" : Model.text = "Monthly sales" : Model.backgroundColor = "#003366" : Model.foreColor = "#FFCC00"
        Model.fontSize = 14 : Model.fontBold = True : Model.fontItalic = True
        Dim ChartPage = Page("RunChart", Model)
        ' The page's load script fills the chart, with an empty second argument.
        ChartPage.OnLoad = "Form1.PopulateChart(""SalesChart"", """")"
        Show(ChartPage)
        Dim Drawn As Chart.UserControl1 = Ctl("SalesChart")
        ' Region is the Label column, so North and South each become one dataset, in row order.
        Assert.AreEqual({"North", "South"}, Drawn.GunaChart1.Datasets.Select(Function(d) d.Label).ToArray())
        ' The axis reaches the largest value of every dataset, not only of the last.
        Assert.AreEqual(120, Drawn.GunaChart1.YAxes.Ticks.Maximum)
        Assert.AreEqual("Monthly sales", Drawn.ChartTitle.Text)
        ' Colours are compared as ARGB integers, which ignores whether a Color is named or built
        ' from values.
        Assert.AreEqual(ColorTranslator.FromHtml("#FFCC00").ToArgb(), Drawn.ChartTitle.ForeColor.ToArgb())
        Assert.AreEqual(ColorTranslator.FromHtml("#003366").ToArgb(), Drawn.ChartTitle.BackColor.ToArgb())
        ' Size and style go into one Single array so both compare in one assertion; Bold Or Italic
        ' is 3.
        Assert.AreEqual({14.0F, CSng(FontStyle.Bold Or FontStyle.Italic)}, {Drawn.ChartTitle.Font.Size, CSng(Drawn.ChartTitle.Font.Style)})
    End Sub

    <Test>
    Public Sub TextBoxMenuEditsTheTextAndOpensTheLinkedPage()
        Show(Products(), Orders())
        Dim Window = Harness.Form1
        Dim Link As TextBox = Ctl("OrderLink")
        Link.Text = "1"
        ' The right-button MouseUp is raised on the box first, as a user's right-click would.
        Raise(Link, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        ' An empty clipboard keeps Paste disabled until something is copied.
        Clipboard.Clear()
        ' The menu as it opens on the box: Cut, Copy, Paste, Delete, Select All, Open, Open in new page.
        Dim Opened = Function() As Boolean()
                         ' Showing and closing the menu runs its opening logic; the items' Enabled
                         ' flags are then read in menu order.
                         Window.TextBoxContextMenuStrip.Show(Link, New Point(5, 5))
                         Window.TextBoxContextMenuStrip.Close()
                         Return {Window.CutToolStripMenuItem.Enabled, Window.CopyToolStripMenuItem1.Enabled, Window.PasteToolStripMenuItem1.Enabled, Window.DeleteToolStripMenuItem1.Enabled,
                                 Window.SelectAllToolStripMenuItem.Enabled, Window.OpenToolStripMenuItem.Enabled, Window.OpenInNewPageToolStripMenuItem.Enabled}
                     End Function
        ' Each pick first opens the menu and asserts the item is enabled there, then clicks it
        ' under Quietly.
        Dim Pick = Sub(Item As ToolStripMenuItem)
                       Opened()
                       Assert.IsTrue(Item.Enabled, Item.Text)
                       Quietly(AddressOf Item.PerformClick)
                   End Sub
        ' No selection and an empty clipboard: only Select All and the two Open items are on.
        Assert.AreEqual({False, False, False, False, True, True, True}, Opened())
        Pick(Window.SelectAllToolStripMenuItem)
        ' With the text selected, Cut, Copy and Delete turn on; Paste stays off.
        Assert.AreEqual({True, True, False, True, True, True, True}, Opened())
        Pick(Window.CopyToolStripMenuItem1)
        Link.Select(1, 0)
        ' Caret after the 1 with no selection; Copy put "1" on the clipboard, so Paste is on and
        ' the selection items off.
        Assert.AreEqual({False, False, True, False, True, True, True}, Opened())
        Pick(Window.PasteToolStripMenuItem1)
        ' Pasting "1" at the caret gives "11".
        Assert.AreEqual("11", Link.Text)
        Link.Select(0, 1) : Pick(Window.CutToolStripMenuItem)
        ' Cutting the first character leaves "1" and puts "1" on the clipboard.
        Assert.AreEqual({"1", "1"}, {Link.Text, Clipboard.GetText()})
        Link.Select(0, 0) : Pick(Window.PasteToolStripMenuItem1)
        Link.Select(0, 1) : Pick(Window.DeleteToolStripMenuItem1)
        ' Pasting at the start gave "11" again, and deleting the first character leaves "1".
        Assert.AreEqual("1", Link.Text)
        ' Open in new page shows RunOrder for ID 1 in a new window.
        Dim NewPage = Popup(Sub() Pick(Window.OpenInNewPageToolStripMenuItem))
        Try
            Assert.AreEqual("Acme", NewPage.Controls("Customer").Text)
        Finally
            ClosePopup(NewPage)
        End Try
        Window.SelectedForm = "RunProducts"
        ' From the products page, Open draws the linked page on the main window itself, with the
        ' record of ID 1.
        Pick(Window.OpenToolStripMenuItem)
        Assert.AreEqual("RunOrder", Window.SelectedForm)
        Assert.AreEqual("Acme", Ctl("Customer").Text)
    End Sub

End Class
