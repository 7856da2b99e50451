Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Guna.UI2.WinForms
Imports SharedClass.Class1
Imports Newtonsoft.Json.Linq
Imports Twilio.TwiML.Voice
Partial Public Class Properties
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' FillGrid rebuilds the two-column property grid, with the property name in column 0 and an
    ''' editable value in column 1, from the model of Form1.SelectedForm. It checks three selections
    ''' in turn: SelectedListViewColumn, SelectedColumn and SelectedControl. Each one that is set
    ''' appends its own block of rows, so when more than one is set their blocks follow each other
    ''' in that order. Values are read from the model objects, not from the live designer controls.
    ''' An exception ends the fill early, leaves whatever rows were already added, and is reported
    ''' in the Catch at the end.
    ''' </summary>
    Public Sub FillGrid()
        Try
            ' Clearing first makes every call a full rebuild; without it, each new selection would
            ' append its rows below the rows of the previous one. It also drops the editor cells
            ' placed by the last fill, so a cell object from an earlier fill never ends up in a
            ' new row.
            PropertiesGridView.Rows.Clear()

            ' Both the owning control and the column are fetched with the same name,
            ' SelectedListViewColumn.Name. The two model lookups therefore turn one name into the
            ' list view control and into its column entry.
            If Form1.SelectedListViewColumn IsNot Nothing Then
                ' A list view column has its header text, width and data column in the model.
                Dim listControl As FormControl = Form1.GetModelControl(Form1.SelectedForm, Form1.SelectedListViewColumn.Name)
                ' listColumn supplies the Name, Text, Width and dataColumn shown below.
                ' listControl is used only for its listDataModel, which decides which data columns
                ' can be picked.
                Dim listColumn As controlColumns = Form1.GetModelColumn(Form1.SelectedForm, Form1.SelectedListViewColumn.Name)
                ' The combo cell is created before its row exists and is filled only after it has
                ' been placed in the row. Because the row holds this same object, items added
                ' later still show as choices.
                Dim listDataColumnCell As New DataGridViewComboBoxCell()
                PropertiesGridView.Rows.Add("Name", listColumn.Name)
                PropertiesGridView.Rows.Add("Text", listColumn.Text)
                PropertiesGridView.Rows.Add("Width", listColumn.Width)
                ' Each editable value row is made in two steps: a plain row with an empty value is
                ' added, then its column-1 cell is swapped for an editor cell. Rows.Count - 1
                ' addresses the row just added, which holds only while the grid keeps no blank
                ' new-row at its end. The same pattern recurs through the rest of this method.
                PropertiesGridView.Rows.Add("DataColumn", "")
                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = listDataColumnCell
                ' In Visual Basic string comparison a Nothing string counts as empty, so `> ""` is
                ' true only for a non-empty listDataModel. With none set, the DataColumn cell
                ' stays an empty combo with no choices.
                If listControl.listDataModel > "" Then
                    For Each column As String In Form1.GeneralServices.GetSchemaColumns(listControl.listDataModel)
                        listDataColumnCell.Items.Add(column)
                        ' The stored dataColumn is selected by assigning the matching item. If it
                        ' names a column that GetSchemaColumns no longer returns, nothing matches
                        ' and the cell stays blank rather than holding a value outside its list.
                        ' Example: with schema columns "Id" and "Name" and a dataColumn of "Name",
                        ' the second pass selects "Name".
                        If column = listColumn.dataColumn Then listDataColumnCell.Value = column
                    Next
                End If
            End If


            ' This block handles a column of a grid-like control. Its combo cells are built once,
            ' before the model search, with Items(0) set to "True" and Items(1) to "False". The
            ' code below relies on that order when it maps a stored flag to a choice.
            If Form1.SelectedColumn IsNot Nothing Then
                Dim visibleCell As New DataGridViewComboBoxCell()
                visibleCell.Items.Add("True")
                visibleCell.Items.Add("False")

                Dim sortCell As New DataGridViewComboBoxCell()
                sortCell.Items.Add("True")
                sortCell.Items.Add("False")

                Dim isIDCell As New DataGridViewComboBoxCell()
                isIDCell.Items.Add("True")
                isIDCell.Items.Add("False")


                Dim visibleSortCell As New DataGridViewComboBoxCell()
                visibleSortCell.Items.Add("True")
                visibleSortCell.Items.Add("False")

                ' dataColumnCell gets its items only after it is placed in the DataColumn row,
                ' from the listDataModel of the control that owns the matched column.
                Dim dataColumnCell As New DataGridViewComboBoxCell()

                ' The Name row is added before the model search, so a column name that matches
                ' nothing in the model shows the Name row alone.
                PropertiesGridView.Rows.Add("Name", Form1.SelectedColumn.Name)
                ' formE is the model of the selected form. All of its controls, and every column
                ' of each control, are searched below.
                Dim formE As Form = Form1.GetModelForm(Form1.SelectedForm)
                ' The column is found by scanning every control of the form and every column of
                ' each control, matching on Name only. Each match adds a block of rows starting
                ' with Text. The control that owns the match, fc, is what supplies the data column
                ' choices further down.
                For Each fc As FormControl In formE.formControls
                    For Each cc As controlColumns In fc.controlColumns
                        If cc.Name = Form1.SelectedColumn.Name Then
                            PropertiesGridView.Rows.Add("Text", cc.Text)
                            ' Only combo-box columns get ListDataSource and Sort rows, and they
                            ' are recognised by the exact type string
                            ' "DataGridViewComboBoxColumn". These two rows come between Text and
                            ' Width.
                            If cc.Type = "DataGridViewComboBoxColumn" Then
                                PropertiesGridView.Rows.Add("ListDataSource", cc.listDataSource)
                                PropertiesGridView.Rows.Add("Sort", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = visibleSortCell
                                ' Flags are stored as text. Only the exact string "True" selects
                                ' Items(0). "False", an empty string, or any other text such as
                                ' "true" in lower case selects Items(1), which is "False". The
                                ' Visible and IsID rows below follow the same rule.
                                If cc.sort = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = visibleSortCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = visibleSortCell.Items(1)
                                End If

                            End If
                            ' Width is shown as the stored value in a plain text cell, not a
                            ' combo.
                            PropertiesGridView.Rows.Add("Width", cc.Width)
                            PropertiesGridView.Rows.Add("Visible", "")
                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = visibleCell
                            ' visible is compared as text in the same way as sort above, so any
                            ' value other than exactly "True" shows "False".
                            If cc.visible = "True" Then
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = visibleCell.Items(0)
                            Else
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = visibleCell.Items(1)
                            End If
                            PropertiesGridView.Rows.Add("DataColumn", "")
                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = dataColumnCell
                            ' Clearing ensures the list holds only the columns of this schema when
                            ' the cell is filled.
                            dataColumnCell.Items.Clear()
                            ' The choices come from the owning control's listDataModel, not from
                            ' anything stored on the column itself. A control without one leaves
                            ' the DataColumn cell with no choices and no value.
                            If fc.listDataModel > "" Then

                                Dim schemaColumns As String() = Form1.GeneralServices.GetSchemaColumns(fc.listDataModel)
                                For Each column As String In schemaColumns
                                    dataColumnCell.Items.Add(column)
                                    If column = cc.dataColumn Then
                                        ' The value is taken from the cell's own Items, namely the
                                        ' item just added. This keeps the selection one of the
                                        ' listed choices, which a combo cell needs in order to
                                        ' display without a data error.
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = dataColumnCell.Items(dataColumnCell.Items.Count - 1)
                                    End If
                                Next
                            End If
                            PropertiesGridView.Rows.Add("IsID", "")
                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = isIDCell
                            If cc.isID = "True" Then
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = isIDCell.Items(0)
                            Else
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = isIDCell.Items(1)
                            End If
                            ' ColumnIndex closes the column block and is shown as plain editable
                            ' text.
                            PropertiesGridView.Rows.Add("ColumnIndex", cc.columnIndex)

                        End If
                    Next
                Next
            End If
            ' This block handles a control on the designer surface, including the form itself when
            ' its name is "Form1".
            If Form1.SelectedControl IsNot Nothing Then

                Dim formS As Form = Form1.GetModelForm(Form1.SelectedForm)
                ' With no model for the selected form, the method leaves at once. Rows already
                ' added by the two blocks above stay in the grid, and no message is shown because
                ' the exit is not an exception.
                If formS Is Nothing Then
                    Exit Sub
                End If
                ' The form itself is recognised by the exact name "Form1". It gets Name, Location,
                ' PrintTemplate and an OnLoad button. It then still runs through the control loop
                ' below, which adds more rows only if a model control has the same name, ignoring
                ' case.
                If Form1.SelectedControl.Name = "Form1" Then
                    PropertiesGridView.Rows.Add("Name", Form1.SelectedControl.Name)

                    ' The form's Location is built from the model entries "left" and "top" joined
                    ' by a comma. For example, left 10 and top 20 show as "10,20", the same x,y
                    ' form used for controls below.
                    PropertiesGridView.Rows.Add("Location", Form1.GetModel(Form1.SelectedForm, "left") + "," + Form1.GetModel(Form1.SelectedForm, "top"))

                    ' PrintTemplate is read from the form's model entry "printTemplate" and shown
                    ' as plain editable text.
                    PropertiesGridView.Rows.Add("PrintTemplate", Form1.GetModel(Form1.SelectedForm, "printTemplate"))
                    ' OnLoad is a button cell captioned "Code". This method only places the button
                    ' and gives it no value of its own; it attaches no click handling here.
                    Dim onLoadButtonCell As New DataGridViewButtonCell()
                    PropertiesGridView.Rows.Add("OnLoad", "")
                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLoadButtonCell
                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                End If
                ' Names are compared in lower case, so a selected control named "TextBox1" finds a
                ' model entry stored as "textbox1". Each matching entry adds its own full block of
                ' rows.
                For Each fc As FormControl In formS.formControls


                    If fc.Name.ToLower = Form1.SelectedControl.Name.ToLower Then

                        ' A fresh set of editor cells is made for each matching control. A grid
                        ' cell can sit in only one row, so every row that needs an editor gets its
                        ' own cell object. Cells built here that the control's type does not use
                        ' are never placed.
                        Dim autoSizeCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        autoSizeCell.Items.Add("True")
                        autoSizeCell.Items.Add("False")

                        Dim multiLineCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        multiLineCell.Items.Add("True")
                        multiLineCell.Items.Add("False")


                        Dim checkedCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        checkedCell.Items.Add("True")
                        checkedCell.Items.Add("False")


                        ' The BorderStyle choices are in a fixed order: Items(0) "None", Items(1)
                        ' "FixedSingle", Items(2) "Fixed3D". The BorderStyle rows below pick a
                        ' choice by these indexes.
                        Dim borderStyle As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        borderStyle.Items.Add("None")
                        borderStyle.Items.Add("FixedSingle")
                        borderStyle.Items.Add("Fixed3D")

                        Dim columnHeadersVisible As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        columnHeadersVisible.Items.Add("True")
                        columnHeadersVisible.Items.Add("False")


                        Dim readOnlyCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        readOnlyCell.Items.Add("True")
                        readOnlyCell.Items.Add("False")

                        Dim numericCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        numericCell.Items.Add("True")
                        numericCell.Items.Add("False")

                        Dim dateCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        dateCell.Items.Add("True")
                        dateCell.Items.Add("False")

                        ' sortCell serves the ComboBox Sort row and, like the other flag cells,
                        ' has "True" at index 0 and "False" at index 1.
                        Dim sortCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        sortCell.Items.Add("True")
                        sortCell.Items.Add("False")

                        ' The DateTimePicker Format choices are "Long", "Short" and "Time", at
                        ' indexes 0, 1 and 2.
                        Dim formatCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        formatCell.Items.Add("Long")
                        formatCell.Items.Add("Short")
                        formatCell.Items.Add("Time")

                        ' There are nine alignment choices: the top row first, then the middle,
                        ' then the bottom, each from left to right. The TextAlign mappings below
                        ' use indexes 0 to 8 in this order, so the order of these Add calls cannot
                        ' change without changing those indexes.
                        Dim textAlignCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        textAlignCell.Items.Add("TopLeft")
                        textAlignCell.Items.Add("TopCenter")
                        textAlignCell.Items.Add("TopRight")
                        textAlignCell.Items.Add("MiddleLeft")
                        textAlignCell.Items.Add("MiddleCenter")
                        textAlignCell.Items.Add("MiddleRight")
                        textAlignCell.Items.Add("BottomLeft")
                        textAlignCell.Items.Add("BottomCenter")
                        textAlignCell.Items.Add("BottomRight")


                        ' This three-choice alignment list is used only for TextBox. Left is at
                        ' index 0, which is also its fallback.
                        Dim textAlignCellL As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        textAlignCellL.Items.Add("Left")
                        textAlignCellL.Items.Add("Center")
                        textAlignCellL.Items.Add("Right")


                        ' These button cells serve rows that open a separate editor, such as
                        ' Columns, Nodes, Image and the event rows. Each row gets its own object
                        ' because a cell can belong to only one row.
                        Dim columnsCell As DataGridViewButtonCell = New DataGridViewButtonCell()
                        Dim nodesCell As DataGridViewButtonCell = New DataGridViewButtonCell()
                        Dim imageCell As DataGridViewButtonCell = New DataGridViewButtonCell()
                        Dim onClick As DataGridViewButtonCell = New DataGridViewButtonCell()
                        Dim onGotFocus As DataGridViewButtonCell = New DataGridViewButtonCell()
                        Dim onLostFocus As DataGridViewButtonCell = New DataGridViewButtonCell()
                        Dim onTextChanged As DataGridViewButtonCell = New DataGridViewButtonCell()
                        Dim onItemSelect As DataGridViewButtonCell = New DataGridViewButtonCell()
                        Dim onItemDragDrop As DataGridViewButtonCell = New DataGridViewButtonCell()
                        Dim onAfterSelect As DataGridViewButtonCell = New DataGridViewButtonCell()

                        ' These combo cells start empty. They are filled later from the schema
                        ' services, and only for the types that show them.
                        Dim listDataModelCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        Dim iconDataColumnCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        Dim itemDataModelCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        Dim itemDataColumnCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                        Dim controlCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()

                        ' The twelve type names sit at indexes 0 to 11 in this order. The first
                        ' Select Case below maps each type to its index by hand, so adding,
                        ' removing or reordering an entry here means updating those indexes too.
                        ' Example: "Label" is the seventh entry and is selected as Items(6).
                        controlCell.Items.Add("Button")
                        controlCell.Items.Add("Calendar")
                        controlCell.Items.Add("CheckBox")
                        controlCell.Items.Add("ComboBox")
                        controlCell.Items.Add("DateTimePicker")
                        controlCell.Items.Add("HTMLEditor")
                        controlCell.Items.Add("Label")
                        controlCell.Items.Add("PictureBox")
                        controlCell.Items.Add("RadioButton")
                        controlCell.Items.Add("TextBox")
                        controlCell.Items.Add("ToggleSwitch")
                        controlCell.Items.Add("WebBrowser")

                        ' Name shows fc.Name as stored in the model. It may differ in case from
                        ' the selected control's name, because the match above ignores case.
                        PropertiesGridView.Rows.Add("Name", fc.Name)

                        ' Location is shown as "x,y". A control at x 12 and y 40 shows "12,40".
                        PropertiesGridView.Rows.Add("Location", fc.x & "," & fc.y)
                        PropertiesGridView.Rows.Add("Type", fc.Type)


                        ' The first Select only decides how the Type row can be edited. A type in
                        ' the twelve-entry list gets the combo with its own entry selected, so the
                        ' user can switch among those types. Any other type, for example
                        ' "ListView" or "Panel", keeps the plain text cell, made read-only so it
                        ' cannot be changed here.
                        Select Case fc.Type
                            Case "Button"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(0)
                            Case "Calendar"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(1)
                            Case "CheckBox"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(2)
                            Case "ComboBox"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(3)
                            Case "DateTimePicker"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(4)
                            Case "HTMLEditor"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(5)
                            Case "Label"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(6)
                            Case "PictureBox"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(7)
                            Case "RadioButton"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(8)
                            Case "TextBox"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(9)
                            Case "ToggleSwitch"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(10)
                            Case "WebBrowser"
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = controlCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = controlCell.Items(11)
                            Case Else
                                ' Read-only is set on the Type value cell only; the name cell and
                                ' every other row stay as they are.
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).ReadOnly = True


                        End Select

                        ' The second Select adds the rows each control type supports, in a fixed
                        ' order per type. A type with no case here, such as "Calendar", shows only
                        ' Name, Location and Type. Type strings are compared exactly, including
                        ' case.
                        Select Case fc.Type
                            Case "Button"
                                PropertiesGridView.Rows.Add("Text", fc.text)
                                ' The value given to Add does not survive. The next line swaps in
                                ' textAlignCell, and the Select below sets the value that shows.
                                PropertiesGridView.Rows.Add("TextAlign", dateCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = textAlignCell
                                ' The stored text maps to its index in the nine-item list. An
                                ' empty or unknown value falls back to Items(0), "TopLeft".
                                ' Example: "MiddleRight" selects Items(5), and "Middle Right" with
                                ' a space falls to "TopLeft".
                                Select Case fc.textAlign
                                    Case "TopLeft"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(0)
                                    Case "TopCenter"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(1)
                                    Case "TopRight"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(2)
                                    Case "MiddleLeft"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(3)
                                    Case "MiddleCenter"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(4)
                                    Case "MiddleRight"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(5)
                                    Case "BottomLeft"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(6)
                                    Case "BottomCenter"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(7)
                                    Case "BottomRight"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(8)
                                    Case Else
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(0)
                                End Select
                                ' TabIndex is shown as plain text. The two helpers are called at
                                ' this point, so whatever they add lands between TabIndex and
                                ' BackgroundColor; the row order depends on the order of these
                                ' calls.
                                PropertiesGridView.Rows.Add("TabIndex", fc.tabIndex)
                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                ' The colour rows show the stored colour text. Their cell back
                                ' colours are fixed, white for BackgroundColor and black for
                                ' ForeColor, and do not follow the stored value.
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black


                                ' Event rows are button cells captioned "Code". Each event row in
                                ' a block has its own button cell object, and only the row name,
                                ' such as "OnClick" or "OnTextChanged", tells event rows apart.
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnTextChanged", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onTextChanged
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                                PropertiesGridView.Rows.Add("OnGotFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onGotFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnLostFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLostFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' VerticalBarChart keeps Text and the nine-way TextAlign as Button
                            ' does, then adds Chart and a Columns button. It has no TabIndex row
                            ' and no event rows.
                            Case "VerticalBarChart"

                                PropertiesGridView.Rows.Add("Text", fc.text)
                                PropertiesGridView.Rows.Add("TextAlign", dateCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = textAlignCell
                                Select Case fc.textAlign
                                    Case "TopLeft"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(0)
                                    Case "TopCenter"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(1)
                                    Case "TopRight"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(2)
                                    Case "MiddleLeft"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(3)
                                    Case "MiddleCenter"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(4)
                                    Case "MiddleRight"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(5)
                                    Case "BottomLeft"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(6)
                                    Case "BottomCenter"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(7)
                                    Case "BottomRight"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(8)
                                    Case Else
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(0)
                                End Select
                                ' The Chart combo is created here rather than with the shared
                                ' cells because only this type uses it.
                                Dim chartCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()
                                PropertiesGridView.Rows.Add("Chart", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = chartCell

                                ' The chart choices come from GetCharts on every fill. The stored
                                ' chart is selected only if it is still in that list; otherwise
                                ' the Chart cell shows blank.
                                Dim charts As String() = Form1.GeneralServices.GetCharts()
                                chartCell.Items.Clear()
                                For Each chart As String In charts
                                    chartCell.Items.Add(chart)
                                    If chart = fc.chart Then

                                        ' The selection is taken from the cell's own Items, so the
                                        ' shown value always matches a listed chart.
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = chartCell.Items(chartCell.Items.Count - 1)
                                    End If
                                Next

                                ' Columns is a button cell. The "Columns" passed to Add is lost
                                ' when the cell is swapped, and the button caption is set again on
                                ' the next line.
                                PropertiesGridView.Rows.Add("Columns", "Columns")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = columnsCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Columns"
                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                            ' MonthCalendar has no Text, TextAlign or font rows.
                            ' AddDataSourceProperty is called first, so whatever it adds comes
                            ' right after Type.
                            Case "MonthCalendar"
                                AddDataSourceProperty(fc)
                                PropertiesGridView.Rows.Add("TabIndex", fc.tabIndex)
                                AddSizeVisibleProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black


                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                                PropertiesGridView.Rows.Add("OnGotFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onGotFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnLostFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLostFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' CheckBox and RadioButton build the same rows in the same order: data
                            ' source, Text, Checked, TabIndex, size and font, the two colours and
                            ' three event rows. Checked follows the flag rule, where only the
                            ' exact "True" selects True.
                            Case "CheckBox"
                                AddDataSourceProperty(fc)
                                PropertiesGridView.Rows.Add("Text", fc.text)
                                PropertiesGridView.Rows.Add("Checked", checkedCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = checkedCell
                                If fc.checked = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = checkedCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = checkedCell.Items(1)
                                End If
                                PropertiesGridView.Rows.Add("TabIndex", fc.tabIndex)
                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                                PropertiesGridView.Rows.Add("OnGotFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onGotFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnLostFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLostFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"


                            ' ComboBox shows ListDataSource as plain text and Sort through its own
                            ' True/False combo, with "True" selected only for the exact text
                            ' "True".
                            Case "ComboBox"
                                AddDataSourceProperty(fc)
                                PropertiesGridView.Rows.Add("Text", fc.text)

                                PropertiesGridView.Rows.Add("ListDataSource", fc.listDataSource)
                                PropertiesGridView.Rows.Add("Sort", sortCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = sortCell
                                If fc.sort = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = sortCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = sortCell.Items(1)
                                End If
                                ' Caption is not shown as the raw fc.caption. It is looked up
                                ' through Form1.GetModel with the caption value and the property
                                ' name "Text", and the row shows what that lookup returns.
                                ' DateTimePicker, TextBox and ToggleSwitch fill their Caption rows
                                ' the same way.
                                PropertiesGridView.Rows.Add("Caption", Form1.GetModel(Form1.SelectedForm, fc.caption, "Text"))
                                PropertiesGridView.Rows.Add("TabIndex", fc.tabIndex)

                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                                PropertiesGridView.Rows.Add("OnGotFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onGotFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnLostFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLostFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"


                            ' The three data rows form a chain. DataModel lists all schema tables;
                            ' ListDataModel lists what GetSchemaLists returns for the stored
                            ' dataModel; IconDataColumn lists the columns of the stored
                            ' listDataModel. Each later list is built from the stored value, not
                            ' from a choice just made in the grid, so a new choice shows its
                            ' dependent lists only after the grid is filled again.
                            Case "DataGridView"
                                Dim DataModelCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()

                                PropertiesGridView.Rows.Add("DataModel", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = DataModelCell
                                DataModelCell.Items.Clear()
                                ' This table list is the only source for the DataModel choices.
                                ' The stored dataModel is selected only on an exact match, and
                                ' otherwise the cell stays blank.
                                Dim tables As String() = Form1.GeneralServices.GetSchemaTables()


                                For Each column2 As String In tables
                                    DataModelCell.Items.Add(column2)
                                    If column2 = fc.dataModel Then

                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = DataModelCell.Items(DataModelCell.Items.Count - 1)
                                    End If
                                Next

                                PropertiesGridView.Rows.Add("ListDataModel", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = listDataModelCell
                                listDataModelCell.Items.Clear()
                                ' With no stored dataModel, GetSchemaLists is not called and the
                                ' ListDataModel cell has no choices at all.
                                If fc.dataModel > "" Then

                                    ' The tables variable is reused here for the list names; the
                                    ' DataModel loop above has already finished with the table
                                    ' names.
                                    tables = Form1.GeneralServices.GetSchemaLists(fc.dataModel)


                                    For Each column2 As String In tables
                                        listDataModelCell.Items.Add(column2)
                                        If column2 = fc.listDataModel Then

                                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = listDataModelCell.Items(listDataModelCell.Items.Count - 1)
                                        End If
                                    Next
                                End If
                                PropertiesGridView.Rows.Add("IconDataColumn", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = iconDataColumnCell
                                iconDataColumnCell.Items.Clear()
                                ' IconDataColumn depends on listDataModel, two steps down the
                                ' chain from DataModel. An empty listDataModel leaves it with no
                                ' choices.
                                If fc.listDataModel > "" Then
                                    Dim schemaColumnsIcon As String() = Form1.GeneralServices.GetSchemaColumns(fc.listDataModel)

                                    For Each column As String In schemaColumnsIcon
                                        iconDataColumnCell.Items.Add(column)
                                        If column = fc.iconDataColumn Then
                                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = iconDataColumnCell.Items(iconDataColumnCell.Items.Count - 1)
                                        End If
                                    Next

                                End If

                                ' ColumnHeadersVisible follows the flag rule, so a missing or
                                ' empty value shows "False".
                                PropertiesGridView.Rows.Add("ColumnHeadersVisible", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = columnHeadersVisible
                                If fc.columnHeadersVisible = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = columnHeadersVisible.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = columnHeadersVisible.Items(1)
                                End If


                                ' BorderStyle maps "FixedSingle" to Items(1) and "Fixed3D" to
                                ' Items(2). Every other value, including empty, shows Items(0),
                                ' "None". The "None" passed to Add is discarded by the cell swap.
                                PropertiesGridView.Rows.Add("BorderStyle", "None")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = borderStyle
                                If fc.borderStyle = "FixedSingle" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(1)
                                ElseIf fc.borderStyle = "Fixed3D" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(2)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(0)
                                End If
                                ' DataGridView has no font row, and among the events it has only
                                ' OnClick.
                                AddSizeVisibleProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' DateTimePicker shows Text, the looked-up Caption and Format,
                            ' followed by the same size, font, colour and four event rows as
                            ' TextBox.
                            Case "DateTimePicker"
                                AddDataSourceProperty(fc)

                                PropertiesGridView.Rows.Add("Text", fc.text)
                                PropertiesGridView.Rows.Add("Caption", Form1.GetModel(Form1.SelectedForm, fc.caption, "Text"))

                                PropertiesGridView.Rows.Add("Format", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = formatCell
                                ' Unlike the other mappings, this Select has no Case Else. A
                                ' stored format other than "Long", "Short" or "Time", or none at
                                ' all, leaves the Format cell blank.
                                Select Case fc.format
                                    Case "Long"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = formatCell.Items(0)
                                    Case "Short"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = formatCell.Items(1)
                                    Case "Time"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = formatCell.Items(2)
                                End Select
                                PropertiesGridView.Rows.Add("TabIndex", fc.tabIndex)


                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                                PropertiesGridView.Rows.Add("OnTextChanged", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onTextChanged
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnGotFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onGotFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnLostFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLostFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' The case label is "FlowlayoutPanel" with a lower-case l. Because the
                            ' comparison is exact, only a type stored with that spelling gets
                            ' these rows. It shows DataModel, the colours and OnClick, with no
                            ' size or font rows.
                            Case "FlowlayoutPanel"
                                Dim DataModelCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()

                                PropertiesGridView.Rows.Add("DataModel", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = DataModelCell
                                Dim tables As String() = Form1.GeneralServices.GetSchemaTables()

                                DataModelCell.Items.Clear()
                                For Each column2 As String In tables
                                    DataModelCell.Items.Add(column2)
                                    If column2 = fc.dataModel Then

                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = DataModelCell.Items(DataModelCell.Items.Count - 1)
                                    End If
                                Next

                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' GroupBox shows Text and BorderStyle, then size, font, colours and
                            ' OnClick.
                            Case "GroupBox"
                                PropertiesGridView.Rows.Add("Text", fc.text)
                                PropertiesGridView.Rows.Add("BorderStyle", "None")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = borderStyle
                                If fc.borderStyle = "FixedSingle" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(1)
                                ElseIf fc.borderStyle = "Fixed3D" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(2)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(0)
                                End If

                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' HTMLEditor shows data source, TabIndex, size and three event rows.
                            ' It has no text, font or colour rows.
                            Case "HTMLEditor"
                                AddDataSourceProperty(fc)

                                PropertiesGridView.Rows.Add("TabIndex", fc.tabIndex)
                                AddSizeVisibleProperty(fc)


                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                                PropertiesGridView.Rows.Add("OnGotFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onGotFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnLostFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLostFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' Label puts AutoSize and the font rows before TextAlign and the size
                            ' rows after it. BorderStyle follows the same three-way rule as the
                            ' other types.
                            Case "Label"
                                AddDataSourceProperty(fc)
                                PropertiesGridView.Rows.Add("Text", fc.text)

                                ' AutoSize is selected as "True" only for the exact text "True";
                                ' everything else shows "False".
                                PropertiesGridView.Rows.Add("AutoSize", autoSizeCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = autoSizeCell
                                If fc.autoSize = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = autoSizeCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = autoSizeCell.Items(1)
                                End If
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("TextAlign", dateCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = textAlignCell
                                ' This is the same nine-way mapping as for Button, so an unknown
                                ' or empty value shows "TopLeft".
                                Select Case fc.textAlign
                                    Case "TopLeft"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(0)
                                    Case "TopCenter"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(1)
                                    Case "TopRight"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(2)
                                    Case "MiddleLeft"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(3)
                                    Case "MiddleCenter"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(4)
                                    Case "MiddleRight"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(5)
                                    Case "BottomLeft"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(6)
                                    Case "BottomCenter"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(7)
                                    Case "BottomRight"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(8)
                                    Case Else
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCell.Items(0)
                                End Select
                                AddSizeVisibleProperty(fc)
                                PropertiesGridView.Rows.Add("BorderStyle", "None")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = borderStyle
                                If fc.borderStyle = "FixedSingle" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(1)
                                ElseIf fc.borderStyle = "Fixed3D" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(2)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(0)
                                End If
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black


                                ' Label has OnClick and OnTextChanged but no focus event rows.
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnTextChanged", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onTextChanged
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                            ' ListView follows the same DataModel, ListDataModel and
                            ' IconDataColumn chain as DataGridView, with a Columns button between
                            ' ListDataModel and IconDataColumn. It also keeps the font rows that
                            ' DataGridView leaves out.
                            Case "ListView"
                                Dim DataModelCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()

                                PropertiesGridView.Rows.Add("DataModel", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = DataModelCell
                                DataModelCell.Items.Clear()
                                Dim tables As String() = Form1.GeneralServices.GetSchemaTables()
                                For Each column2 As String In tables
                                    DataModelCell.Items.Add(column2)
                                    If column2 = fc.dataModel Then

                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = DataModelCell.Items(DataModelCell.Items.Count - 1)
                                    End If
                                Next
                                PropertiesGridView.Rows.Add("ListDataModel", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = listDataModelCell
                                listDataModelCell.Items.Clear()
                                ' ListDataModel choices exist only once a dataModel is stored.
                                If fc.dataModel > "" Then

                                    tables = Form1.GeneralServices.GetSchemaLists(fc.dataModel)


                                    For Each column2 As String In tables
                                        listDataModelCell.Items.Add(column2)
                                        If column2 = fc.listDataModel Then

                                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = listDataModelCell.Items(listDataModelCell.Items.Count - 1)
                                        End If
                                    Next
                                End If

                                ' This Columns button is added with an empty value and gets its
                                ' "Columns" caption after the swap.
                                PropertiesGridView.Rows.Add("Columns", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = columnsCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Columns"

                                PropertiesGridView.Rows.Add("IconDataColumn", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = iconDataColumnCell
                                iconDataColumnCell.Items.Clear()
                                If fc.listDataModel > "" Then
                                    Dim schemaColumnsIcon As String() = Form1.GeneralServices.GetSchemaColumns(fc.listDataModel)

                                    For Each column As String In schemaColumnsIcon
                                        iconDataColumnCell.Items.Add(column)
                                        If column = fc.iconDataColumn Then
                                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = iconDataColumnCell.Items(iconDataColumnCell.Items.Count - 1)
                                        End If
                                    Next
                                End If
                                PropertiesGridView.Rows.Add("ColumnHeadersVisible", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = columnHeadersVisible
                                If fc.columnHeadersVisible = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = columnHeadersVisible.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = columnHeadersVisible.Items(1)
                                End If

                                PropertiesGridView.Rows.Add("BorderStyle", "None")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = borderStyle
                                If fc.borderStyle = "FixedSingle" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(1)
                                ElseIf fc.borderStyle = "Fixed3D" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(2)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(0)
                                End If
                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black


                                ' ListView adds OnItemSelect and OnItemDragDrop after OnClick,
                                ' each with its own button cell.
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnItemSelect", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onItemSelect
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnItemDragDrop", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onItemDragDrop
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' Panel shows BorderStyle, size, font, colours and OnClick, with no
                            ' text row.
                            Case "Panel"
                                PropertiesGridView.Rows.Add("BorderStyle", "None")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = borderStyle
                                If fc.borderStyle = "FixedSingle" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(1)
                                ElseIf fc.borderStyle = "Fixed3D" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(2)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(0)
                                End If

                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' PictureBox shows Image as a button whose caption tells whether an
                            ' image is stored: an empty fc.image shows "Assign New Image", and
                            ' anything else shows "Change Image". The image itself is not shown in
                            ' the grid.
                            Case "PictureBox"
                                AddDataSourceProperty(fc)
                                PropertiesGridView.Rows.Add("Image", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = imageCell
                                If (fc.image = "") Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Assign New Image"
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Change Image"
                                End If

                                PropertiesGridView.Rows.Add("BorderStyle", "None")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = borderStyle
                                If fc.borderStyle = "FixedSingle" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(1)
                                ElseIf fc.borderStyle = "Fixed3D" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(2)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(0)
                                End If

                                AddSizeVisibleProperty(fc)
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            Case "RadioButton"
                                AddDataSourceProperty(fc)
                                PropertiesGridView.Rows.Add("Text", fc.text)
                                PropertiesGridView.Rows.Add("Checked", checkedCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = checkedCell
                                If fc.checked = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = checkedCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = checkedCell.Items(1)
                                End If
                                PropertiesGridView.Rows.Add("TabIndex", fc.tabIndex)
                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                                PropertiesGridView.Rows.Add("OnGotFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onGotFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnLostFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLostFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' SearchList shows DataModel from all tables, then ListDataFilter and
                            ' PageSize as plain text with a Columns button between them. Its Text
                            ' row comes after PageSize, unlike in the other types.
                            Case "SearchList"
                                Dim DataModelCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()

                                PropertiesGridView.Rows.Add("DataModel", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = DataModelCell

                                Dim schemas As String() = Form1.GeneralServices.GetSchemaTables()

                                DataModelCell.Items.Clear()
                                For Each column2 As String In schemas
                                    DataModelCell.Items.Add(column2)
                                    If column2 = fc.dataModel Then

                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = DataModelCell.Items(DataModelCell.Items.Count - 1)
                                    End If
                                Next
                                ' ListDataFilter shows the stored filter text exactly as held in
                                ' the model.
                                PropertiesGridView.Rows.Add("ListDataFilter", fc.listDataFilter)

                                PropertiesGridView.Rows.Add("Columns", "Columns")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = columnsCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Columns"
                                PropertiesGridView.Rows.Add("PageSize", fc.pageSize)

                                PropertiesGridView.Rows.Add("Text", fc.text)
                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                            ' TabControl shows only BorderStyle, size and OnClick.
                            Case "TabControl"
                                PropertiesGridView.Rows.Add("BorderStyle", "None")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = borderStyle
                                If fc.borderStyle = "FixedSingle" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(1)
                                ElseIf fc.borderStyle = "Fixed3D" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(2)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(0)
                                End If

                                AddSizeVisibleProperty(fc)
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' TabPage has no size rows because AddSizeVisibleProperty is not
                            ' called for it. Its text, border, font and colours are shown.
                            Case "TabPage"
                                PropertiesGridView.Rows.Add("Text", fc.text)
                                PropertiesGridView.Rows.Add("BorderStyle", "None")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = borderStyle
                                If fc.borderStyle = "FixedSingle" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(1)
                                ElseIf fc.borderStyle = "Fixed3D" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(2)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = borderStyle.Items(0)
                                End If
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' TextBox shows, in order: data source, Text, the looked-up Caption,
                            ' ListDataSource, TabIndex, SearchTextSize, MaxLength, four flag rows,
                            ' TextAlign, Hyperlink, size, font, colours and four event rows.
                            Case "TextBox"
                                AddDataSourceProperty(fc)
                                PropertiesGridView.Rows.Add("Text", fc.text)
                                PropertiesGridView.Rows.Add("Caption", Form1.GetModel(Form1.SelectedForm, fc.caption, "Text"))

                                PropertiesGridView.Rows.Add("ListDataSource", fc.listDataSource)
                                PropertiesGridView.Rows.Add("TabIndex", fc.tabIndex)
                                PropertiesGridView.Rows.Add("SearchTextSize", fc.searchTextSize)
                                PropertiesGridView.Rows.Add("MaxLength", fc.maxLength)
                                ' MultiLine, ReadOnly, Numeric and Date/Time each use their own
                                ' True/False combo, and only the exact "True" selects True.
                                ' Date/Time reads fc.datetime.
                                PropertiesGridView.Rows.Add("MultiLine", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = multiLineCell
                                If fc.multiLine = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = multiLineCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = multiLineCell.Items(1)
                                End If
                                PropertiesGridView.Rows.Add("ReadOnly", readOnlyCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = readOnlyCell
                                If fc.readOnly = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = readOnlyCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = readOnlyCell.Items(1)
                                End If
                                PropertiesGridView.Rows.Add("Numeric", numericCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = numericCell
                                If fc.numeric = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = numericCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = numericCell.Items(1)
                                End If
                                PropertiesGridView.Rows.Add("Date/Time", dateCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = dateCell
                                If fc.datetime = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = dateCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = dateCell.Items(1)
                                End If
                                ' TextBox alignment uses the three-item list, with "Left",
                                ' "Center" and "Right" at 0, 1 and 2. Anything else shows "Left",
                                ' including nine-way names such as "MiddleLeft".
                                PropertiesGridView.Rows.Add("TextAlign", dateCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = textAlignCellL
                                Select Case fc.textAlign
                                    Case "Left"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCellL.Items(0)
                                    Case "Center"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCellL.Items(1)
                                    Case "Right"
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCellL.Items(2)
                                    Case Else
                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = textAlignCellL.Items(0)
                                End Select

                                ' Hyperlink shows the stored text exactly as held in the model.
                                PropertiesGridView.Rows.Add("Hyperlink", fc.hyperlink)
                                AddSizeVisibleProperty(fc)


                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnTextChanged", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onTextChanged
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnGotFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onGotFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnLostFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLostFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                            ' ToggleSwitch puts Checked before Caption and has no Text row.
                            Case "ToggleSwitch"
                                AddDataSourceProperty(fc)

                                PropertiesGridView.Rows.Add("Checked", checkedCell)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = checkedCell
                                If fc.checked = "True" Then
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = checkedCell.Items(0)
                                Else
                                    PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = checkedCell.Items(1)
                                End If
                                PropertiesGridView.Rows.Add("Caption", Form1.GetModel(Form1.SelectedForm, fc.caption, "Text"))

                                PropertiesGridView.Rows.Add("TabIndex", fc.tabIndex)
                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                                PropertiesGridView.Rows.Add("OnGotFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onGotFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                PropertiesGridView.Rows.Add("OnLostFocus", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onLostFocus
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                            ' TreeView's Text row is always blank; fc.text is not read for this
                            ' type.
                            Case "TreeView"
                                PropertiesGridView.Rows.Add("Text", "")
                                Dim DataModelCell As DataGridViewComboBoxCell = New DataGridViewComboBoxCell()

                                ' DataModel lists all tables, as for the other data-bound types.
                                PropertiesGridView.Rows.Add("DataModel", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = DataModelCell
                                DataModelCell.Items.Clear()

                                Dim schemas As String() = Form1.GeneralServices.GetSchemaTables()
                                For Each column2 As String In schemas
                                    DataModelCell.Items.Add(column2)
                                    If column2 = fc.dataModel Then

                                        PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = DataModelCell.Items(DataModelCell.Items.Count - 1)
                                    End If
                                Next

                                ' The TreeView chain runs from DataModel, to ItemDataModel through
                                ' GetSchemaLists(dataModel), to ItemDataColumn through
                                ' GetSchemaColumns(itemDataModel). As with the other chains, each
                                ' list is built from the stored value.
                                PropertiesGridView.Rows.Add("Nodes", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = nodesCell
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Nodes"
                                PropertiesGridView.Rows.Add("ItemDataModel", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = itemDataModelCell
                                itemDataModelCell.Items.Clear()
                                If fc.dataModel > "" Then


                                    schemas = Form1.GeneralServices.GetSchemaLists(fc.dataModel)


                                    For Each column2 As String In schemas
                                        itemDataModelCell.Items.Add(column2)
                                        If column2 = fc.itemDataModel Then

                                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = itemDataModelCell.Items(itemDataModelCell.Items.Count - 1)
                                        End If
                                    Next
                                End If
                                PropertiesGridView.Rows.Add("ItemDataColumn", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = itemDataColumnCell
                                itemDataColumnCell.Items.Clear()
                                ' With no stored itemDataModel, the ItemDataColumn cell has no
                                ' choices.
                                If fc.itemDataModel > "" Then
                                    Dim tables As String() = Form1.GeneralServices.GetSchemaColumns(fc.itemDataModel)

                                    For Each column As String In tables
                                        itemDataColumnCell.Items.Add(column)
                                        If column = fc.itemDataColumn Then
                                            PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = itemDataColumnCell.Items(itemDataColumnCell.Items.Count - 1)
                                        End If
                                    Next
                                End If
                                AddSizeVisibleProperty(fc)
                                AddFontProperty(fc)
                                PropertiesGridView.Rows.Add("BackgroundColor", fc.backgroundColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.White
                                PropertiesGridView.Rows.Add("ForeColor", fc.foreColor)
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Style.BackColor = Color.Black
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"
                                ' This row is labelled "AfterSelect", without the "On" prefix the
                                ' other event rows carry, so anything that matches event rows by
                                ' name has to use this spelling.
                                PropertiesGridView.Rows.Add("AfterSelect", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onAfterSelect
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                            ' WebBrowser's Url row is always added blank; no stored value is read
                            ' for it.
                            Case "WebBrowser"
                                AddDataSourceProperty(fc)
                                PropertiesGridView.Rows.Add("Url", "")
                                PropertiesGridView.Rows.Add("OnClick", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onClick
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                            ' MQTTClient shows Server and LoginUser as stored text. It has no
                            ' size, colour or event rows.
                            Case "MQTTClient"
                                PropertiesGridView.Rows.Add("Server", fc.server)
                                PropertiesGridView.Rows.Add("LoginUser", fc.LoginUser)
                                ' The stored password never goes into the grid. An empty one shows
                                ' blank, and any other shows a fixed twelve-asterisk mask, so the
                                ' shown length does not follow the password's length.
                                If fc.LoginPassword = "" Then
                                    PropertiesGridView.Rows.Add("LoginPassword", "")
                                Else
                                    PropertiesGridView.Rows.Add("LoginPassword", "************")
                                End If


                            ' Scanner has only the OnTextChanged row after Type.
                            Case "Scanner"
                                PropertiesGridView.Rows.Add("OnTextChanged", "")
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1) = onTextChanged
                                PropertiesGridView.Rows(PropertiesGridView.Rows.Count - 1).Cells(1).Value = "Code"

                        End Select

                    End If
                Next
            End If
        Catch ex As Exception
            ' The console gets the message together with the stack trace, while the user sees only
            ' the message. Rows added before the failure stay in the grid.
            Console.WriteLine(ex.Message & " | " & ex.StackTrace)
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

    End Sub


End Class
