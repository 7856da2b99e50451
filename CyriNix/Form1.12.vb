' Adds new controls, and new columns for list and grid controls, to the model of the form being
' designed. Each handler scans the model for the largest number after a type prefix and adds one
' to get a fresh name. It then fills a SharedClass.Class1 record, appends it to the model and
' calls DrawForm to rebuild the designer. Only after that redraw can it find the new control or
' column by name, make it the selection and open the properties view. The three selection fields
' are shared with the rest of the form, and each handler leaves at most one of them set.
Imports SharedClass
Imports Guna.UI2.WinForms
Imports System.Security.Cryptography
Imports Newtonsoft.Json

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Add Controls"

    ''' <summary>
    ''' Adds a 300 by 300 white panel with a single border, named Panel plus the next free number,
    ''' and selects it.
    ''' </summary>
    Private Sub SinglePanelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SinglePanelToolStripMenuItem.Click
        ' With this seed, the first panel is named Panel1 when no existing name matches.
        Dim sName As String = "Panel0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If form.formControls Is Nothing = False Then
            For Each i In form.formControls
                ' Mid is 1-based, so characters 1 to 5 are the prefix and the suffix starts at
                ' character 6. The prefix test ignores case. Names such as PanelList2 (suffix
                ' "List2") or a bare Panel (empty suffix) are not numeric and are skipped.
                If Mid(i.Name, 1, 5).ToLower() = "panel" And IsNumeric(Mid(i.Name, 6)) = True Then
                    ' Keeps the name with the largest suffix. For example, with Panel2 and Panel7
                    ' present, sName ends as Panel7.
                    If Val(Mid(i.Name, 6)) > Val(Mid(sName, 6)) Then sName = i.Name
                End If
            Next
        End If
        ' Continuing the example, Val gives 7, so the new name is Panel8.
        sName = "Panel" & (Val(Mid(sName, 6)) + 1).ToString
        Dim panel As New SharedClass.Class1.FormControl
        With panel
            .Name = sName
            .Type = "Panel"
            ' Centres a 300-pixel box on the designer window's current size. A width of 1000 gives
            ' x = 350.
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 300
            .height = 300
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
        End With
        ' The model record must be added before DrawForm, because the designer controls are drawn
        ' from the model.
        form.formControls.Add(panel)
        ' Rebuilds the designer from the model. The new control exists under sName only after this
        ' call.
        DrawForm(Nothing)
        ' The string indexer of Me.Controls finds a direct child by its Name. That is why the
        ' lookup has to follow the redraw.
        SelectedControl = Me.Controls(sName)
        ' Clears the column selections so the properties view shows the new control rather than a
        ' column.
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        ' Reuses the menu click's own sender and arguments to open the properties view for the new
        ' selection.
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a flow-layout panel list and its first child panel, then selects the list itself.
    ''' </summary>
    Private Sub PanelListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PanelListToolStripMenuItem.Click
        Dim sName As String = "PanelList0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If form.formControls Is Nothing = False Then
            For Each i In form.formControls
                ' The prefix here is 9 characters, so the numeric suffix starts at character 10.
                ' Plain Panel names fail the test because their first 9 characters are not
                ' "panellist".
                If Mid(i.Name, 1, 9).ToLower() = "panellist" And IsNumeric(Mid(i.Name, 10)) = True Then
                    If Val(Mid(i.Name, 10)) > Val(Mid(sName, 10)) Then sName = i.Name
                End If
            Next
        End If
        ' If PanelList3 is the highest existing name, the new list is PanelList4.
        sName = "PanelList" & (Val(Mid(sName, 10)) + 1).ToString
        Dim panel As New SharedClass.Class1.FormControl
        With panel
            .Name = sName
            .Type = "FlowlayoutPanel"
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 300
            .height = 300
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
        End With
        form.formControls.Add(panel)
        ' Each panel list starts with one child panel, and inControl ties that child to its parent
        ' by name. The child is named after its own panel list.
        panel = New SharedClass.Class1.FormControl()
        With panel
            ' The child's name is the list name plus "-0", for example PanelList4-0.
            .Name = sName & "-0"
            .Type = "Panel"
            ' The child's coordinates are set inside its parent list rather than centred on the
            ' window.
            .x = 4
            .y = 4
            .width = 284
            .height = 100
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
            .inControl = sName
        End With
        ' The child is added after its parent, so the parent named in inControl is already in the
        ' model.
        form.formControls.Add(panel)
        DrawForm(Nothing)
        ' Selects the list, not its child panel.
        SelectedControl = Me.Controls(sName)
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a month calendar at its 227 by 162 size, named MonthCalendar plus the next free number.
    ''' </summary>
    Private Sub CalendarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalendarToolStripMenuItem.Click
        Dim sName As String = "MonthCalendar0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If form.formControls Is Nothing = False Then
            For Each i In form.formControls
                ' The 13-character prefix "monthcalendar" is followed by the numeric suffix at
                ' character 14.
                If Mid(i.Name, 1, 13).ToLower() = "monthcalendar" And IsNumeric(Mid(i.Name, 14)) = True Then
                    If Val(Mid(i.Name, 14)) > Val(Mid(sName, 14)) Then sName = i.Name
                End If
            Next
        End If
        sName = "MonthCalendar" & (Val(Mid(sName, 14)) + 1).ToString
        Dim newModelControl As New SharedClass.Class1.FormControl
        With newModelControl
            .Name = sName
            .Type = "MonthCalendar"
            ' The position uses the same 300-pixel offset as the other controls, so this smaller
            ' control sits up and left of the exact window centre.
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 227
            .height = 162
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
        End With
        form.formControls.Add(newModelControl)
        DrawForm(Nothing)
        SelectedControl = Me.Controls(sName)
        ' Raises the new control above any overlapping controls in z-order so it is visible once
        ' selected.
        SelectedControl.BringToFront()
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a 300 by 300 web browser control, named WebBrowser plus the next free number.
    ''' </summary>
    Private Sub WebBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WebBrowserToolStripMenuItem.Click
        Dim sName As String = "WebBrowser0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If form.formControls Is Nothing = False Then
            For Each i In form.formControls
                ' The prefix is 10 characters, so the number starts at character 11. For example,
                ' WebBrowser12 yields 12.
                If Mid(i.Name, 1, 10).ToLower() = "webbrowser" And IsNumeric(Mid(i.Name, 11)) = True Then
                    If Val(Mid(i.Name, 11)) > Val(Mid(sName, 11)) Then sName = i.Name
                End If
            Next
        End If
        sName = "WebBrowser" & (Val(Mid(sName, 11)) + 1).ToString
        Dim newModelControl As New SharedClass.Class1.FormControl
        With newModelControl
            .Name = sName
            .Type = "WebBrowser"
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 300
            .height = 300
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
        End With
        form.formControls.Add(newModelControl)
        DrawForm(Nothing)
        SelectedControl = Me.Controls(sName)
        SelectedControl.BringToFront()
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a 300 by 300 HTML editor control, named HTMLEditor plus the next free number.
    ''' </summary>
    Private Sub HTMLEditorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HTMLEditorToolStripMenuItem.Click
        Dim sName As String = "HTMLEditor0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If form.formControls Is Nothing = False Then
            For Each i In form.formControls
                ' The prefix "htmleditor" is 10 characters long, the same length as in the web
                ' browser handler.
                If Mid(i.Name, 1, 10).ToLower() = "htmleditor" And IsNumeric(Mid(i.Name, 11)) = True Then
                    If Val(Mid(i.Name, 11)) > Val(Mid(sName, 11)) Then sName = i.Name
                End If
            Next
        End If
        sName = "HTMLEditor" & (Val(Mid(sName, 11)) + 1).ToString
        Dim newModelControl As New SharedClass.Class1.FormControl
        With newModelControl
            .Name = sName
            .Type = "HTMLEditor"
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 300
            .height = 300
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
        End With
        form.formControls.Add(newModelControl)
        DrawForm(Nothing)
        SelectedControl = Me.Controls(sName)
        SelectedControl.BringToFront()
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a 300 by 300 picture box, named PictureBox plus the next free number.
    ''' </summary>
    Private Sub PictureBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PictureBoxToolStripMenuItem.Click
        Dim sName As String = "PictureBox0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If form.formControls Is Nothing = False Then
            For Each i In form.formControls
                ' The prefix is 10 characters, with the numeric suffix from character 11.
                If Mid(i.Name, 1, 10).ToLower() = "picturebox" And IsNumeric(Mid(i.Name, 11)) = True Then
                    If Val(Mid(i.Name, 11)) > Val(Mid(sName, 11)) Then sName = i.Name
                End If
            Next
        End If
        sName = "PictureBox" & (Val(Mid(sName, 11)) + 1).ToString
        Dim newModelControl As New SharedClass.Class1.FormControl
        With newModelControl
            .Name = sName
            .Type = "PictureBox"
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 300
            .height = 300
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
        End With
        form.formControls.Add(newModelControl)
        DrawForm(Nothing)
        SelectedControl = Me.Controls(sName)
        SelectedControl.BringToFront()
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a 300 by 300 data grid with visible column headers and no columns yet. Columns are
    ''' added by the handlers below.
    ''' </summary>
    Private Sub DataGridViewToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DataGridViewToolStripMenuItem1.Click
        Dim sName As String = "DataGridView0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If form.formControls Is Nothing = False Then
            For Each i In form.formControls
                ' The prefix "datagridview" is 12 characters, so the suffix starts at character
                ' 13. Column names such as DataGridViewTextBoxColumn1 share this prefix, but their
                ' suffix is not numeric.
                If Mid(i.Name, 1, 12).ToLower() = "datagridview" And IsNumeric(Mid(i.Name, 13)) = True Then
                    If Val(Mid(i.Name, 13)) > Val(Mid(sName, 13)) Then sName = i.Name
                End If
            Next
        End If
        sName = "DataGridView" & (Val(Mid(sName, 13)) + 1).ToString
        Dim newModelControl As New SharedClass.Class1.FormControl
        With newModelControl
            .Name = sName
            .Type = "DataGridView"
            ' The grid's text is initialised to its own name.
            .text = sName
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 300
            .height = 300
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
            .columnHeadersVisible = True
        End With
        form.formControls.Add(newModelControl)
        DrawForm(Nothing)
        SelectedControl = Me.Controls(sName)
        SelectedControl.BringToFront()
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a column to a list view, resolved from the selected control or the selected list view
    ''' column, and then selects that column.
    ''' </summary>
    Private Sub ListViewColumnToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim sName As String = "ListViewColumn0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        Dim control As SharedClass.Class1.FormControl = Nothing
        If SelectedControl Is Nothing = False Then
            control = GetModelControl(SelectedForm, SelectedControl.Name)
        End If
        ' When a list view column is selected, its name replaces the selected control's name for
        ' the model lookup.
        If SelectedListViewColumn Is Nothing = False Then
            control = GetModelControl(SelectedForm, SelectedListViewColumn.Name)
        End If
        ' Nothing is added when neither selection resolves to a model control.
        If control Is Nothing Then Exit Sub

        ' Scans the columns of every control on the form, so column numbers are unique across the
        ' form and not just within one list.
        For Each i In form.formControls
            For Each existingColumn In i.controlColumns
                If Mid(existingColumn.Name, 1, 14).ToLower() = "listviewcolumn" And IsNumeric(Mid(existingColumn.Name, 15)) = True Then
                    If Val(Mid(existingColumn.Name, 15)) > Val(Mid(sName, 15)) Then sName = existingColumn.Name
                End If
            Next
        Next
        sName = "ListViewColumn" & (Val(Mid(sName, 15)) + 1).ToString
        Dim column As New SharedClass.Class1.controlColumns
        column.Name = sName
        column.Type = "ListViewColumn"
        column.Text = "Header Text"
        column.Width = 100
        column.visible = True
        ' The loop below sets the index to one past the largest existing index. For indexes 0, 2,
        ' 1 it goes 0 to 1, then to 3, then stays at 3. A control with no columns keeps index 0.
        column.columnIndex = 0
        For Each col In control.controlColumns
            If Not col.columnIndex < column.columnIndex Then column.columnIndex = col.columnIndex + 1
        Next
        control.controlColumns.Add(column)
        DrawForm(Nothing)
        ' Looks up the drawn list view, then its new header by the key just assigned. The redraw
        ' must create that header under the model column's name.
        Dim lv As ListView = GetControl(control.Name, Nothing)
        SelectedListViewColumn = lv.Columns(sName)
        SelectedColumn = Nothing
        ' Only the new column stays selected.
        SelectedControl = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a text box column with a 100-pixel width to the target grid, and then selects that
    ''' column.
    ''' </summary>
    Private Sub DGTextBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DGTextBoxToolStripMenuItem.Click
        Dim sName As String = "DataGridViewTextBoxColumn0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        ' The grid is the selected control or the owner of the selected column. Adding a column
        ' selects the new column, so the next one goes to the same grid.
        If SelectedControl Is Nothing And SelectedColumn Is Nothing Then Exit Sub
        ' The guard above ensures at least one selection is set. The short-circuiting If reads the
        ' name only from the one that is not Nothing, preferring the selected control.
        Dim control = GetModelControl(SelectedForm, If(SelectedControl Is Nothing, SelectedColumn.Name, SelectedControl.Name))
        If SelectedColumn Is Nothing = False Then
            For Each i In form.formControls
                For Each ownedColumn In i.controlColumns
                    ' Replaces the target with the control whose column list holds a column of the
                    ' selected name. If several match, the last one in model order wins.
                    If ownedColumn.Name = SelectedColumn.Name Then control = GetModelControl(SelectedForm, i.Name)
                Next
            Next
        End If

        ' Numbering runs over the columns of every control on the form, not only the target grid.
        For Each i In form.formControls
            For Each existingColumn In i.controlColumns
                ' The prefix "datagridviewtextboxcolumn" is 25 characters, so the suffix starts at
                ' character 26.
                If Mid(existingColumn.Name, 1, 25).ToLower() = "datagridviewtextboxcolumn" And IsNumeric(Mid(existingColumn.Name, 26)) = True Then
                    If Val(Mid(existingColumn.Name, 26)) > Val(Mid(sName, 26)) Then sName = existingColumn.Name
                End If
            Next
        Next
        sName = "DataGridViewTextBoxColumn" & (Val(Mid(sName, 26)) + 1).ToString
        Dim column As New SharedClass.Class1.controlColumns
        column.Name = sName
        column.Type = "DataGridViewTextBoxColumn"
        column.Text = "Header Text"
        column.Width = 100
        column.visible = True
        column.columnIndex = 0
        ' Gives the new column the index after the grid's largest one, or 0 for a grid with no
        ' columns.
        For Each col In control.controlColumns
            If Not col.columnIndex < column.columnIndex Then column.columnIndex = col.columnIndex + 1
        Next
        control.controlColumns.Add(column)
        DrawForm(Nothing)
        ' After the redraw, the grid's column collection is searched by the name just assigned to
        ' find the new column.
        Dim grid As System.Windows.Forms.DataGridView = GetControl(control.Name, Nothing)
        SelectedColumn = grid.Columns(sName)
        SelectedListViewColumn = Nothing
        SelectedControl = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a 150-pixel combo box column to the target grid, resolving the grid the same way as the
    ''' text box handler.
    ''' </summary>
    Private Sub DGComboBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DGComboBoxToolStripMenuItem.Click
        Dim sName As String = "DataGridViewComboBoxColumn0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If SelectedControl Is Nothing And SelectedColumn Is Nothing Then Exit Sub
        Dim control = GetModelControl(SelectedForm, If(SelectedControl Is Nothing, SelectedColumn.Name, SelectedControl.Name))
        If SelectedColumn Is Nothing = False Then
            For Each i In form.formControls
                For Each ownedColumn In i.controlColumns
                    If ownedColumn.Name = SelectedColumn.Name Then control = GetModelControl(SelectedForm, i.Name)
                Next
            Next
        End If

        For Each i In form.formControls
            For Each existingColumn In i.controlColumns
                ' "datagridviewcomboboxcolumn" is 26 characters, so the number begins at character
                ' 27.
                If Mid(existingColumn.Name, 1, 26).ToLower() = "datagridviewcomboboxcolumn" And IsNumeric(Mid(existingColumn.Name, 27)) = True Then
                    If Val(Mid(existingColumn.Name, 27)) > Val(Mid(sName, 27)) Then sName = existingColumn.Name
                End If
            Next
        Next
        sName = "DataGridViewComboBoxColumn" & (Val(Mid(sName, 27)) + 1).ToString
        Dim column As New SharedClass.Class1.controlColumns
        column.Name = sName
        column.Type = "DataGridViewComboBoxColumn"
        column.Text = "Header ComboBox"
        column.Width = 150
        column.visible = True
        column.columnIndex = 0
        For Each col In control.controlColumns
            If Not col.columnIndex < column.columnIndex Then column.columnIndex = col.columnIndex + 1
        Next
        control.controlColumns.Add(column)
        DrawForm(Nothing)
        Dim grid As System.Windows.Forms.DataGridView = GetControl(control.Name, Nothing)
        SelectedColumn = grid.Columns(sName)
        SelectedListViewColumn = Nothing
        SelectedControl = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Adds a 50-pixel check box column to the target grid, resolving the grid the same way as the
    ''' text box handler.
    ''' </summary>
    Private Sub DGCheckBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DGCheckBoxToolStripMenuItem.Click
        Dim sName As String = "DataGridViewCheckBoxColumn0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If SelectedControl Is Nothing And SelectedColumn Is Nothing Then Exit Sub
        Dim control = GetModelControl(SelectedForm, If(SelectedControl Is Nothing, SelectedColumn.Name, SelectedControl.Name))
        If SelectedColumn Is Nothing = False Then
            For Each i In form.formControls
                For Each ownedColumn In i.controlColumns
                    If ownedColumn.Name = SelectedColumn.Name Then control = GetModelControl(SelectedForm, i.Name)
                Next
            Next
        End If

        For Each i In form.formControls
            For Each existingColumn In i.controlColumns
                ' "datagridviewcheckboxcolumn" is also 26 characters, with the number from
                ' character 27.
                If Mid(existingColumn.Name, 1, 26).ToLower() = "datagridviewcheckboxcolumn" And IsNumeric(Mid(existingColumn.Name, 27)) = True Then
                    If Val(Mid(existingColumn.Name, 27)) > Val(Mid(sName, 27)) Then sName = existingColumn.Name
                End If
            Next
        Next
        sName = "DataGridViewCheckBoxColumn" & (Val(Mid(sName, 27)) + 1).ToString
        Dim column As New SharedClass.Class1.controlColumns
        column.Name = sName
        column.Type = "DataGridViewCheckBoxColumn"
        column.Text = "Header CheckBox"
        column.Width = 50
        column.visible = True
        column.columnIndex = 0
        For Each col In control.controlColumns
            If Not col.columnIndex < column.columnIndex Then column.columnIndex = col.columnIndex + 1
        Next
        control.controlColumns.Add(column)
        DrawForm(Nothing)
        Dim grid As System.Windows.Forms.DataGridView = GetControl(control.Name, Nothing)
        SelectedColumn = grid.Columns(sName)
        SelectedListViewColumn = Nothing
        SelectedControl = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub DGImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DGImageToolStripMenuItem.Click
        ' Image columns get a 100-pixel width and the "Header Image" header.
        AddGridColumn("DataGridViewImageColumn", "Header Image", 100, sender, e)
    End Sub

    Private Sub DGButtonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DGButtonToolStripMenuItem.Click
        ' Button columns get a 100-pixel width and the "Header Button" header.
        AddGridColumn("DataGridViewButtonColumn", "Header Button", 100, sender, e)
    End Sub

    ''' <summary>
    ''' Adds a column of ColumnType to the selected grid, or to the grid of the selected column, as
    ''' the handlers above do: named ColumnType and the next number over the page, after the grid's
    ''' last column, then selected and shown in Properties.
    ''' </summary>
    Private Sub AddGridColumn(ColumnType As String, HeaderText As String, ColumnWidth As Integer, sender As Object, e As EventArgs)
        ' Seeding with the type name plus "0" makes the first column of each type number 1.
        Dim sName As String = ColumnType & "0"
        Dim form = GetModelForm(SelectedForm)
        If form Is Nothing Then Exit Sub
        If SelectedControl Is Nothing And SelectedColumn Is Nothing Then Exit Sub
        ' This method has no scan for a column's owner. The grid is whatever GetModelControl
        ' returns for the selected control's name, or otherwise for the selected column's name.
        Dim control = GetModelControl(SelectedForm, If(SelectedControl Is Nothing, SelectedColumn.Name, SelectedControl.Name))
        ' The prefix length comes from the type name, so one loop serves any column type. For
        ' example, DataGridViewButtonColumn has 24 characters, so its number starts at character
        ' 25.
        Dim Length As Integer = Len(ColumnType)
        For Each i In form.formControls
            For Each existingColumn In i.controlColumns
                If Mid(existingColumn.Name, 1, Length).ToLower() = ColumnType.ToLower() And IsNumeric(Mid(existingColumn.Name, Length + 1)) = True Then
                    ' With DataGridViewButtonColumn4 as the highest existing name, sName ends as
                    ' that name and the new column becomes DataGridViewButtonColumn5.
                    If Val(Mid(existingColumn.Name, Length + 1)) > Val(Mid(sName, Length + 1)) Then sName = existingColumn.Name
                End If
            Next
        Next
        sName = ColumnType & (Val(Mid(sName, Length + 1)) + 1).ToString
        Dim column As New SharedClass.Class1.controlColumns
        column.Name = sName
        column.Type = ColumnType
        column.Text = HeaderText
        column.Width = ColumnWidth
        column.visible = True
        column.columnIndex = 0
        ' Gives the new column the index after the grid's largest one, or 0 for a grid with no
        ' columns.
        For Each col In control.controlColumns
            If Not col.columnIndex < column.columnIndex Then column.columnIndex = col.columnIndex + 1
        Next
        control.controlColumns.Add(column)
        DrawForm(Nothing)
        Dim grid As System.Windows.Forms.DataGridView = GetControl(control.Name, Nothing)
        ' The cast assumes the target control is drawn as a DataGridView. The new column is then
        ' found by its assigned name.
        SelectedColumn = grid.Columns(sName)
        SelectedListViewColumn = Nothing
        SelectedControl = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

#End Region

End Class
