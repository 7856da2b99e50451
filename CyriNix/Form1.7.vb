Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports SharedClass.Class1

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub FillScreen(DataModel As String, Filter As String, Optional SelForm As System.Windows.Forms.Form = Nothing)
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse = Nothing
        Dim reader As StreamReader
        Dim uri As Uri
        Dim url As String
        ' Filter is appended after "?" exactly as given, so the caller must pass a ready query
        ' string. For example, DataModel "orders" with Filter "id=7" requests the base address
        ' followed by "/orders?id=7". An empty Filter still leaves a trailing "?".
        url = GeneralServices.Url & "/" & DataModel & "?" & Filter
        ' The Uri constructor rejects text that is not an absolute address, so a bad base address
        ' fails here, before any request is sent.
        uri = New Uri(url)
        request = WebRequest.Create(uri)
        request.UserAgent = "RalmenoAPI"
        request.KeepAlive = True
        ' Both limits are in milliseconds. The service has 10 seconds to answer, and each read of
        ' the response stream also has up to 10 seconds.
        request.Timeout = 10000
        request.ReadWriteTimeout = 10000
        ' The reply is parsed as JSON below, so JSON is asked for in the Accept header.
        request.Accept = "application/json"
        request.Method = "GET"
        request.ContentType = "text/html"

        Dim result As String
        ' Basic authentication: the text "user:password" is encoded as ASCII bytes and then as
        ' Base64. Any character outside ASCII becomes "?" in that encoding. The same header value
        ' is reused for the tree request in the second pass.
        Dim credentials As String = $"{APIUser}:{APIPassword}"
        Dim base64Credentials As String = Convert.ToBase64String(Encoding.ASCII.GetBytes(credentials))
        request.Headers.Add("Authorization", $"Basic {base64Credentials}")

        ' GetResponse throws a WebException for a failed connection, a timeout or an error status.
        ' Nothing here catches it, so the exception reaches the caller and no control on the
        ' screen is changed.
        response = request.GetResponse()
        ' The whole body is read into one string before any parsing. The reader and then the
        ' response are closed, so the stream is released before the controls are filled.
        reader = New StreamReader(response.GetResponseStream())
        result = reader.ReadToEnd()
        reader.Close()
        response.Close()

        Dim dt As Object
        ' The shape of the response decides how it is parsed. Text that starts with "[" is a bare
        ' array of records. Anything else is an object that holds either an error message or the
        ' records under an items member. In every branch the fragment {"d":null} is removed from
        ' the text first. An empty response gives an empty string from Mid, so it takes the object
        ' branch.
        If Mid(result, 1, 1) = "["c Then
            ' Records become ExpandoObject instances, so any field the service returns can be read
            ' by its name at run time with CallByName. This needs no fixed record class.
            dt = JsonConvert.DeserializeObject(Of List(Of System.Dynamic.ExpandoObject))(result.Replace("{""d"":null}", ""))
        Else
            ' InStr is a plain substring test. Any non-array response whose text contains
            ' "message" anywhere, in a key or in a value, is treated as an error reply.
            If InStr(result, "message") > 0 Then
                dt = JsonConvert.DeserializeObject(Of System.Dynamic.ExpandoObject)(result.Replace("{""d"":null}", ""))
                ' The message member is shown in a dialog. The method then returns before any
                ' control is touched.
                ShowMessageBox(dt.message, vbOKOnly)
                Exit Sub
            End If
            dt = JsonConvert.DeserializeObject(Of System.Dynamic.ExpandoObject)(result.Replace("{""d"":null}", ""))
            ' This is a late-bound read of the items member. Json.NET turns a JSON array inside an
            ' ExpandoObject into a list, so in both branches dt ends up as a list of records that
            ' can be counted and indexed below.
            dt = dt.items
        End If

        ' When there are no records, every control keeps what it showed before; nothing is
        ' cleared.
        If dt.Count > 0 Then
            ' The screen definition comes from SelectedForm, not from SelForm. To fill a pop-up,
            ' the caller must set SelectedForm first, as OpenInNewWindow does before it calls this
            ' method.
            Dim Form As Form = GetModelForm(SelectedForm)

            ' First pass, for single-value controls. A control takes part when its dataModel
            ' matches DataModel ignoring case and it has a dataColumn. Its value comes from dt(0),
            ' the first record. Controls with no dataModel fall into the empty first branch and
            ' are skipped.
            For Each control In Form.formControls
                If control.dataModel Is Nothing Then
                ElseIf control.dataModel.ToLower = DataModel.ToLower Then
                    If control.dataColumn > "" Then

                        ' The control type is compared case-sensitively with fixed type names. Any
                        ' type not named below falls to the last branch, which assigns Text.
                        If control.Type = "PictureBox" Then
                            Dim value
                            ' Binding path rules. A dataColumn with exactly one dot, such as
                            ' "customer.name", splits into two parts (UBound 1), and the value is
                            ' member "name" of member "customer" of the record. With no dot, the
                            ' whole name is read directly. With two or more dots, the full dotted
                            ' text is passed to CallByName as a single member name.
                            Dim columns = control.dataColumn.Split(".")
                            If UBound(columns) = 1 Then
                                ' CallByName with CallType.Get reads a property of the record by
                                ' its run-time name.
                                Dim column1 = CallByName(dt(0), columns(0), CallType.Get)
                                value = CallByName(column1, columns(1), CallType.Get)
                            Else
                                value = CallByName(dt(0), control.dataColumn, CallType.Get)
                            End If
                            ' A Boolean column drives visibility. The picture is shown or hidden,
                            ' then loads its configured image file from the local image folder,
                            ' and any load error is ignored. Any other value is passed to Load as
                            ' a file path or address, and a failure there is only written to the
                            ' console.
                            If TypeOf (value) Is Boolean Then
                                GetControlPictureBox(control.Name, Nothing).Visible = CBool(value)
                                Try
                                    GetControlPictureBox(control.Name, Nothing).Load("c:\ralmeno\" + control.image)
                                Catch ex As Exception

                                End Try

                            Else
                                Try
                                    GetControlPictureBox(control.Name, Nothing).Load(value)
                                Catch ex As Exception
                                    Console.WriteLine(ex.Message)
                                End Try

                            End If
                        ElseIf control.Type = "CheckBox" Then
                            ' The box is checked only when the value compares equal to "True".
                            ' Every other value unchecks it, so the result depends only on the
                            ' record and not on the box's earlier state.
                            Dim columns = control.dataColumn.Split(".")
                            If UBound(columns) = 1 Then
                                Dim Column1 = CallByName(dt(0), columns(0), CallType.Get)
                                If CallByName(Column1, columns(1), CallType.Get) = "True" Then
                                    GetControlCheckBox(control.Name, Nothing).Checked = True
                                Else
                                    GetControlCheckBox(control.Name, Nothing).Checked = False
                                End If
                            Else
                                ' A single member name is read straight from the first record. The
                                ' same True-text test then sets or clears the box.
                                If CallByName(dt(0), control.dataColumn, CallType.Get) = "True" Then
                                    GetControlCheckBox(control.Name, Nothing).Checked = True
                                Else
                                    GetControlCheckBox(control.Name, Nothing).Checked = False
                                End If
                            End If
                        ElseIf control.Type = "ToggleSwitch" Then
                            ' This uses the same True-text test as the check box above. Only this
                            ' lookup receives SelForm; the other lookups in this method pass
                            ' Nothing.
                            Dim columns = control.dataColumn.Split(".")
                            If UBound(columns) = 1 Then
                                Dim Column1 = CallByName(dt(0), columns(0), CallType.Get)
                                If CallByName(Column1, columns(1), CallType.Get) = "True" Then
                                    GetControlToggleSwitch(control.Name, SelForm).Checked = True
                                Else
                                    GetControlToggleSwitch(control.Name, SelForm).Checked = False
                                End If
                            Else
                                If CallByName(dt(0), control.dataColumn, CallType.Get) = "True" Then
                                    GetControlToggleSwitch(control.Name, SelForm).Checked = True
                                Else
                                    GetControlToggleSwitch(control.Name, SelForm).Checked = False
                                End If
                            End If
                        ElseIf control.Type = "MonthCalendar" Then
                            Dim columns = control.dataColumn.Split(".")
                            If UBound(columns) = 1 Then
                                Dim Column1 = CallByName(dt(0), columns(0), CallType.Get)
                                ' IsDate guards SetDate. A value that cannot be read as a date
                                ' leaves the calendar on its current date instead of raising an
                                ' error. The member is read a second time for the SetDate call.
                                If IsDate(CallByName(Column1, columns(1), CallType.Get)) Then
                                    GetControlMonthCalendar(control.Name, Nothing).SetDate(CallByName(Column1, columns(1), CallType.Get))
                                End If
                            Else
                                If IsDate(CallByName(dt(0), control.dataColumn, CallType.Get)) Then
                                    ' The same date guard applies to a direct member name.
                                    GetControlMonthCalendar(control.Name, Nothing).SetDate(CallByName(dt(0), control.dataColumn, CallType.Get))
                                End If
                            End If
                        ElseIf control.Type = "HTMLEditor" Then
                            Dim columns = control.dataColumn.Split(".")
                            Dim value As Object
                            If UBound(columns) = 1 Then
                                Dim Column1 = CallByName(dt(0), columns(0), CallType.Get)
                                value = CallByName(Column1, columns(1), CallType.Get)
                            Else

                                value = CallByName(dt(0), control.dataColumn, CallType.Get)
                            End If
                            ' The editor is fetched with the general GetControl and assigned to
                            ' the editor's own type. Its Text takes the value unconverted.
                            Dim HTMLEditor As HTMLEditor.UserControl1 = GetControl(control.Name, Nothing)
                            HTMLEditor.Text = value

                        Else

                            Dim columns = control.dataColumn.Split(".")
                            Dim value
                            If UBound(columns) = 1 Then
                                Dim Column1 = CallByName(dt(0), columns(0), CallType.Get)
                                value = CallByName(Column1, columns(1), CallType.Get)
                            Else

                                value = CallByName(dt(0), control.dataColumn, CallType.Get)
                            End If
                            ' Labels treat a Boolean column the way pictures do. The value sets
                            ' visibility, and the label shows its configured text instead of
                            ' "True" or "False".
                            If control.Type = "Label" Then
                                If TypeOf (value) Is Boolean Then
                                    GetControl(control.Name, Nothing).Visible = CBool(value)
                                    GetControl(control.Name, Nothing).Text = control.text
                                Else
                                    ' A non-Boolean value becomes the label text. For every other
                                    ' control type the value goes to Text in the same way, and a
                                    ' Nothing value leaves the control with empty text.
                                    GetControl(control.Name, Nothing).Text = value
                                End If

                            Else

                                GetControl(control.Name, Nothing).Text = value

                            End If
                        End If
                    End If
                End If
            Next
            ' Second pass, run after all single values are set. Collection controls bound to the
            ' same model are rebuilt. The type is compared case-sensitively, so the flow-layout
            ' case matches only the exact spelling "FlowlayoutPanel".
            For Each control In Form.formControls
                If control.dataModel Is Nothing Then
                    ' do nothing
                ElseIf control.dataModel.ToLower = DataModel.ToLower Then
                    Select Case control.Type
                        Case "DataGridView"
                            ' listDataModel names the member of the first record that holds the
                            ' grid rows. Without it, the grid is left untouched.
                            If control.listDataModel > "" Then
                                Dim DataGridView As DataGridView = GetControl(control.Name, Nothing)
                                ' Clearing first keeps rowIndex equal to the index of the row just
                                ' added, because rows are counted from zero on an empty grid.
                                DataGridView.Rows.Clear()

                                ' The record is serialized back to JSON and parsed as a JObject so
                                ' that its property names can be compared with listDataModel
                                ' ignoring case. The matching property's value is then turned back
                                ' into a list of records.
                                Dim Items As JObject = JObject.Parse(JsonConvert.SerializeObject(dt(0)))
                                For Each item As JProperty In Items.Properties()
                                    If item.Name.ToLower = control.listDataModel.ToLower Then
                                        Dim dataRows = JsonConvert.DeserializeObject(Of List(Of System.Dynamic.ExpandoObject))(item.Value.ToString)
                                        ' Example: with two rows, rowIndex becomes 0 for the first
                                        ' row and 1 for the second. These match the indexes of the
                                        ' grid rows added.
                                        Dim rowIndex = -1
                                        For Each row In dataRows
                                            Dim colIndex = -1
                                            rowIndex += 1
                                            DataGridView.Rows.Add()
                                            ' Cells are filled by walking indexes 0, 1, 2 and so
                                            ' on while some configured column has that index; the
                                            ' first missing index ends the row. With column
                                            ' indexes 0, 1 and 3, only cells 0 and 1 are filled.
                                            ' If two columns share an index, both write the same
                                            ' cell and the later one wins. The grid must already
                                            ' have a cell at every index used.
                                            Do

                                                Dim found = False
                                                colIndex += 1
                                                For Each column In control.controlColumns

                                                    If column.columnIndex = colIndex Then
                                                        Dim columns = column.dataColumn.Split(".")
                                                        If UBound(columns) = 1 Then
                                                            Dim column1 = CallByName(row, columns(0), CallType.Get)
                                                            ' The dotted-path rule from the first pass also
                                                            ' applies to grid columns, read from the current row
                                                            ' record.
                                                            DataGridView.Rows(rowIndex).Cells(colIndex).Value = CallByName(column1, columns(1), CallType.Get)
                                                        Else
                                                            DataGridView.Rows(rowIndex).Cells(colIndex).Value = CallByName(row, column.dataColumn, CallType.Get)
                                                        End If
                                                        found = True
                                                    End If
                                                Next
                                                If Not found Then
                                                    Exit Do
                                                End If
                                            Loop
                                        Next
                                    End If
                                Next

                            End If
                        ' The list is built like the grid, with three differences. A column counts
                        ' only if its dataColumn is set. The first column with a given index wins.
                        ' A Nothing value is written as an empty string.
                        Case "ListView"
                            If control.listDataModel > "" Then
                                Dim ListView As ListView = GetControl(control.Name, Nothing)

                                ' Clearing first makes rowIndex match the index of each item
                                ' added, as in the grid.
                                ListView.Items.Clear()
                                Dim Items As JObject = JObject.Parse(JsonConvert.SerializeObject(dt(0)))
                                For Each item As JProperty In Items.Properties()
                                    If item.Name.ToLower = control.listDataModel.ToLower Then
                                        Dim dataRows = JsonConvert.DeserializeObject(Of List(Of System.Dynamic.ExpandoObject))(item.Value.ToString)
                                        Dim rowIndex = -1
                                        For Each row In dataRows
                                            Dim colIndex = -1
                                            rowIndex += 1
                                            ' A new item starts with one subitem at index 0, which
                                            ' is the item's own text. Column 0 overwrites that
                                            ' text, and each later column appends one subitem.
                                            ListView.Items.Add("")

                                            ' iconDataColumn names a record member whose value is
                                            ' used as the item's key into the list's image list.
                                            ' Only a direct member name is read here.
                                            If control.iconDataColumn > "" Then
                                                ListView.Items(ListView.Items.Count - 1).ImageKey = CallByName(row, control.iconDataColumn, CallType.Get)
                                            End If
                                            Do

                                                Dim found = False
                                                colIndex += 1
                                                For Each column In control.controlColumns

                                                    If column.columnIndex = colIndex And column.dataColumn > "" Then
                                                        Dim columns = column.dataColumn.Split(".")
                                                        Dim value As String
                                                        If UBound(columns) = 1 Then


                                                            Dim column1 = CallByName(row, columns(0), CallType.Get)
                                                            value = CallByName(column1, columns(1), CallType.Get)
                                                        Else

                                                            value = CallByName(row, column.dataColumn, CallType.Get)
                                                        End If
                                                        ' A missing value becomes an empty string, so the
                                                        ' subitem is still created and later columns stay at
                                                        ' their own positions.
                                                        If value Is Nothing Then
                                                            value = ""
                                                        End If

                                                        ' Example: for colIndex 0 the item has one subitem,
                                                        ' so the count minus one is 0, and 0 is not greater
                                                        ' than 0; the item's own text is updated. For
                                                        ' colIndex 1 the count is still 1, so a second
                                                        ' subitem is added.
                                                        If colIndex > ListView.Items(rowIndex).SubItems.Count - 1 Then
                                                            ListView.Items(rowIndex).SubItems.Add(value)
                                                        Else
                                                            ' Update existing subitem
                                                            ListView.Items(rowIndex).SubItems(colIndex).Text = value
                                                        End If
                                                        found = True
                                                        ' Exit For keeps the first matching column for this
                                                        ' index; later columns with the same index are
                                                        ' ignored.
                                                        Exit For
                                                    End If
                                                Next
                                                If Not found Then
                                                    Exit Do
                                                End If
                                            Loop
                                        Next
                                    End If
                                Next
                            End If

                        ' Trees ignore both the first record and the Filter. The whole collection
                        ' of the control's own data model is fetched again, with no query string,
                        ' and handed to PopulateTreeViewFromJson.
                        Case "TreeView"
                            url = GeneralServices.Url & "/" & control.dataModel

                            request = WebRequest.Create(url)
                            response = Nothing

                            request.UserAgent = "RalmenoAPI"
                            request.KeepAlive = True
                            request.Timeout = 10000
                            request.ReadWriteTimeout = 10000
                            request.Accept = "application/json"
                            request.Method = "GET"
                            request.ContentType = "text/html"
                            ' The request reuses the Basic header value built for the first
                            ' request.
                            request.Headers.Add("Authorization", $"Basic {base64Credentials}")

                            response = request.GetResponse()
                            reader = New StreamReader(response.GetResponseStream())
                            result = reader.ReadToEnd()
                            reader.Close()
                            response.Close()
                            Dim dt2 As Object
                            ' The reply is parsed with the same array-or-items rule as the first
                            ' request, but without the message check. The result is serialized
                            ' back to JSON text because the tree builder parses text into a
                            ' JArray.
                            If Mid(result, 1, 1) = "["c Then
                                dt2 = JsonConvert.DeserializeObject(Of List(Of System.Dynamic.ExpandoObject))(result.Replace("{""d"":null}", ""))
                            Else
                                dt2 = JsonConvert.DeserializeObject(Of System.Dynamic.ExpandoObject)(result.Replace("{""d"":null}", ""))
                                dt2 = dt2.items
                            End If

                            Dim TreeView As TreeView = GetControl(control.Name, Nothing)
                            ' The tree builder clears the tree first, so each call replaces what
                            ' was shown instead of adding to it.
                            PopulateTreeViewFromJson(control, TreeView, JsonConvert.SerializeObject(dt2))

                        ' A flow-layout panel repeats a template. The first form control whose
                        ' inControl names this panel is the template row panel. Controls whose
                        ' inControl names that template are copied into each row. Every record in
                        ' dt gets a row, not just the first.
                        Case "FlowlayoutPanel"
                            Dim FlowlayoutPanel As FlowLayoutPanel = GetControl(control.Name, Nothing)
                            Dim FlowLayoutControl As FormControl = Nothing
                            For Each fcontrol In Form.formControls
                                If fcontrol.inControl = control.Name Then
                                    FlowLayoutControl = fcontrol
                                    Exit For
                                End If
                            Next
                            ' With no template, the panel keeps its current contents and the outer
                            ' loop moves on to the next control.
                            If FlowLayoutControl Is Nothing Then
                                Continue For
                            End If

                            Dim Y As Integer = FlowLayoutControl.y
                            ' Old rows are removed before new ones are added, so repeated calls do
                            ' not stack rows.
                            FlowlayoutPanel.Controls.Clear()
                            Dim panelname As String
                            ' dt holds every record here. With three records, three row panels are
                            ' created, each with its own copies of the template's children.
                            For Each row In dt
                                Dim Panel = New Panel
                                ' A row name keeps the template name up to its first "-" and adds
                                ' the record id. For example, template "card-0" with id 42 gives
                                ' "card-42". Each record must have an id member.
                                panelname = FlowLayoutControl.Name.Split("-")(0) & "-"
                                Panel.Name = panelname & row.id
                                ' Each row panel takes the template's width and height.
                                Panel.Size = New System.Drawing.Size(FlowLayoutControl.width, FlowLayoutControl.height)
                                Panel.Location = New System.Drawing.Point(FlowLayoutControl.x, Y)
                                Panel.Visible = True
                                ' A border style other than these three names keeps the panel's
                                ' default.
                                Select Case FlowLayoutControl.borderStyle
                                    Case "None"
                                        Panel.BorderStyle = BorderStyle.None
                                    Case "FixedSingle"
                                        Panel.BorderStyle = BorderStyle.FixedSingle
                                    Case "Fixed3D"
                                        Panel.BorderStyle = BorderStyle.Fixed3D
                                End Select
                                If FlowLayoutControl.backgroundColor > "" Then
                                    ' FromHtml accepts "#RRGGBB" text as well as color names. An
                                    ' empty setting is skipped, and the default color stays.
                                    Panel.BackColor = System.Drawing.ColorTranslator.FromHtml(FlowLayoutControl.backgroundColor)
                                End If
                                If FlowLayoutControl.foreColor > "" Then
                                    Panel.ForeColor = System.Drawing.ColorTranslator.FromHtml(FlowLayoutControl.foreColor)
                                End If
                                Panel.ContextMenuStrip = Nothing
                                ' Generated rows use the form-wide event handlers, which receive
                                ' the generated control as sender.
                                AddHandler Panel.Click, New EventHandler(AddressOf Object_Click)
                                AddHandler Panel.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                AddHandler Panel.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                AddHandler Panel.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                AddHandler Panel.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                AddHandler Panel.DragDrop, New DragEventHandler(AddressOf Object_DragDrop)
                                AddHandler Panel.DragEnter, New DragEventHandler(AddressOf Form1_DragEnter)
                                AddHandler Panel.DragOver, New DragEventHandler(AddressOf Form1_DragOver)
                                AddHandler Panel.DragEnter, New DragEventHandler(AddressOf Form1_DragEnter)

                                Panel.Location = New System.Drawing.Point(control.x, control.y)
                                FlowlayoutPanel.Controls.Add(Panel)
                                Y = Y + FlowLayoutControl.height + 10
                                ' Children of the template are recreated for the current row, in
                                ' the order they appear in the form definition. Buttons, text
                                ' boxes, labels, check boxes, radio buttons and pictures get "-"
                                ' and the record id added to their name, for example "title-42".
                                For Each fcontrol In Form.formControls
                                    If fcontrol.inControl = FlowLayoutControl.Name Then
                                        Select Case fcontrol.Type
                                            Case "Button"
                                                Dim button As Button
                                                button = New Button()
                                                button.Text = fcontrol.text
                                                button.Name = fcontrol.Name & "-" & row.id
                                                button.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)
                                                ' Visible and Enabled come straight from the
                                                ' definition here. Unlike the calendar, picker and
                                                ' list cases below, design mode does not override
                                                ' them.
                                                button.Visible = fcontrol.visible
                                                button.Enabled = fcontrol.enabled

                                                button.TabIndex = fcontrol.tabIndex
                                                If fcontrol.backgroundColor > "" Then
                                                    button.BackColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.backgroundColor)
                                                End If
                                                If fcontrol.foreColor > "" Then
                                                    button.ForeColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.foreColor)
                                                End If
                                                ' Alignment names match ContentAlignment member
                                                ' names. An unknown or empty value gives
                                                ' MiddleCenter for buttons.
                                                Select Case fcontrol.textAlign
                                                    Case "TopLeft"
                                                        button.TextAlign = ContentAlignment.TopLeft
                                                    Case "TopCenter"
                                                        button.TextAlign = ContentAlignment.TopCenter
                                                    Case "TopRight"
                                                        button.TextAlign = ContentAlignment.TopRight
                                                    Case "MiddleLeft"
                                                        button.TextAlign = ContentAlignment.MiddleLeft
                                                    Case "MiddleCenter"
                                                        button.TextAlign = ContentAlignment.MiddleCenter
                                                    Case "MiddleRight"
                                                        button.TextAlign = ContentAlignment.MiddleRight
                                                    Case "BottomLeft"
                                                        button.TextAlign = ContentAlignment.BottomLeft
                                                    Case "BottomCenter"
                                                        button.TextAlign = ContentAlignment.BottomCenter
                                                    Case "BottomRight"
                                                        button.TextAlign = ContentAlignment.BottomRight
                                                    Case Else
                                                        button.TextAlign = ContentAlignment.MiddleCenter
                                                End Select

                                                ' The button uses the same shared handlers as the
                                                ' other generated controls, plus LostFocus.
                                                AddHandler button.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler button.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                AddHandler button.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                AddHandler button.LostFocus, New EventHandler(AddressOf Object_LostFocus)
                                                AddHandler button.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler button.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                ' Child positions come from the definition and are
                                                ' measured inside the row panel, because each child
                                                ' is added to that panel.
                                                button.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)

                                                Panel.Controls.Add(button)

                                            Case "TextBox"
                                                Dim TextBox As Guna.UI2.WinForms.Guna2TextBox
                                                TextBox = New Guna.UI2.WinForms.Guna2TextBox()
                                                TextBox.Name = fcontrol.Name & "-" & row.id
                                                If fcontrol.dataColumn > "" Then
                                                    ' Here the whole dataColumn text is passed to
                                                    ' CallByName as one member name; it is not split at
                                                    ' a dot as in the first pass.
                                                    TextBox.Text = CallByName(row, fcontrol.dataColumn, CallType.Get)
                                                End If
                                                TextBox.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)

                                                TextBox.Enabled = fcontrol.enabled
                                                TextBox.Visible = fcontrol.visible
                                                TextBox.TabIndex = fcontrol.tabIndex
                                                ' Only the exact text "True" turns on multi-line.
                                                ' Anything else, including "true", leaves the box
                                                ' single-line.
                                                If fcontrol.multiLine = "True" Then
                                                    TextBox.Multiline = True
                                                Else
                                                    TextBox.Multiline = False
                                                End If

                                                If fcontrol.backgroundColor > "" Then
                                                    TextBox.BackColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.backgroundColor)
                                                End If
                                                If fcontrol.foreColor > "" Then
                                                    TextBox.ForeColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.foreColor)
                                                End If
                                                ' Text boxes use the horizontal names Left, Center
                                                ' and Right. Any other value gives Left.
                                                Select Case fcontrol.textAlign
                                                    Case "Left"
                                                        TextBox.TextAlign = HorizontalAlignment.Left
                                                    Case "Center"
                                                        TextBox.TextAlign = HorizontalAlignment.Center
                                                    Case "Right"
                                                        TextBox.TextAlign = HorizontalAlignment.Right
                                                    Case Else
                                                        TextBox.TextAlign = HorizontalAlignment.Left
                                                End Select

                                                ' A maxLength of zero or less keeps the control's
                                                ' default limit.
                                                If fcontrol.maxLength > 0 Then
                                                    TextBox.MaxLength = fcontrol.maxLength
                                                End If
                                                AddHandler TextBox.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler TextBox.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                ' A numeric field gets the numeric key handler
                                                ' instead of the general one; each box gets one of
                                                ' the two, not both.
                                                If fcontrol.numeric Then
                                                    AddHandler TextBox.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown_Numeric)
                                                Else
                                                    AddHandler TextBox.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                End If
                                                AddHandler TextBox.TextChanged, New EventHandler(AddressOf Object_TextChanged)
                                                AddHandler TextBox.LostFocus, New EventHandler(AddressOf Object_LostFocus)
                                                AddHandler TextBox.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler TextBox.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                TextBox.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                Panel.Controls.Add(TextBox)

                                            Case "Label"
                                                Dim Label As New Label
                                                Label.Name = fcontrol.Name & "-" & row.id
                                                ' A bound label shows the record's value; an unbound
                                                ' label shows its configured text.
                                                If fcontrol.dataColumn > "" Then
                                                    Label.Text = CallByName(row, fcontrol.dataColumn, CallType.Get)

                                                Else
                                                    Label.Text = fcontrol.text
                                                End If
                                                ' Only the exact text "False" turns auto-size off.
                                                ' Size is set afterwards, but an auto-sized label
                                                ' still sizes itself to its text.
                                                If fcontrol.autoSize = "False" Then
                                                    Label.AutoSize = False
                                                Else
                                                    Label.AutoSize = True
                                                End If
                                                Label.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)
                                                Label.Visible = fcontrol.visible
                                                Select Case fcontrol.borderStyle
                                                    Case "None"
                                                        Label.BorderStyle = BorderStyle.None
                                                    Case "FixedSingle"
                                                        Label.BorderStyle = BorderStyle.FixedSingle
                                                    Case "Fixed3D"
                                                        Label.BorderStyle = BorderStyle.Fixed3D
                                                End Select
                                                If fcontrol.backgroundColor > "" Then
                                                    Label.BackColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.backgroundColor)
                                                End If
                                                If fcontrol.foreColor > "" Then
                                                    Label.ForeColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.foreColor)
                                                End If
                                                Select Case fcontrol.textAlign
                                                    Case "TopLeft"
                                                        Label.TextAlign = ContentAlignment.TopLeft
                                                    Case "TopCenter"
                                                        Label.TextAlign = ContentAlignment.TopCenter
                                                    Case "TopRight"
                                                        Label.TextAlign = ContentAlignment.TopRight
                                                    Case "MiddleLeft"
                                                        Label.TextAlign = ContentAlignment.MiddleLeft
                                                    Case "MiddleCenter"
                                                        Label.TextAlign = ContentAlignment.MiddleCenter
                                                    Case "MiddleRight"
                                                        Label.TextAlign = ContentAlignment.MiddleRight
                                                    Case "BottomLeft"
                                                        Label.TextAlign = ContentAlignment.BottomLeft
                                                    Case "BottomCenter"
                                                        Label.TextAlign = ContentAlignment.BottomCenter
                                                    Case "BottomRight"
                                                        Label.TextAlign = ContentAlignment.BottomRight
                                                    Case Else
                                                        ' Labels fall back to MiddleLeft when the alignment
                                                        ' name is unknown or empty.
                                                        Label.TextAlign = ContentAlignment.MiddleLeft
                                                End Select

                                                AddHandler Label.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler Label.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                AddHandler Label.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                AddHandler Label.TextChanged, New EventHandler(AddressOf Object_TextChanged)
                                                AddHandler Label.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler Label.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                Label.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                Panel.Controls.Add(Label)

                                            Case "ComboBox"
                                                Dim ComboBox As New ComboBox
                                                ComboBox.Name = fcontrol.Name
                                                If fcontrol.dataColumn > "" Then
                                                    ComboBox.Text = CallByName(row, fcontrol.dataColumn, CallType.Get)
                                                End If
                                                ComboBox.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)

                                                ComboBox.TabIndex = fcontrol.tabIndex
                                                ComboBox.Visible = fcontrol.visible
                                                ComboBox.Enabled = fcontrol.enabled
                                                If fcontrol.backgroundColor > "" Then
                                                    ComboBox.BackColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.backgroundColor)
                                                End If
                                                If fcontrol.foreColor > "" Then
                                                    ComboBox.ForeColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.foreColor)
                                                End If

                                                ' Sorted orders items as they are added, so the
                                                ' data-source rows below appear in sorted order.
                                                If fcontrol.sort = "True" Then
                                                    ComboBox.Sorted = True
                                                Else
                                                    ComboBox.Sorted = False

                                                End If
                                                ' The items come from a database query built from
                                                ' listDataSource. The first column of each row in
                                                ' the first table becomes one item. The query runs
                                                ' once for every record row that the panel repeats.
                                                If fcontrol.listDataSource > "" Then
                                                    Dim set1 As DataSet

                                                    set1 = ReturnRecords(BuildSQLFromListDataSource(fcontrol.listDataSource, ""))
                                                    For Each row1 As DataRow In set1.Tables(0).Rows
                                                        ComboBox.Items.Add(row1(0))
                                                    Next
                                                End If
                                                AddHandler ComboBox.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler ComboBox.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                AddHandler ComboBox.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                AddHandler ComboBox.TextChanged, New EventHandler(AddressOf Object_TextChanged)
                                                AddHandler ComboBox.LostFocus, New EventHandler(AddressOf Object_LostFocus)
                                                AddHandler ComboBox.DropDown, New EventHandler(AddressOf Object_DropDown)
                                                AddHandler ComboBox.SelectedIndexChanged, New EventHandler(AddressOf Object_SelectedIndexChanged)
                                                AddHandler ComboBox.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler ComboBox.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                ComboBox.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                Panel.Controls.Add(ComboBox)

                                            Case "CheckBox"

                                                Dim CheckBox As New CheckBox
                                                CheckBox.Name = fcontrol.Name & "-" & row.id
                                                CheckBox.Text = fcontrol.text
                                                If fcontrol.dataColumn > "" Then
                                                    ' This is the same True-text rule as the first pass.
                                                    ' With no dataColumn, the box keeps its default
                                                    ' unchecked state.
                                                    If CallByName(row, fcontrol.dataColumn, CallType.Get) = "True" Then
                                                        CheckBox.Checked = True
                                                    Else
                                                        CheckBox.Checked = False
                                                    End If
                                                End If
                                                CheckBox.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)

                                                CheckBox.TabIndex = fcontrol.tabIndex
                                                CheckBox.Visible = fcontrol.visible
                                                CheckBox.Enabled = fcontrol.enabled
                                                If fcontrol.backgroundColor > "" Then
                                                    CheckBox.BackColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.backgroundColor)
                                                End If
                                                If fcontrol.foreColor > "" Then
                                                    CheckBox.ForeColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.foreColor)
                                                End If
                                                AddHandler CheckBox.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler CheckBox.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                AddHandler CheckBox.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                AddHandler CheckBox.LostFocus, New EventHandler(AddressOf Object_LostFocus)
                                                AddHandler CheckBox.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler CheckBox.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                CheckBox.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                Panel.Controls.Add(CheckBox)

                                            Case "RadioButton"
                                                Dim RadioButton As New RadioButton
                                                RadioButton.Name = fcontrol.Name & "-" & row.id
                                                RadioButton.Text = fcontrol.text
                                                If fcontrol.dataColumn > "" Then
                                                End If
                                                RadioButton.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)

                                                RadioButton.TabIndex = fcontrol.tabIndex
                                                RadioButton.Visible = fcontrol.visible
                                                RadioButton.Enabled = fcontrol.enabled
                                                If fcontrol.backgroundColor > "" Then
                                                    RadioButton.BackColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.backgroundColor)
                                                End If
                                                If fcontrol.foreColor > "" Then
                                                    RadioButton.ForeColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.foreColor)
                                                End If
                                                AddHandler RadioButton.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler RadioButton.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                AddHandler RadioButton.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                AddHandler RadioButton.LostFocus, New EventHandler(AddressOf Object_LostFocus)
                                                AddHandler RadioButton.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler RadioButton.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                RadioButton.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                Panel.Controls.Add(RadioButton)

                                            ' For the picture border, "None" and "Fixed3D" are
                                            ' kept as given. Any other value, including an empty
                                            ' one, gives FixedSingle.
                                            Case "PictureBox"
                                                Dim PictureBox As New PictureBox
                                                PictureBox.Name = fcontrol.Name & "-" & row.id
                                                PictureBox.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)
                                                PictureBox.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                Select Case fcontrol.borderStyle
                                                    Case "None"
                                                        PictureBox.BorderStyle = BorderStyle.None
                                                    Case "Fixed3D"
                                                        PictureBox.BorderStyle = BorderStyle.Fixed3D
                                                    Case Else
                                                        PictureBox.BorderStyle = BorderStyle.FixedSingle
                                                End Select
                                                PictureBox.Visible = fcontrol.visible

                                                ' StretchImage scales whatever image is loaded to
                                                ' the configured size, whatever its own proportions.
                                                PictureBox.SizeMode = PictureBoxSizeMode.StretchImage
                                                ' A bound picture loads from the path or address
                                                ' held in the record, and a failed load leaves the
                                                ' box empty. Otherwise, a configured image file is
                                                ' shown from the local image folder.
                                                If fcontrol.dataModel > "" And fcontrol.dataColumn > "" Then
                                                    Try
                                                        PictureBox.Load(CallByName(row, fcontrol.dataColumn, CallType.Get))
                                                    Catch ex As Exception

                                                    End Try
                                                ElseIf fcontrol.image > "" Then
                                                    Try
                                                        ' Dir returns an empty string when the file does not
                                                        ' exist. The download therefore runs only when the
                                                        ' image is not yet in the folder; later rows and
                                                        ' later calls read the saved file.
                                                        If Dir("c:\ralmeno\" + fcontrol.image) = "" Then
                                                            ' Framework images come from the WebAddress base
                                                            ' under "/images/framework/". This is separate from
                                                            ' GeneralServices.Url, which serves the data.
                                                            Dim request2 As WebRequest = WebRequest.Create(WebAddress & "/images/framework/" + fcontrol.image)
                                                            System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)
                                                            Dim response2 As WebResponse = request2.GetResponse()

                                                            Dim dataStream2 As Stream = response2.GetResponseStream()

                                                            ' Create a reader for the response stream
                                                            Dim reader2 As New BinaryReader(dataStream2)
                                                            Dim binfile As FileStream

                                                            ' OpenOrCreate creates a new file here, because this
                                                            ' branch runs only when the file was not found.
                                                            binfile = New FileStream("c:\ralmeno\" + fcontrol.image, FileMode.OpenOrCreate)
                                                            Dim binWrite As New BinaryWriter(binfile)
                                                            Dim buf() As Byte
                                                            ReDim buf(1000)

                                                            ' Read the content as a byte array
                                                            buf = reader2.ReadBytes(1000)
                                                            ' ReadBytes returns fewer than 1000 bytes near the
                                                            ' end of the stream and an empty array at the end.
                                                            ' UBound of an empty array is -1, which ends the
                                                            ' loop. For example, a 2500-byte image is written as
                                                            ' blocks of 1000, 1000 and 500 bytes.
                                                            Do While UBound(buf) >= 0
                                                                binWrite.Write(buf)
                                                                buf = reader2.ReadBytes(1000)
                                                            Loop
                                                            ' The writer and file are closed before the image is
                                                            ' loaded, so the whole file is on disk when FromFile
                                                            ' reads it.
                                                            binWrite.Close()

                                                            ' Close the binary file
                                                            binfile.Close()
                                                            response2.Close()
                                                            ' DoEvents lets the window handle pending messages
                                                            ' after a download, before the image is loaded.
                                                            Application.DoEvents()
                                                        End If
                                                        ' Any failure while downloading, writing or loading
                                                        ' is swallowed, and the picture stays empty.
                                                        PictureBox.Image = Image.FromFile("c:\ralmeno\" + fcontrol.image)
                                                    Catch ex As Exception
                                                    End Try

                                                End If
                                                AddHandler PictureBox.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler PictureBox.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                AddHandler PictureBox.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                AddHandler PictureBox.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler PictureBox.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                PictureBox.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                Panel.Controls.Add(PictureBox)

                                            Case "MonthCalendar"
                                                Dim MonthCalendar As New MonthCalendar
                                                MonthCalendar.Name = fcontrol.Name
                                                MonthCalendar.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)
                                                ' In design mode, calendars are enabled and visible
                                                ' whatever their settings, and they carry the
                                                ' designer context menu. Outside design mode they
                                                ' follow the definition and have no context menu.
                                                If DesignModeToolStripMenuItem.Checked Then
                                                    MonthCalendar.Enabled = True
                                                    MonthCalendar.Visible = True
                                                Else
                                                    MonthCalendar.Enabled = fcontrol.enabled
                                                    MonthCalendar.Visible = fcontrol.visible
                                                End If

                                                MonthCalendar.TabIndex = fcontrol.tabIndex
                                                If fcontrol.backgroundColor > "" Then
                                                    MonthCalendar.BackColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.backgroundColor)
                                                End If
                                                If fcontrol.foreColor > "" Then
                                                    MonthCalendar.ForeColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.foreColor)
                                                End If
                                                If DesignModeToolStripMenuItem.Checked Then
                                                    MonthCalendar.ContextMenuStrip = ContextMenuStrip1
                                                Else
                                                    MonthCalendar.ContextMenuStrip = Nothing

                                                End If

                                                AddHandler MonthCalendar.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler MonthCalendar.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                AddHandler MonthCalendar.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                AddHandler MonthCalendar.TextChanged, New EventHandler(AddressOf Object_TextChanged)
                                                AddHandler MonthCalendar.LostFocus, New EventHandler(AddressOf Object_LostFocus)
                                                AddHandler MonthCalendar.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler MonthCalendar.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                MonthCalendar.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                Panel.Controls.Add(MonthCalendar)

                                            Case "DateTimePicker"
                                                Dim DateTimePicker As New DateTimePicker
                                                DateTimePicker.Name = fcontrol.Name
                                                ' The names Long and Short show a drop-down
                                                ' calendar, and Time switches to an up-down spinner.
                                                ' Any other name keeps the picker's default format.
                                                Select Case fcontrol.format
                                                    Case "Long"
                                                        DateTimePicker.Format = DateTimePickerFormat.Long
                                                        DateTimePicker.ShowUpDown = False
                                                    Case "Short"
                                                        DateTimePicker.Format = DateTimePickerFormat.Short
                                                        DateTimePicker.ShowUpDown = False
                                                    Case "Time"
                                                        DateTimePicker.Format = DateTimePickerFormat.Time
                                                        DateTimePicker.ShowUpDown = True
                                                End Select
                                                ' If the configured text reads as a date, it becomes
                                                ' the initial value. Otherwise the picker keeps its
                                                ' default value.
                                                If IsDate(fcontrol.text) Then
                                                    DateTimePicker.Value = CDate(fcontrol.text)
                                                End If
                                                DateTimePicker.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)
                                                If DesignModeToolStripMenuItem.Checked Then
                                                    DateTimePicker.Enabled = True
                                                    DateTimePicker.Visible = True
                                                Else
                                                    DateTimePicker.Enabled = fcontrol.enabled
                                                    DateTimePicker.Visible = fcontrol.visible
                                                End If

                                                DateTimePicker.TabIndex = fcontrol.tabIndex
                                                If fcontrol.backgroundColor > "" Then
                                                    DateTimePicker.BackColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.backgroundColor)
                                                End If
                                                If fcontrol.foreColor > "" Then
                                                    DateTimePicker.ForeColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.foreColor)
                                                End If
                                                If DesignModeToolStripMenuItem.Checked Then
                                                    DateTimePicker.ContextMenuStrip = ContextMenuStrip1
                                                Else
                                                    DateTimePicker.ContextMenuStrip = Nothing

                                                End If
                                                AddHandler DateTimePicker.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler DateTimePicker.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                AddHandler DateTimePicker.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                AddHandler DateTimePicker.TextChanged, New EventHandler(AddressOf Object_TextChanged)
                                                AddHandler DateTimePicker.LostFocus, New EventHandler(AddressOf Object_LostFocus)
                                                AddHandler DateTimePicker.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler DateTimePicker.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                DateTimePicker.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                Panel.Controls.Add(DateTimePicker)

                                            Case "WebBrowser"
                                                Dim WebBrowserPanel As Panel
                                                ' In design mode, a gray bordered placeholder panel
                                                ' with the designer menu stands in for the browser,
                                                ' so no page is loaded.
                                                If DesignModeToolStripMenuItem.Checked Then
                                                    WebBrowserPanel = New Panel
                                                    WebBrowserPanel.Name = fcontrol.Name
                                                    WebBrowserPanel.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)
                                                    WebBrowserPanel.BorderStyle = BorderStyle.FixedSingle
                                                    WebBrowserPanel.BackColor = Color.Gray
                                                    WebBrowserPanel.Visible = True
                                                    WebBrowserPanel.ContextMenuStrip = ContextMenuStrip1
                                                    AddHandler WebBrowserPanel.Click, New EventHandler(AddressOf Object_Click)
                                                    AddHandler WebBrowserPanel.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                    AddHandler WebBrowserPanel.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                    AddHandler WebBrowserPanel.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                    AddHandler WebBrowserPanel.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                    WebBrowserPanel.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                    Panel.Controls.Add(WebBrowserPanel)
                                                Else
                                                    ' Outside design mode a real WebView2 control is
                                                    ' created, with the template's size and position.
                                                    Dim WebBrowser = New Microsoft.Web.WebView2.WinForms.WebView2
                                                    WebBrowser.Name = fcontrol.Name
                                                    WebBrowser.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)
                                                    WebBrowser.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)


                                                    ' A browser with no url starts blank. Setting Source
                                                    ' makes the control navigate to that address.
                                                    If fcontrol.url Is Nothing Then
                                                    Else
                                                        WebBrowser.Source = New Uri(fcontrol.url)
                                                    End If
                                                    If DesignModeToolStripMenuItem.Checked Then
                                                        WebBrowser.Visible = True
                                                    Else
                                                        WebBrowser.Visible = fcontrol.visible
                                                    End If
                                                    WebBrowser.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)
                                                    Panel.Controls.Add(WebBrowser)

                                                End If
                                            Case "ListView"
                                                Dim ListView As New ListView
                                                ListView.Name = fcontrol.Name
                                                ListView.Size = New System.Drawing.Size(fcontrol.width, fcontrol.height)
                                                If DesignModeToolStripMenuItem.Checked Then
                                                    ListView.Enabled = True
                                                    ListView.Visible = True
                                                Else
                                                    ListView.Visible = fcontrol.visible
                                                    ListView.Enabled = fcontrol.enabled
                                                End If
                                                If fcontrol.backgroundColor > "" Then
                                                    ListView.BackColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.backgroundColor)
                                                End If
                                                If fcontrol.foreColor > "" Then
                                                    ListView.ForeColor = System.Drawing.ColorTranslator.FromHtml(fcontrol.foreColor)
                                                End If
                                                ' Column headers and subitems are shown only in
                                                ' Details view, and the column setup below depends
                                                ' on it.
                                                ListView.View = View.Details

                                                ' Headers are clickable only in design mode. At run
                                                ' time, visible headers cannot be clicked, and
                                                ' columnHeadersVisible set to false hides them.
                                                If fcontrol.columnHeadersVisible Then
                                                    If DesignModeToolStripMenuItem.Checked Then
                                                        ListView.HeaderStyle = ColumnHeaderStyle.Clickable
                                                    Else
                                                        ListView.HeaderStyle = ColumnHeaderStyle.Nonclickable
                                                    End If
                                                Else
                                                    ListView.HeaderStyle = ColumnHeaderStyle.None
                                                End If

                                                If DesignModeToolStripMenuItem.Checked Then
                                                    ListView.ContextMenuStrip = ContextMenuStrip1
                                                Else
                                                    ListView.ContextMenuStrip = Nothing

                                                End If
                                                AddHandler ListView.Click, New EventHandler(AddressOf Object_Click)
                                                AddHandler ListView.GotFocus, New EventHandler(AddressOf Object_GotFocus)
                                                AddHandler ListView.LostFocus, New EventHandler(AddressOf Object_LostFocus)
                                                AddHandler ListView.ColumnClick, New ColumnClickEventHandler(AddressOf Object_ColumnClick)
                                                AddHandler ListView.ColumnWidthChanged, New ColumnWidthChangedEventHandler(AddressOf Object_LVColumnWidthChanged)
                                                AddHandler ListView.KeyDown, New KeyEventHandler(AddressOf Object_KeyDown)
                                                AddHandler ListView.MouseDown, New MouseEventHandler(AddressOf Object_MouseDown)
                                                AddHandler ListView.MouseUp, New MouseEventHandler(AddressOf Object_MouseUp)
                                                ' An empty inControl places the list directly on
                                                ' LastActiveForm instead of inside the row panel.
                                                If fcontrol.inControl = "" Then
                                                    ListView.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)

                                                    LastActiveForm.Controls.Add(ListView)

                                                Else
                                                    ListView.Location = New System.Drawing.Point(fcontrol.x, fcontrol.y)

                                                    Panel.Controls.Add(ListView)
                                                End If

                                                ListView.TabStop = True
                                                ' Columns are rebuilt by walking indexes from 0
                                                ' until an index has no configured column. Every
                                                ' column that has the current index is added, so two
                                                ' columns with the same index give two headers.
                                                ListView.Columns.Clear()
                                                Dim colIndex = -1
                                                Do
                                                    colIndex += 1
                                                    Dim found = False
                                                    For Each column In fcontrol.controlColumns
                                                        If column.columnIndex = colIndex Then
                                                            found = True
                                                            Dim col As New ColumnHeader
                                                            col.Name = column.Name
                                                            col.Text = column.Text
                                                            If column.visible Then
                                                                ' A hidden column gets width 0 instead of being left
                                                                ' out, so later columns keep their index positions.
                                                                col.Width = column.Width
                                                            Else
                                                                col.Width = 0
                                                            End If
                                                            ListView.Columns.Add(col)
                                                        End If
                                                    Next
                                                    If Not found Then
                                                        Exit Do
                                                    End If
                                                Loop


                                        End Select
                                    End If
                                Next

                            Next

                    End Select
                End If
            Next

        End If
    End Sub
End Class
