Imports System.IO
Imports System.Reflection
Imports Newtonsoft.Json

''' <summary>
''' Design mode, run through the main window's own menu items, handlers and dialogs, on a page
''' with a captioned text box, a panel holding a radio button, a grid with two columns, a list
''' view of Contacts, a tab control whose page holds a check box, a tree view and a picture box.
''' </summary>
Public Class DesignTests

    ''' <summary>
    ''' There are two pages: Design with the controls below, and Second with one button. The Name,
    ''' Type, caption and inControl fields tie controls to each other, so a test that renames one
    ''' here with Replace on the quoted form must keep the other fields that name it in step.
    ''' </summary>
    Const Pages As String = "{""forms"":[{""name"":""Design"",""left"":10,""top"":10,""width"":1000,""height"":700,""formControls"":[" &
        "{""Name"":""TextBox1"",""Type"":""TextBox"",""caption"":""Label1"",""x"":120,""y"":80,""width"":150,""height"":25,""visible"":true}," &
        "{""Name"":""Label1"",""Type"":""Label"",""text"":""Name"",""x"":20,""y"":80,""width"":90,""height"":25,""visible"":true}," &
        "{""Name"":""Panel1"",""Type"":""Panel"",""x"":600,""y"":60,""width"":300,""height"":200,""visible"":true}," &
        "{""Name"":""RadioButton1"",""Type"":""RadioButton"",""inControl"":""Panel1"",""x"":10,""y"":10,""width"":100,""height"":25,""visible"":true}," &
        "{""Name"":""DataGridView1"",""Type"":""DataGridView"",""x"":20,""y"":150,""width"":400,""height"":150,""visible"":true,""controlColumns"":[" &
        "{""Name"":""DataGridViewTextBoxColumn1"",""Type"":""DataGridViewTextBoxColumn"",""Text"":""First"",""Width"":100,""columnIndex"":0,""visible"":true}," &
        "{""Name"":""DataGridViewTextBoxColumn2"",""Type"":""DataGridViewTextBoxColumn"",""Text"":""Second"",""Width"":120,""columnIndex"":1,""visible"":true}]}," &
        "{""Name"":""ListView1"",""Type"":""ListView"",""dataModel"":""Contacts"",""listDataModel"":""Contacts"",""x"":20,""y"":330,""width"":400,""height"":120,""visible"":true,""columnHeadersVisible"":true,""controlColumns"":[" &
        "{""Name"":""ListViewColumn1"",""Type"":""ListViewColumn"",""Text"":""Col"",""Width"":100,""columnIndex"":0,""visible"":true}]}," &
        "{""Name"":""TabControl1"",""Type"":""TabControl"",""x"":20,""y"":470,""width"":400,""height"":150,""visible"":true,""selectedTab"":""TabPage1""}," &
        "{""Name"":""TabPage1"",""Type"":""TabPage"",""text"":""Page one"",""inControl"":""TabControl1"",""visible"":true}," &
        "{""Name"":""CheckBox1"",""Type"":""CheckBox"",""text"":""In tab"",""inControl"":""TabPage1"",""x"":10,""y"":10,""width"":100,""height"":25,""visible"":true}," &
        "{""Name"":""TreeView1"",""Type"":""TreeView"",""dataModel"":""Invoice"",""x"":450,""y"":500,""width"":150,""height"":150,""visible"":true,""controlColumns"":[" &
        "{""Name"":""InvoiceLines"",""folderDataModel"":""InvoiceLines"",""folderDataColumn"":""Description"",""columnIndex"":0}]}," &
        "{""Name"":""PictureBox1"",""Type"":""PictureBox"",""x"":620,""y"":500,""width"":100,""height"":100,""visible"":true}]}," &
        "{""name"":""Second"",""width"":900,""height"":600,""formControls"":[{""Name"":""Button1"",""Type"":""Button"",""text"":""Press"",""x"":100,""y"":100,""width"":100,""height"":30,""visible"":true}]}]}"

    ''' <summary>
    ''' This is the main window the harness runs. Every test drives it through its own menu items
    ''' and handlers rather than by writing to the model directly.
    ''' </summary>
    Private Shared ReadOnly Property F As CyriNix.Form1
        Get
            Return Harness.Form1
        End Get
    End Property

    ''' <summary>
    ''' This is the project's default instance of the Properties window, the same grid whose rows
    ''' change when the main window's Properties item is clicked. Edit, Click and Row therefore act
    ''' on what the user would see.
    ''' </summary>
    Private Shared ReadOnly Property Props As CyriNix.Properties
        Get
            Return CyriNix.My.MyProject.Forms.Properties
        End Get
    End Property

    ''' <summary>
    ''' Signs in on the test pages and switches to design mode from the File menu.
    ''' </summary>
    Private Shared Sub Design()
        Harness.Start(Pages)
        ' The switch goes through the File menu item rather than a field, so the mode change runs
        ' its full handler.
        F.DesignModeToolStripMenuItem.PerformClick()
        ' DoEvents runs any window messages the switch left pending, so the drawn controls are in
        ' place before a test picks them.
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub BackToRunMode()
        ' Each test ends by restarting on the same pages in run mode, so a selection, an open menu
        ' or the design context menu does not carry into the next test.
        Harness.Start(Pages)
        F.RunModeToolStripMenuItem.PerformClick()
    End Sub

    Private Shared Function Model(Name As String) As SharedClass.Class1.FormControl
        ' The name is looked up in the model of the page on show. A column name returns the
        ' control that holds the column, as the column-numbering and paste tests rely on.
        Return F.GetModelControl(F.SelectedForm, Name)
    End Function

    ''' <summary>
    ''' Raises an event on a control as the framework does, through its On... method.
    ''' </summary>
    Private Shared Sub Raise(Target As Object, EventName As String, Args As EventArgs)
        ' NonPublic is needed because the On... methods are Protected. If no method of that name
        ' takes the argument type, GetMethod returns Nothing and Invoke throws at once. DoEvents
        ' lets messages posted by the handlers run before the caller asserts.
        Target.GetType().GetMethod("On" & EventName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, {Args.GetType()}, Nothing).Invoke(Target, {Args})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Selects a drawn control as a click on it does.
    ''' </summary>
    Private Shared Function Pick(Name As String) As Control
        ' Assigning to the function name sets its return value, so the control found is both
        ' clicked and handed back. An unknown name gives Nothing, and Raise then throws on
        ' GetType.
        Pick = F.GetControl(Name)
        Raise(Pick, "Click", EventArgs.Empty)
    End Function

    ''' <summary>
    ''' Opens the design menu on a control (or the page) as a right-click does (Mono's right-click
    ''' sets the menu's source control so), and clicks an item.
    ''' </summary>
    Private Shared Sub Menu(Target As Control, Item As ToolStripItem)
        ' Opening first lets the menu's own opening handling set up its items, such as checks and
        ' enabled states, before one is clicked.
        Open(Target)
        Application.DoEvents()
        Item.PerformClick()
        ' The menu is closed after the click so it is not left open to affect the next Open.
        F.ContextMenuStrip1.Close()
        Application.DoEvents()
    End Sub

    Private Shared Sub Open(Target As Control)
        ' SetSourceControl is not public, so reflection records which control the menu was opened
        ' on before it is shown. The item handlers can then tell the control from the page.
        F.ContextMenuStrip1.GetType().GetMethod("SetSourceControl", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(F.ContextMenuStrip1, {Target})
        ' Point 2,2 is in the target's own coordinates, just inside its corner.
        F.ContextMenuStrip1.Show(Target, New Point(2, 2))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The window's own key handling, as the framework calls it for a key press.
    ''' </summary>
    Private Shared Sub Press(Keys As Keys)
        ' ProcessCmdKey is Protected and gets an empty Message, so only the keys passed carry the
        ' press, for example Control Or C for a copy.
        F.GetType().GetMethod("ProcessCmdKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(F, {New Message(), Keys})
        Application.DoEvents()
    End Sub

    Private Shared Function Row(Name As String) As DataGridViewRow
        ' Rows are matched by the name in their first cell. First throws InvalidOperationException
        ' when no row has that name, which fails the test at the point of the missing property.
        Return Props.PropertiesGridView.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = Name)
    End Function

    ''' <summary>
    ''' Enters a value in a row of the Properties window, as ending an edit of its cell does.
    ''' </summary>
    Private Shared Sub Edit(Name As String, Value As String)
        ' Only the second column holds values. Setting the cell directly skips the editing
        ' control, and the raised CellEndEdit, with column 1 and the row's index, is what the test
        ' relies on to apply the value.
        Dim Cell = Row(Name).Cells(1)
        Cell.Value = Value
        Raise(Props.PropertiesGridView, "CellEndEdit", New DataGridViewCellEventArgs(1, Cell.RowIndex))
    End Sub

    ''' <summary>
    ''' Clicks the button of a row of the Properties window.
    ''' </summary>
    Private Shared Sub Click(Name As String)
        ' The event is raised on cell 1 of the row, the same cell Edit writes to.
        Raise(Props.PropertiesGridView, "CellContentClick", New DataGridViewCellEventArgs(1, Row(Name).Index))
    End Sub

    ''' <summary>
    ''' Drags a control onto a target as Object_MouseDown and DoDragDrop do: it is selected where the
    ''' pointer is, the pointer moves to the target's point At, and the target gets DragEnter,
    ''' DragOver and DragDrop.
    ''' </summary>
    Private Shared Sub Drag(Name As String, Target As Control, At As Point)
        ' The pointer is parked at 1,1 before the pick, and that point is stored below as the
        ' drag's start. The drop handler can then compare the drop point against it.
        Cursor.Position = New Point(1, 1)
        Dim Source = Pick(Name)
        F.MousePositionX = Cursor.Position.X : F.MousePositionY = Cursor.Position.Y
        ' PointToScreen turns the target-relative point into the screen point that a real drop
        ' reports.
        Cursor.Position = Target.PointToScreen(At)
        ' Key state 1 is the left mouse button. Move is allowed and the effect starts at None, so
        ' the assert below proves that DragEnter itself chose Move.
        Dim e As New DragEventArgs(New DataObject(Source), 1, Cursor.Position.X, Cursor.Position.Y, DragDropEffects.Move, DragDropEffects.None)
        Raise(Target, "DragEnter", e)
        Assert.AreEqual(DragDropEffects.Move, e.Effect)
        ' DragOver and then DragDrop get the same arguments, in the order the framework raises
        ' them.
        Raise(Target, "DragOver", e)
        Raise(Target, "DragDrop", e)
    End Sub

    <Test>
    Public Sub DesignModeListsThePagesAndDrawsThePagePicked()
        Harness.Start(Pages)
        ' Run Mode is clicked before Design Mode so the test passes through a full switch rather
        ' than depending on the state Start leaves.
        F.RunModeToolStripMenuItem.PerformClick()
        F.DesignModeToolStripMenuItem.PerformClick()
        ' All three must turn on together in design mode. The run-mode check below asserts that
        ' all three are off, using Or.
        Assert.IsTrue(F.FormComboBox.Visible And F.AddToolStripMenuItem.Enabled And F.SaveToolStripMenuItem.Enabled)
        ' A right-click on the page itself opens the design menu for the page.
        Assert.AreSame(F.ContextMenuStrip1, F.ContextMenuStrip)
        ' The pages are listed in their order in the model.
        CollectionAssert.AreEqual({"Design", "Second"}, F.FormComboBox.Items)
        F.FormComboBox.SelectedItem = "Second"
        Assert.AreEqual("Second", F.SelectedForm)
        Assert.AreEqual("Second", F.Text)
        Assert.IsNotNull(F.Controls("Button1"))
        ' Picking Second removes the drawn controls of Design rather than laying the new page over
        ' them.
        Assert.IsNull(F.Controls("TextBox1"))
        F.RunModeToolStripMenuItem.PerformClick()
        Assert.IsFalse(F.FormComboBox.Visible Or F.AddToolStripMenuItem.Enabled Or F.SaveToolStripMenuItem.Enabled)
        Assert.IsNull(F.ContextMenuStrip)
        ' Going back to run mode keeps the page now shown.
        Assert.IsNotNull(F.Controls("Button1"))
    End Sub

    <Test>
    Public Sub EachAddItemAddsTheNextNumberedControlDrawnAndInTheModel()
        Design()
        ' Each tuple holds the menu item, the name expected and the Type stored. Numbers continue
        ' from the page. CheckBox2, Label2, TextBox2 and the like are numbered so because a first
        ' already exists, and TabPage3 because the new tab control brings TabPage2 with it. The
        ' panel list's Type is FlowlayoutPanel, spelt so.
        Dim Items = {(F.ButtonToolStripMenuItem, "Button1", "Button"), (F.CalendarToolStripMenuItem, "MonthCalendar1", "MonthCalendar"),
            (F.VerticleBarChartToolStripMenuItem, "VerticalBarChart1", "VerticalBarChart"), (F.CheckBoxToolStripMenuItem, "CheckBox2", "CheckBox"),
            (F.ComboBoxToolStripMenuItem, "ComboBox1", "ComboBox"), (F.DateTimePickerToolStripMenuItem, "DateTimePicker1", "DateTimePicker"),
            (F.DataGridViewToolStripMenuItem1, "DataGridView2", "DataGridView"), (F.GroupBoxToolStripMenuItem, "GroupBox1", "GroupBox"),
            (F.HTMLEditorToolStripMenuItem, "HTMLEditor1", "HTMLEditor"), (F.LabelToolStripMenuItem, "Label2", "Label"),
            (F.ListViewToolStripMenuItem, "ListView2", "ListView"), (F.PictureBoxToolStripMenuItem, "PictureBox2", "PictureBox"),
            (F.SinglePanelToolStripMenuItem, "Panel2", "Panel"), (F.PanelListToolStripMenuItem, "PanelList1", "FlowlayoutPanel"),
            (F.RadioButtonToolStripMenuItem, "RadioButton2", "RadioButton"), (F.SearchListToolStripMenuItem, "SearchList1", "SearchList"),
            (F.TabControlToolStripMenuItem, "TabControl2", "TabControl"), (F.TabPageToolStripMenuItem, "TabPage3", "TabPage"),
            (F.TextBoxToolStripMenuItem, "TextBox2", "TextBox"), (F.ToggleSwitchToolStripMenuItem, "ToggleSwitch1", "ToggleSwitch"),
            (F.TreeViewToolStripMenuItem, "TreeView2", "TreeView"), (F.WebBrowserToolStripMenuItem, "WebBrowser1", "WebBrowser"),
            (F.MQTTClientToolStripMenuItem, "MQTTClient1", "MQTTClient"), (F.ScannerToolStripMenuItem, "Scanner1", "Scanner")}
        For Each Item In Items
            Item.Item1.PerformClick()
            ' The name is passed as the message so a failure says which item broke. The ?. turns a
            ' missing model entry into a Nothing Type and a plain failure instead of a
            ' NullReferenceException.
            Assert.AreEqual(Item.Item3, Model(Item.Item2)?.Type, Item.Item2)
            Assert.IsNotNull(F.GetControl(Item.Item2), Item.Item2)
            ' Adding any control also shows the Properties window.
            Assert.IsTrue(Props.Visible)
        Next
        ' A new tab control comes with its first page, which is then selected; the Tab Page item
        ' put the next page beside it.
        Assert.AreEqual("TabControl2", Model("TabPage2").inControl)
        ' The Tab Page item found TabControl2 through its selected first page and put TabPage3 in
        ' the same control.
        Assert.AreEqual("TabControl2", Model("TabPage3").inControl)
        ' The last control added stays selected.
        Assert.AreEqual("Scanner1", F.SelectedControl.Name)
        ' With a control that is in no container selected, the Tab Page item adds no page.
        F.TabPageToolStripMenuItem.PerformClick()
        ' Scanner1 sits on the page itself, so there is no tab control for a new page to join.
        Assert.IsNull(Model("TabPage4"))
        ' Each panel list's first panel is named after it.
        F.PanelListToolStripMenuItem.PerformClick()
        ' Each click adds a new list, and the first panel of each is held by the list it is named
        ' after.
        Assert.AreEqual({"PanelList1", "PanelList2"}, {Model("PanelList1-0").inControl, Model("PanelList2-0").inControl})
        ' Columns, from the grid's and the list view's menus.
        ' After the first, a column (the one just added) is selected: the next goes to its grid.
        Menu(F.GetControl("DataGridView1"), F.AddTextBoxToolStripMenuItem1)
        Menu(F.GetControl("DataGridView1"), F.AddTextBoxToolStripMenuItem1)
        Menu(F.GetControl("DataGridView1"), F.AddComboBoxToolStripMenuItem)
        Menu(F.GetControl("DataGridView1"), F.AddCheckBoxToolStripMenuItem)
        Menu(F.GetControl("DataGridView1"), F.AddImageToolStripMenuItem)
        ' No menu is opened on the grid for the button column.
        F.DGButtonToolStripMenuItem.PerformClick()
        Menu(F.GetControl("ListView1"), F.AddColumnToolStripMenuItem)
        Dim Added = {"DataGridViewTextBoxColumn1", "DataGridViewTextBoxColumn2", "DataGridViewTextBoxColumn3", "DataGridViewTextBoxColumn4", "DataGridViewComboBoxColumn1", "DataGridViewCheckBoxColumn1", "DataGridViewImageColumn1", "DataGridViewButtonColumn1"}
        ' The model's order by columnIndex must match the drawn order, so each new column takes
        ' the next index after the last.
        CollectionAssert.AreEqual(Added, From c In Model("DataGridView1").controlColumns Order By c.columnIndex Select c.Name)
        CollectionAssert.AreEqual(Added, From c As DataGridViewColumn In CType(F.GetControl("DataGridView1"), DataGridView).Columns Select c.Name)
        Assert.IsInstanceOf(Of DataGridViewImageColumn)(CType(F.GetControl("DataGridView1"), DataGridView).Columns("DataGridViewImageColumn1"))
        Assert.IsInstanceOf(Of DataGridViewButtonColumn)(CType(F.GetControl("DataGridView1"), DataGridView).Columns("DataGridViewButtonColumn1"))
        ' The list view started with one column, so its added column is ListViewColumn2.
        CollectionAssert.AreEqual({"ListViewColumn1", "ListViewColumn2"}, From c As ColumnHeader In CType(F.GetControl("ListView1"), ListView).Columns Select c.Name)
    End Sub

    <Test>
    Public Sub ANewNameTakesTheNextNumberAfterTheHighestOfItsPrefixOnThePage()
        ' After the renames, the page holds Button3, button10 and ButtonX. The result Button11
        ' shows that the prefix match ignores case, skips a suffix that is not a number, and takes
        ' the highest number rather than a count. RadioButton20 does not start with Button, so it
        ' adds nothing to that count.
        Harness.Start(Pages.Replace("""TextBox1""", """Button3""").Replace("""Label1""", """button10""").Replace("""Panel1""", """ButtonX""").Replace("""RadioButton1""", """RadioButton20""").
            Replace("""DataGridViewTextBoxColumn1""", """DataGridViewTextBoxColumn7"""))
        F.DesignModeToolStripMenuItem.PerformClick()
        F.ButtonToolStripMenuItem.PerformClick()
        Assert.AreEqual("Button", Model("Button11").Type)
        F.RadioButtonToolStripMenuItem.PerformClick()
        ' RadioButton20 is the highest of its prefix, so the next is 21.
        Assert.IsNotNull(Model("RadioButton21"))
        ' Column names are numbered over the whole page, here from the list view's grid column 7.
        Menu(F.GetControl("ListView1"), F.AddColumnToolStripMenuItem)
        ' After the rename the grid's text columns are 7 and 2, so the highest on the page is 7
        ' and the new column is 8. The list view's column has its own prefix and does not take
        ' part.
        Menu(F.GetControl("DataGridView1"), F.AddTextBoxToolStripMenuItem1)
        Assert.AreEqual("DataGridView1", Model("DataGridViewTextBoxColumn8").Name)
        ' The new column goes after the grid's two existing columns, at index 2.
        Assert.AreEqual(2, F.GetModelColumn(F.SelectedForm, "DataGridViewTextBoxColumn8").columnIndex)
    End Sub

    <Test>
    Public Sub ADroppedControlGoesIntoAContainerAndBackOntoThePageWithItsCaption()
        Design()
        ' The caption follows its text box. Label1 moves into Panel1 with it and keeps the
        ' 100-pixel gap to its left, as the x values 120 and 20 show, with both at the same y.
        Drag("TextBox1", F.GetControl("Panel1"), New Point(119, 57))
        Assert.AreEqual("TextBox1 dropped on Panel Panel1", F.ToolStripStatusLabel1.Text)
        Dim Box = Model("TextBox1"), Caption = Model("Label1")
        Assert.AreEqual({"Panel1", "120", "45"}, {Box.inControl, Box.x.ToString, Box.y.ToString})
        Assert.AreEqual({"Panel1", "20", "45"}, {Caption.inControl, Caption.x.ToString, Caption.y.ToString})
        ' Both are drawn inside the panel as well as recorded there in the model.
        Assert.AreSame(F.GetControl("Panel1"), F.GetControl("TextBox1").Parent)
        Assert.AreSame(F.GetControl("Panel1"), F.GetControl("Label1").Parent)

        ' Dropped on the page itself, both leave the panel. inControl becomes empty, and the label
        ' stays 100 to the left, at 300 against 200.
        Drag("TextBox1", F, New Point(296, 410))
        Assert.AreEqual({"", "300", "400"}, {Box.inControl, Box.x.ToString, Box.y.ToString})
        Assert.AreEqual({"", "200", "400"}, {Caption.inControl, Caption.x.ToString, Caption.y.ToString})
        Assert.AreSame(F, F.GetControl("TextBox1").Parent)
        Assert.AreSame(F, F.GetControl("Label1").Parent)
        ' A full redraw from the model puts the box where the model says, so the stored place and
        ' the drawn place agree.
        F.DrawForm()
        Assert.AreEqual(New Point(300, 400), F.GetControl("TextBox1").Location)
    End Sub

    <Test>
    Public Sub ADropSnapsToTenByFiveALabelOnePixelLowerAndADropWhereTheDragBeganIsIgnored()
        Design()
        ' The radio button leaves Panel1 for TabPage1. Then a label is dropped at the same point
        ' and lands one pixel lower, at 31 against 30.
        Drag("RadioButton1", F.GetControl("TabPage1"), New Point(203, 39))
        Assert.AreEqual({"TabPage1", "210", "30"}, {Model("RadioButton1").inControl, Model("RadioButton1").x.ToString, Model("RadioButton1").y.ToString})
        Drag("Label1", F.GetControl("TabPage1"), New Point(203, 39))
        Assert.AreEqual({"TabPage1", "210", "31"}, {Model("Label1").inControl, Model("Label1").x.ToString, Model("Label1").y.ToString})

        ' The check box is picked with the pointer at 1,1 and dropped at that same screen point,
        ' which counts as no move.
        Cursor.Position = New Point(1, 1)
        Dim Check = Pick("CheckBox1")
        F.MousePositionX = Cursor.Position.X : F.MousePositionY = Cursor.Position.Y
        Raise(F, "DragDrop", New DragEventArgs(New DataObject(Check), 1, 1, 1, DragDropEffects.Move, DragDropEffects.Move))
        ' It stays in TabPage1 at its original 10,10.
        Assert.AreEqual({"TabPage1", "10", "10"}, {Model("CheckBox1").inControl, Model("CheckBox1").x.ToString, Model("CheckBox1").y.ToString})
    End Sub

    <Test>
    Public Sub ColumnWidthsAndTheWindowsSizeAndPlaceGoIntoThePage()
        Design()
        ' In design mode, resizing drawn columns and moving the window write straight into the
        ' model. No save is needed for these asserts.
        CType(F.GetControl("DataGridView1"), DataGridView).Columns("DataGridViewTextBoxColumn2").Width = 150
        CType(F.GetControl("ListView1"), ListView).Columns("ListViewColumn1").Width = 80
        F.Bounds = New Rectangle(30, 20, 950, 680)
        ' DoEvents lets the move and resize handlers run before the model is read.
        Application.DoEvents()
        Assert.AreEqual(150, F.GetModelColumn("Design", "DataGridViewTextBoxColumn2").Width)
        Assert.AreEqual(80, F.GetModelColumn("Design", "ListViewColumn1").Width)
        Dim Page = F.GetModelForm("Design")
        Assert.AreEqual({F.Left, F.Top, F.Width, F.Height}, {Page.left, Page.top, Page.width, Page.height})
        Assert.AreEqual(950, Page.width)
    End Sub

    <Test>
    Public Sub AHiddenListColumnKeepsItsWidthAndInRunModeTheWindowLeavesThePageAlone()
        Design()
        ' Width 0 hides a list view column, and the model keeps its last real width of 100.
        CType(F.GetControl("ListView1"), ListView).Columns("ListViewColumn1").Width = 0
        Assert.AreEqual(100, F.GetModelColumn("Design", "ListViewColumn1").Width)
        F.RunModeToolStripMenuItem.PerformClick()
        ' In run mode the window moves and resizes freely, and the page keeps the 10,10,1000,700
        ' from the test data.
        F.Bounds = New Rectangle(40, 30, 900, 650)
        Application.DoEvents()
        Dim Page = F.GetModelForm("Design")
        Assert.AreEqual({10, 10, 1000, 700}, {Page.left, Page.top, Page.width, Page.height})
    End Sub

    <Test>
    Public Sub PropertiesEditsGoIntoTheModelOfTheControlThePageAndTheColumnAndAreDrawn()
        Design()
        Pick("TextBox1")
        F.PropertiesToolStripMenuItem.PerformClick()
        ' Each Edit takes effect at once, with no separate OK step.
        Edit("Text", "Hello")
        ' Location is entered as x,y text and lands in the model's x and y.
        Edit("Location", "200,90")
        ' Caption edits the text of the label named in the box's caption field, Label1 here, not a
        ' field of the box itself.
        Edit("Caption", "Full name")
        Edit("ReadOnly", "True")
        Assert.AreEqual({"Hello", "200", "90", "True"}, {Model("TextBox1").text, Model("TextBox1").x.ToString, Model("TextBox1").y.ToString, Model("TextBox1").readOnly.ToString})
        Assert.AreEqual("Full name", Model("Label1").text)
        Dim Box = F.GetControl("TextBox1")
        Assert.AreEqual({"Hello", "{X=200,Y=90}", "Full name"}, {Box.Text, Box.Location.ToString, F.GetControl("Label1").Text})
        Assert.IsTrue(CType(Box, TextBox).ReadOnly)
        ' The selection and the values shown in the rows survive the edits.
        Assert.AreSame(Box, F.SelectedControl)
        Assert.AreEqual("Hello", Row("Text").Cells(1).Value)

        ' The Properties item of the menu opened on the page shows the page's own properties.
        ' Location here sets left and top, and PrintTemplate sets printTemplate.
        Menu(F, F.PropertiesToolStripMenuItem1)
        Edit("Location", "30,40")
        Edit("PrintTemplate", "invoice")
        Dim Page = F.GetModelForm("Design")
        Assert.AreEqual({"30", "40", "invoice"}, {Page.left.ToString, Page.top.ToString, Page.printTemplate})

        ' Row index -1 is the header, so this click on column 1 selects DataGridViewTextBoxColumn2
        ' for the Properties window.
        Raise(F.GetControl("DataGridView1"), "ColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(1, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Edit("Text", "Amount")
        Edit("Width", "150")
        Assert.AreEqual({"Amount", "150"}, {F.GetModelColumn("Design", "DataGridViewTextBoxColumn2").Text, F.GetModelColumn("Design", "DataGridViewTextBoxColumn2").Width.ToString})
        Dim Column = CType(F.GetControl("DataGridView1"), DataGridView).Columns("DataGridViewTextBoxColumn2")
        Assert.AreEqual({"Amount", "150"}, {Column.HeaderText, Column.Width.ToString})
        Assert.AreSame(Column, F.SelectedColumn)
        ' A script reads a column's property as it reads a control's.
        Assert.AreEqual("Amount", F.GetModel("Design", "DataGridViewTextBoxColumn2", "Text"))

        ' ColumnClick 0 selects the list view's first column, and the Properties item then lists
        ' that column's rows.
        Raise(F.GetControl("ListView1"), "ColumnClick", New ColumnClickEventArgs(0))
        F.PropertiesToolStripMenuItem.PerformClick()
        Assert.AreEqual({"ListViewColumn1", "Col", "100"}, {Row("Name").Cells(1).Value, Row("Text").Cells(1).Value, Row("Width").Cells(1).Value.ToString})
        ' The DataColumn choices come from the list view's data model, Contacts, which offers
        ' FirstName.
        CollectionAssert.Contains(CType(Row("DataColumn").Cells(1), DataGridViewComboBoxCell).Items, "FirstName")
        Edit("Text", "Given name")
        Edit("DataColumn", "FirstName")
        Assert.AreEqual({"Given name", "FirstName"}, {F.GetModelColumn("Design", "ListViewColumn1").Text, F.GetModelColumn("Design", "ListViewColumn1").dataColumn})
        Assert.AreEqual("Given name", F.SelectedListViewColumn.Text)
        ' The drawn header follows the edit, and it stays the selected list view column.
        Assert.AreSame(CType(F.GetControl("ListView1"), ListView).Columns(0), F.SelectedListViewColumn)

        ' A panel with no border style shows None, and one set to Fixed3D shows Fixed3D.
        Pick("Panel1")
        ' The rows are read from a fresh opening of Properties, so they reflect the model and not
        ' only the last edit.
        F.PropertiesToolStripMenuItem.PerformClick()
        Assert.AreEqual("None", Row("BorderStyle").Cells(1).Value)
        Edit("BorderStyle", "Fixed3D")
        F.PropertiesToolStripMenuItem.PerformClick()
        Assert.AreEqual("Fixed3D", Row("BorderStyle").Cells(1).Value)
    End Sub

    <Test>
    Public Sub PropertiesButtonsOpenTheCodeColumnsNodesAndImageDialogsAndWhatTheySaveIsInTheModel()
        Design()
        Pick("TextBox1")
        F.PropertiesToolStripMenuItem.PerformClick()
        ' Answer runs the second delegate and works the dialog of the given type that it opens
        ' through the first. The dialog comes back so its state can be checked after it closes.
        Dim Code = Harness.Answer(Of CyriNix.CodeBehind)(Sub(c)
                                                             c.Code.Text = "sender.Text = ""clicked"""
                                                             c.SaveButton.PerformClick()
                                                         End Sub, Sub() Click("OnClick"))
        ' The save button's Tag names the row the dialog was opened from, and the script is stored
        ' under that event.
        Assert.AreEqual("OnClick", Code.SaveButton.Tag)
        Assert.AreEqual("sender.Text = ""clicked""", Model("TextBox1").OnClick)
        ' The dialog loads the script of the row clicked.
        Harness.Answer(Of CyriNix.CodeBehind)(Sub(c)
                                                  Assert.AreEqual("", c.Code.Text)
                                                  c.CancelButton.PerformClick()
                                              End Sub, Sub() Click("OnLostFocus"))

        Pick("ListView1")
        F.PropertiesToolStripMenuItem.PerformClick()
        Harness.Answer(Of CyriNix.PropertiesColumns)(Sub(p)
                                                         ' The column choices come from the list view's data
                                                         ' model, Contacts.
                                                         CollectionAssert.Contains(CType(p.DataGridView1.Columns(0), DataGridViewComboBoxColumn).Items, "FirstName")
                                                         p.DataGridView1.Rows(0).Cells(0).Value = "FirstName"
                                                         p.DataGridView1.Rows(0).Cells(1).Value = "First name"
                                                         p.OKButton.PerformClick()
                                                     End Sub, Sub() Click("Columns"))
        Assert.AreEqual({"FirstName", "First name"}, {Model("ListView1").controlColumns(0).dataColumn, Model("ListView1").controlColumns(0).Text})
        Assert.AreEqual("First name", CType(F.GetControl("ListView1"), ListView).Columns(0).Text)
        ' The main window is enabled again once the columns dialog closes.
        Assert.IsTrue(F.Enabled)

        Pick("TreeView1")
        F.PropertiesToolStripMenuItem.PerformClick()
        ' A level picked in the new row lists its data columns once the row is committed; kept
        ' without one, it opens again.
        Model("TreeView1").controlColumns.Clear()
        ' Listed is filled inside the handler while the dialog is still open, and it is checked
        ' after the dialog closes.
        Dim Listed As Object() = Nothing
        Harness.Answer(Of CyriNix.PropertiesNodes)(Sub(p)
                                                       Dim Grid = p.DataGridView1
                                                       ' Editing starts on the new row's first cell, a
                                                       ' level is picked, and then the edit is committed.
                                                       ' Only after the commit does the row's data column
                                                       ' list fill in.
                                                       Grid.CurrentCell = Grid.Rows(Grid.NewRowIndex).Cells(0)
                                                       Grid.BeginEdit(True)
                                                       CType(Grid.EditingControl, ComboBox).SelectedItem = "InvoiceLines"
                                                       Grid.EndEdit()
                                                       Application.DoEvents()
                                                       Listed = CType(Grid.Rows(0).Cells(1), DataGridViewComboBoxCell).Items.Cast(Of Object).ToArray()
                                                       p.OKButton.PerformClick()
                                                   End Sub, Sub() Click("Nodes"))
        CollectionAssert.Contains(Listed, "Description")
        ' The second opening shows the level kept from the first, so its row 0 can take a column
        ' and an icon.
        Harness.Answer(Of CyriNix.PropertiesNodes)(Sub(p)
                                                       p.DataGridView1.Rows(0).Cells(1).Value = "Description"
                                                       p.DataGridView1.Rows(0).Cells(2).Value = "Folder"
                                                       p.OKButton.PerformClick()
                                                   End Sub, Sub() Click("Nodes"))
        Assert.AreEqual({"InvoiceLines", "Description", "Folder"}, {Model("TreeView1").controlColumns(0).folderDataModel, Model("TreeView1").controlColumns(0).folderDataColumn, Model("TreeView1").controlColumns(0).icon})

        Pick("PictureBox1")
        F.PropertiesToolStripMenuItem.PerformClick()
        ' A small bitmap written to the temp folder gives the image dialog a real file to load.
        Dim Picture As String = Path.Combine(Path.GetTempPath(), "design-test-picture.bmp")
        Using Image As New Bitmap(4, 4)
            Image.Save(Picture, Imaging.ImageFormat.Bmp)
        End Using
        Props.OpenFileDialog1.FileName = Picture
        ' Click blocks while the image dialog is open, so a timer started beforehand finds the
        ' visible window titled Load Image and presses its accept button. It stops itself first so
        ' it fires only once.
        Dim Opener As New Timer With {.Interval = 100}
        AddHandler Opener.Tick, Sub()
                                    For Each Dialog As Form In Application.OpenForms
                                        If Dialog.Text = "Load Image" AndAlso Dialog.Visible Then
                                            Opener.Stop()
                                            Dialog.AcceptButton.PerformClick()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        Opener.Start()
        Click("Image")
        Opener.Dispose()
        ' The model stores the file name alone, while the file itself is copied into the folder
        ' checked next.
        Assert.AreEqual("design-test-picture.bmp", Model("PictureBox1").image)
        Assert.IsTrue(File.Exists(Path.Combine(Path.GetFullPath("c:\ralmeno\"), "design-test-picture.bmp")))
        Assert.IsNotNull(CType(F.GetControl("PictureBox1"), PictureBox).Image)
        ' Once a picture is set, the row's button reads Change Image.
        Assert.AreEqual("Change Image", Row("Image").Cells(1).Value)
    End Sub

    <Test>
    Public Sub APasswordIsStoredEncryptedARenameIsFollowedAndABadColourIsRefused()
        Design()
        ' Adding the MQTT client selects it, so the Properties rows shown are its own.
        F.MQTTClientToolStripMenuItem.PerformClick()
        Edit("LoginPassword", "secret")
        Dim Stored As String = Model("MQTTClient1").LoginPassword
        ' The stored value differs from the text entered, and decrypting it with the API token
        ' gives the text back.
        Assert.AreNotEqual("secret", Stored)
        Assert.AreEqual("secret", F.Encrypt.DecryptString(Stored, F.APIToken))
        ' The row shows a fixed mask of twelve asterisks, not one per character of the six-letter
        ' password.
        Assert.AreEqual("************", Row("LoginPassword").Cells(1).Value)
        ' Entering the mask back, as a user leaving the row alone would, keeps the stored value
        ' instead of encrypting the asterisks.
        Edit("LoginPassword", "************")
        Assert.AreEqual(Stored, Model("MQTTClient1").LoginPassword)

        ' Opening the menu on a tab page and choosing Properties also selects that page.
        Menu(F.GetControl("TabPage1"), F.PropertiesToolStripMenuItem1)
        Assert.AreEqual("TabPage1", F.SelectedControl.Name)
        ' The rename is followed through. CheckBox1, whose inControl named TabPage1, now names
        ' Details and is drawn inside it.
        Edit("Name", "Details")
        Assert.AreEqual("Details", Model("CheckBox1").inControl)
        Assert.AreSame(F.GetControl("Details"), F.GetControl("CheckBox1").Parent)
        Assert.AreSame(F.GetControl("Details"), F.SelectedControl)

        Menu(F.GetControl("Panel1"), F.PropertiesToolStripMenuItem1)
        ' A value ColorTranslator cannot read is refused and leaves backgroundColor Nothing. An
        ' HTML colour is stored and drawn.
        Edit("BackgroundColor", "not a colour")
        Assert.IsNull(Model("Panel1").backgroundColor)
        Edit("BackgroundColor", "#FFE0E0")
        Assert.AreEqual(ColorTranslator.FromHtml("#FFE0E0"), F.GetControl("Panel1").BackColor)
    End Sub

    <Test>
    Public Sub CopyPasteCutAndDeleteAControlWithTheKeysAndTheMenuAndBringItToFrontOrSendItBack()
        Design()
        Pick("TextBox1")
        ' Ctrl+C and then Ctrl+V, through the window's own key handling, copy the selected box.
        Press(Keys.Control Or Keys.C)
        Press(Keys.Control Or Keys.V)
        ' The copy is at 5,25, its caption at the original's offset from it.
        Assert.AreEqual({"5", "25", "Caption1"}, {Model("TextBox2").x.ToString, Model("TextBox2").y.ToString, Model("TextBox2").caption})
        ' The caption copy keeps the original's offset. 20 minus 120 is -100, so from the paste x
        ' of 5 it lands at -95, with the same text, Name.
        Assert.AreEqual({"-95", "25", "Name"}, {Model("Caption1").x.ToString, Model("Caption1").y.ToString, Model("Caption1").text})
        Assert.IsNotNull(F.GetControl("TextBox2"))

        ' Cut: copy, delete, paste; the paste is numbered on from the name copied. A right-click
        ' on a text box opens the design menu too.
        Raise(F.GetControl("TextBox2"), "MouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        ' The menu's first item shows the name of the control it was opened on.
        Assert.AreEqual("TextBox2", F.ControlNameToolStripMenuItem.Text)
        ' Copy is clicked directly and the menu closed by hand, as Menu would do.
        F.CopyToolStripMenuItem.PerformClick()
        F.ContextMenuStrip1.Close()
        Menu(F.GetControl("TextBox2"), F.DeleteToolStripMenuItem)
        Assert.IsNull(Model("TextBox2"))
        Assert.IsNull(F.GetControl("TextBox2"))
        Menu(F.GetControl("TextBox1"), F.PasteToolStripMenuItem)
        Assert.AreEqual("TextBox", Model("TextBox3").Type)
        ' The paste lands at 5,25 again.
        Assert.AreEqual({"5", "25"}, {Model("TextBox3").x.ToString, Model("TextBox3").y.ToString})

        ' Bring to front moves the box to child index 0 and send to back to the last index. Each
        ' one also clears the other's flag.
        Menu(F.GetControl("TextBox1"), F.BringToFrontToolStripMenuItem)
        Assert.AreEqual({True, False}, {Model("TextBox1").bringToFront, Model("TextBox1").sendToBack})
        Assert.AreEqual(0, F.Controls.GetChildIndex(F.GetControl("TextBox1")))
        Menu(F.GetControl("TextBox1"), F.SendToBackToolStripMenuItem)
        Assert.AreEqual({False, True}, {Model("TextBox1").bringToFront, Model("TextBox1").sendToBack})
        Assert.AreEqual(F.Controls.Count - 1, F.Controls.GetChildIndex(F.GetControl("TextBox1")))
    End Sub

    <Test>
    Public Sub ZOrderFlagsExcludeEachOtherAClickOnACheckedItemClearsItAndARedrawKeepsThem()
        Design()
        Menu(F.GetControl("DataGridView1"), F.BringToFrontToolStripMenuItem)
        Menu(F.GetControl("ListView1"), F.SendToBackToolStripMenuItem)
        ' The flags set from the menu survive a full redraw from the model.
        F.DrawForm()
        Assert.AreEqual(0, F.Controls.GetChildIndex(F.GetControl("DataGridView1")))
        Assert.AreEqual(F.Controls.Count - 1, F.Controls.GetChildIndex(F.GetControl("ListView1")))
        Open(F.GetControl("DataGridView1"))
        ' Opening the menu shows the control's stored flag as a check.
        Assert.IsTrue(F.BringToFrontToolStripMenuItem.Checked)
        Assert.IsFalse(F.SendToBackToolStripMenuItem.Checked)
        ' A click on the checked item clears the flag rather than setting it again.
        F.BringToFrontToolStripMenuItem.PerformClick()
        F.ContextMenuStrip1.Close()
        Assert.IsFalse(Model("DataGridView1").bringToFront)
        ' The page itself has no place in the z-order.
        Open(F)
        ' Both z-order items are disabled when the menu is opened on the page.
        Assert.IsFalse(F.BringToFrontToolStripMenuItem.Enabled Or F.SendToBackToolStripMenuItem.Enabled)
        F.ContextMenuStrip1.Close()
    End Sub

    <Test>
    Public Sub APasteLandsInTheOriginalsContainerAndAContainerIsPastedWithoutItsControls()
        Design()
        Pick("CheckBox1")
        Press(Keys.Control Or Keys.C)
        Press(Keys.Control Or Keys.V)
        ' A copy of a control inside TabPage1 is pasted into TabPage1 and drawn there.
        Assert.AreEqual("TabPage1", Model("CheckBox2").inControl)
        Assert.AreSame(F.GetControl("TabPage1"), F.GetControl("CheckBox2").Parent)
        Pick("Panel1")
        Press(Keys.Control Or Keys.C)
        Press(Keys.Control Or Keys.V)
        ' The panel copy gets the paste point 5,25 and none of the panel's controls. RadioButton1
        ' stays in Panel1.
        Assert.AreEqual({"Panel", "5", "25"}, {Model("Panel2").Type, Model("Panel2").x.ToString, Model("Panel2").y.ToString})
        Assert.AreEqual(0, F.GetControl("Panel2").Controls.Count)
        Assert.AreEqual("Panel1", Model("RadioButton1").inControl)
        ' A grid column pastes only into a grid.
        Raise(F.GetControl("DataGridView1"), "ColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(0, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        ' Header 0 selects DataGridViewTextBoxColumn1, which Ctrl+C then copies.
        Press(Keys.Control Or Keys.C)
        Pick("ListView1")
        Press(Keys.Control Or Keys.V)
        ' Pasting while the list view is selected adds nothing, so it keeps its one column.
        Assert.AreEqual(1, Model("ListView1").controlColumns.Count)
        Pick("DataGridView1")
        Press(Keys.Control Or Keys.V)
        ' With the grid selected, the column pastes as DataGridViewTextBoxColumn3 at index 2,
        ' after the two existing columns.
        Assert.AreEqual({"DataGridView1", "2"}, {Model("DataGridViewTextBoxColumn3").Name, F.GetModelColumn("Design", "DataGridViewTextBoxColumn3").columnIndex.ToString})
    End Sub

    <Test>
    Public Sub DeletingAContainerTakesEverythingInItAndDeletingThePageAsksFirst()
        Design()
        ' Deleting the tab control also removes its page and the check box in that page, two
        ' levels down.
        Menu(F.GetControl("TabControl1"), F.DeleteToolStripMenuItem)
        Assert.IsNull(Model("TabPage1"))
        Assert.IsNull(Model("CheckBox1"))
        ' Switching away and back redraws Design from the model. The deleted controls stay gone
        ' and the rest remain.
        F.FormComboBox.SelectedItem = "Second"
        F.FormComboBox.SelectedItem = "Design"
        Assert.IsNotNull(F.GetControl("TextBox1"))
        Assert.IsNull(F.GetControl("TabControl1"))

        ' Deleting the page itself asks first, and No keeps it.
        Harness.Answer(Of CyriNix.MessageBox)(Sub(m) m.NoButton.PerformClick(), Sub() Menu(F, F.DeleteToolStripMenuItem))
        Assert.IsNotNull(F.GetModelForm("Design"))
        Harness.Answer(Of CyriNix.MessageBox)(Sub(m) m.YesButton.PerformClick(), Sub() Menu(F, F.DeleteToolStripMenuItem))
        Assert.IsNull(F.GetModelForm("Design"))
        ' Only Second is left in the model.
        Assert.AreEqual({"Second"}, F.Forms.forms.Select(Function(f) f.name).ToArray())
        ' The page left is drawn in its place.
        Assert.AreEqual({"Second", "Second"}, {F.SelectedForm, F.FormComboBox.Items.Cast(Of Object).Single()})
        ' Second is drawn in place of the deleted page, so Design's controls are gone and its
        ' button is shown.
        Assert.IsNull(F.GetControl("TextBox1"))
        Assert.IsNotNull(F.Controls("Button1"))
    End Sub

    <Test>
    Public Sub SaveChangesWritesTheModelTheNextStartReadsAndCopyModelPutsItOnTheClipboard()
        Design()
        F.ButtonToolStripMenuItem.PerformClick()
        ' Save writes the model as JSON exactly as SerializeObject renders it with default
        ' settings.
        F.SaveToolStripMenuItem.PerformClick()
        Dim Saved As String = File.ReadAllText("c:\ralmeno\oneapp\developer\forms.txt")
        Assert.AreEqual(JsonConvert.SerializeObject(F.Forms), Saved)
        ' Copy Model puts the same text on the clipboard.
        F.CopyModelToolStripMenuItem.PerformClick()
        Assert.AreEqual(Saved, Clipboard.GetText())
        ' Start with no pages given finds the added button again, so it reads back the saved
        ' model.
        Harness.Start()
        Assert.AreEqual("Button", Model("Button1").Type)
        Assert.IsNotNull(F.GetControl("Button1"))
    End Sub

    <Test>
    Public Sub NewPageFromADataModelHasAFieldPerColumnDrawnAndSaved()
        Design()
        ' An Applications record named Inventory is sent through the API before the dialog opens,
        ' and the dialog's application list is then expected to offer it.
        F.CallAPIMethod("Applications", "", "[{""ID"":"""",""ApplicationName"":""Inventory""}]")
        Dim Applications As New List(Of String)
        Harness.Answer(Of CyriNix.NewPage)(Sub(n)
                                               Applications.AddRange(n.ApplicationComboBox.Items.Cast(Of String))
                                               n.ApplicationComboBox.Text = "Inventory"
                                               n.PageName.Text = "Contact"
                                               n.DataModel.Text = "Contacts"
                                               n.SaveButton.PerformClick()
                                           End Sub, Sub() F.PageToolStripMenuItem.PerformClick())
        CollectionAssert.Contains(Applications, "Inventory")
        Assert.AreEqual("Contact", F.SelectedForm)
        Assert.AreEqual("Contact", F.Text)
        CollectionAssert.Contains(F.FormComboBox.Items, "Contact")
        ' The expected fields come from the schema columns of Contacts, read from the same
        ' service.
        Dim Columns = F.GeneralServices.GetSchemaColumns("Contacts")
        Dim Page = F.GetModelForm("Contact")
        ' Each column gives two controls, a text box and its caption label, so the count is twice
        ' the column count: 5 columns give 10 controls.
        Assert.AreEqual({"Inventory", (Columns.Length * 2).ToString}, {Page.application, Page.formControls.Count.ToString})
        For Each Column In Columns
            ' Each text box is named after its column, bound to Contacts and that column, and
            ' captioned by the column name followed by Caption. Only the column named ID is marked
            ' as the key.
            Assert.AreEqual({"TextBox", "Contacts", Column, Column & "Caption", (Column = "ID").ToString}, {Model(Column).Type, Model(Column).dataModel, Model(Column).dataColumn, Model(Column).caption, Model(Column).isID.ToString})
            Assert.AreEqual(Column, F.GetControl(Column & "Caption").Text)
            Assert.IsInstanceOf(Of TextBox)(F.GetControl(Column))
        Next
        ' The new page replaces the drawn Design page.
        Assert.IsNull(F.GetControl("TextBox1"))
        F.SaveToolStripMenuItem.PerformClick()
        ' Saving writes the new page under its name.
        StringAssert.Contains("""name"":""Contact""", File.ReadAllText("c:\ralmeno\oneapp\developer\forms.txt"))
    End Sub

    <Test>
    Public Sub NewPageNeedsAnApplicationAndANameAndKeepsAPageOfThatName()
        Design()
        Harness.Answer(Of CyriNix.NewPage)(Sub(n)
                                               ' An empty application is refused with a message
                                               ' box, which the nested handler answers with OK.
                                               n.ApplicationComboBox.Text = ""
                                               n.PageName.Text = "Orders"
                                               Harness.Answer(Of CyriNix.MessageBox)(Sub(m) m.OKButton.PerformClick(), Sub() n.SaveButton.PerformClick())
                                               n.ApplicationComboBox.Text = "Inventory"
                                               ' A name of one space counts as missing too, and the
                                               ' dialog stays open after each refusal.
                                               n.PageName.Text = " "
                                               Harness.Answer(Of CyriNix.MessageBox)(Sub(m) m.OKButton.PerformClick(), Sub() n.SaveButton.PerformClick())
                                               Assert.IsTrue(n.Visible)
                                               ' An existing name keeps that page. Only its
                                               ' description changes, it keeps its one button, and
                                               ' no page is added.
                                               n.PageName.Text = "Second"
                                               n.Description.Text = "Kept"
                                               n.SaveButton.PerformClick()
                                           End Sub, Sub() F.PageToolStripMenuItem.PerformClick())
        ' Orders was never created, since the first save was refused.
        Assert.IsNull(F.GetModelForm("Orders"))
        Assert.AreEqual(2, F.Forms.forms.Count)
        Assert.AreEqual({"Second", "Kept", "1"}, {F.SelectedForm, F.GetModelForm("Second").description, F.GetModelForm("Second").formControls.Count.ToString})
        Assert.IsNotNull(F.GetControl("Button1"))
    End Sub

End Class
