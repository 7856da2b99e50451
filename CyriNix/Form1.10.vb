Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports OfficeOpenXml
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Web.Services.Description
Imports Guna.Charts.WinForms
Imports Guna.UI2.WinForms
Imports Keyoti.RapidSpell
Imports SharedClass

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared selection-change handler with two modes. In design mode, a tab control's chosen page
    ''' is written to the model. In run mode, a search list loads the record picked in its list, and
    ''' any other control runs its OnItemSelect script.
    ''' </summary>
    Private Sub Object_SelectedIndexChanged(sender As Object, e As EventArgs)
        If DesignModeToolStripMenuItem.Checked Then
            If GetModel(SelectedForm, sender.name, "Type") = "TabControl" Then
                ' This stores the page name, not its index, under selectedTab.
                UpdateModel(SelectedForm, sender.name, "selectedTab", sender.SelectedTab.Name)
            End If
        Else

            Try
                If GetModel(SelectedForm, sender.name, "Type") = "SearchList" Then
                    Dim SearchList As SearchControl.SearchList = GetControl(sender.name)
                    Dim lv1 As ListView = SearchList.ListView1
                    ' Only a single selected row loads a record; clearing the selection or
                    ' selecting several rows does nothing.
                    If lv1.SelectedItems.Count = 1 Then
                        For Each modelControl In GetModelForm(SelectedForm).formControls
                            If modelControl.dataModel Is Nothing Then Continue For
                            ' The search list's dataModel is lowercased and every "search" is
                            ' removed, then compared with each form control's dataModel. For
                            ' example, "CustomerSearch" becomes "customer" and matches a control
                            ' whose dataModel is "Customer".
                            If modelControl.dataModel.ToLower = GetModel(SelectedForm, sender.name, "dataModel").toLower.Replace("search", "") Then
                                ' Only the model's ID control triggers the load, and the first
                                ' column of the selected row is used as the ID value.
                                If modelControl.isID Then
                                    FillScreen(modelControl.dataModel, "ID=" & lv1.SelectedItems(0).Text)
                                    ' Looks two containers up from the search list (its
                                    ' container's container). If a control with that name exists,
                                    ' it is cast to Guna2TabControl and switched to its second
                                    ' page.
                                    Dim TabControlName = GetModel(SelectedForm, GetModel(SelectedForm, sender.name, "InControl"), "InControl")
                                    Dim TC = GetControl(TabControlName)
                                    If Not TC Is Nothing Then DirectCast(TC, Guna2TabControl).SelectedIndex = 1
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                    ' Returns here so a search list never also runs an OnItemSelect script.
                    Exit Sub
                ElseIf GetModel(SelectedForm, sender.Name, "OnItemSelect") > "" Then
                    ExecuteDynamicCode(sender, GetModel(SelectedForm, sender.Name, "OnItemSelect"))
                End If
            Catch ex As Exception
                ' Any exception from the lookup, the record load or the script is shown to the
                ' user under the same "Compile Error" caption.
                ShowMessageBox("Compile Error: " & ex.Message)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' In design mode, copies a resized grid column's width into the model column with the same
    ''' name, ignoring case. Exit For leaves only the inner loop, so same-named columns in other
    ''' controls are updated too.
    ''' </summary>
    Private Sub Object_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
        If DesignModeToolStripMenuItem.Checked Then
            Dim currentForm = GetModelForm(SelectedForm)
            For Each modelControl In currentForm.formControls
                For Each dc In modelControl.controlColumns
                    If dc.Name.ToLower = e.Column.Name.ToLower Then
                        dc.Width = e.Column.Width
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' A control dropped on a container goes into it; dropped on the page itself (this form) it
    ''' leaves its container, so its InControl, and its caption's, become empty.
    ''' </summary>
    Private Sub Object_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        ' Nothing happens in run mode or when no control was picked up by Object_MouseDown.
        If DesignModeToolStripMenuItem.Checked Then
            If SelectedControl Is Nothing Then Exit Sub
            ToolStripStatusLabel1.Text = SelectedControl.Name & " dropped on Panel " & sender.Name
            Try
                ' Object_MouseDown recorded the cursor position when the drag began. An unchanged
                ' position means a plain click, so the control is neither moved nor reparented.
                If MousePositionX = Cursor.Position.X And MousePositionY = Cursor.Position.Y Then Exit Sub
                Dim c As Control = CType(sender, Control)
                c.Controls.Add(SelectedControl)
                ' Since the target control might not be the same as the source control,
                ' we translate the screen coordinates of the mouse position into client
                ' coordinates and add the offset of where the element inside the control
                ' was clicked (e.Location).
                Dim p As Point = c.PointToClient(New Point(Cursor.Position.X + 4, Cursor.Position.Y - 10))
                ' compute offset to nearest 10 assuming grid is 10
                p.X = CInt(p.X / 10) * 10
                ' X snaps to a multiple of 10 and Y to a multiple of 5, using CInt rounding. For
                ' example, a point of (23, 13) becomes (20, 15).
                p.Y = CInt(p.Y / 5) * 5
                Select Case SelectedControl.GetType().ToString
                    Case "System.Windows.Forms.Label"
                        ' Labels sit one pixel lower than other dropped controls.
                        p.Y = p.Y + 1 ' offset the drop by 1
                End Select
                SelectedControl.Location = p
                SelectedControl.BringToFront()
                ' now calculate the original x and y in regards to where it was dropped
                ' so we can drop any other elements
                Dim xOffset As Integer = GetModel(SelectedForm, SelectedControl.Name, "X") - SelectedControl.Location.X
                Dim yOffset As Integer = GetModel(SelectedForm, SelectedControl.Name, "Y") - SelectedControl.Location.Y

                UpdateModel(SelectedForm, SelectedControl.Name, "X", SelectedControl.Location.X)
                UpdateModel(SelectedForm, SelectedControl.Name, "Y", SelectedControl.Location.Y)
                ' Dropping on this form itself clears InControl. Any other target stores the
                ' target's name as the container.
                UpdateModel(SelectedForm, SelectedControl.Name, "InControl", If(sender Is Me, "", sender.name))

                If GetModel(SelectedForm, SelectedControl.Name, "Caption") > "" Then
                    Dim lbl As Control

                    ' The caption label may sit inside its own container, so it is looked up in
                    ' that container's children rather than on the form.
                    If GetModel(SelectedForm, GetModel(SelectedForm, SelectedControl.Name, "Caption"), "InControl") > "" Then
                        Dim cn = GetControl(GetModel(SelectedForm, GetModel(SelectedForm, SelectedControl.Name, "Caption"), "InControl"))
                        lbl = cn.Controls(GetModel(SelectedForm, SelectedControl.Name, "caption"))
                    Else
                        lbl = Me.Controls(GetModel(SelectedForm, SelectedControl.Name, "Caption"))
                    End If
                    ' A caption name that no longer resolves to a control is cleared from the
                    ' model.
                    If lbl Is Nothing Then
                        UpdateModel(SelectedForm, SelectedControl.Name, "Caption", "")
                    Else
                        ' Subtracting the offset moves the caption by the same distance as its
                        ' control. With xOffset -60, a label at X 80 moves to 140.
                        lbl.Left = lbl.Location.X - xOffset
                        lbl.Top = lbl.Location.Y - yOffset

                        UpdateModel(SelectedForm, lbl.Name, "X", lbl.Location.X)
                        UpdateModel(SelectedForm, lbl.Name, "Y", lbl.Location.Y)
                        UpdateModel(SelectedForm, lbl.Name, "InControl", If(sender Is Me, "", sender.name))
                    End If

                End If

                ' The form is redrawn only when the control is in a container or has a caption. A
                ' move directly on the form keeps the controls as they are.
                If GetModel(SelectedForm, SelectedControl.Name, "InControl") > "" Or GetModel(SelectedForm, SelectedControl.Name, "Caption") > "" Then
                    DrawForm()
                End If

            Catch ex As Exception
            End Try
        End If

    End Sub
    ''' <summary>
    ''' In design mode, a left click selects the control and starts a drag. The cursor position is
    ''' recorded for Object_DragDrop.
    ''' </summary>
    Private Sub Object_MouseDown(sender As Object, e As MouseEventArgs)
        If DesignModeToolStripMenuItem.Checked Then
            Dim type = GetModel(SelectedForm, sender.Name, "Type")
            Select Case type
                Case "DataGridView"
                    Dim dg As DataGridView = sender
                    Dim ht = dg.HitTest(e.X, e.Y)
                    If ht.Type = DataGridViewHitTestType.ColumnHeader Then
                        ' Header clicks return early, so Object_ColumnHeaderMouseClick can select
                        ' the column instead of the grid being dragged.
                        Exit Sub
                    End If
                    If e.Button = Windows.Forms.MouseButtons.Left Then
                        If TypeOf sender Is TabPage Then
                            Properties.FillGrid()
                        Else

                            SelectedControl = GetControl(sender.Name)
                            SelectedColumn = Nothing
                            SelectedListViewColumn = Nothing
                            ToolStripStatusLabel1.Text = "Selected " & SelectedControl.Name
                            sender.focus()
                            MousePositionX = Cursor.Position.X
                            MousePositionY = Cursor.Position.Y
                            sender.DoDragDrop(sender, DragDropEffects.Move)
                        End If
                    End If
                Case Else

                    If e.Button = Windows.Forms.MouseButtons.Left Then
                        If TypeOf sender Is TabPage Then
                            Properties.FillGrid()
                        Else

                            SelectedControl = GetControl(sender.Name)
                            ' Only this branch checks for a missing control. A name with no live
                            ' control is ignored.
                            If SelectedControl IsNot Nothing Then
                                SelectedColumn = Nothing
                                SelectedListViewColumn = Nothing
                                ToolStripStatusLabel1.Text = "Selected " & SelectedControl.Name
                                sender.focus()
                                MousePositionX = Cursor.Position.X
                                MousePositionY = Cursor.Position.Y
                                sender.DoDragDrop(sender, DragDropEffects.Move)
                            End If

                        End If

                    End If

            End Select

        End If
    End Sub

    ''' <summary>
    ''' In design mode, a header click selects either the grid or one of its columns.
    ''' </summary>
    Private Sub Object_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
        If DesignModeToolStripMenuItem.Checked Then
            ' Index -1 is the top-left header cell, which selects the grid itself rather than a
            ' column.
            If e.ColumnIndex = -1 Then
                SelectedColumn = Nothing
                SelectedListViewColumn = Nothing
                SelectedControl = GetControl(sender.name)
            Else
                Dim Grid As DataGridView = GetControl(sender.name)
                SelectedColumn = Grid.Columns(e.ColumnIndex)
                SelectedListViewColumn = Nothing
                SelectedControl = Nothing
                ' The properties window is refreshed for the new column only if it is already
                ' open.
                If Properties.Visible Then
                    PropertiesToolStripMenuItem_Click(sender, e)
                End If
            End If

        End If

    End Sub

    Private Sub Object_LVColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs)
        If DesignModeToolStripMenuItem.Checked Then
            For Each dc In GetModelControl(SelectedForm, sender.name).controlColumns
                If dc.Name.toLower = sender.Columns(e.ColumnIndex).Name.ToLower Then
                    ' A width of 0 is skipped, so the model keeps the column's last visible width.
                    If sender.Columns(e.ColumnIndex).Width = 0 Then
                        'if Removed then nothing
                    Else
                        dc.Width = sender.Columns(e.ColumnIndex).Width
                    End If
                    Exit For
                End If
            Next
        End If

    End Sub
    Private Sub Object_ColumnClick(sender As Object, e As ColumnClickEventArgs)
        If DesignModeToolStripMenuItem.Checked Then
            SelectedControl = Nothing
            SelectedColumn = Nothing
            ' Selecting a ListView column clears both other selections, so the three selections
            ' are mutually exclusive.
            SelectedListViewColumn = sender.Columns(e.Column)
        End If

    End Sub

    ''' <summary>
    ''' In run mode, this handler drives autocomplete. Every key release clears the suggestion list
    ''' and rebuilds it from a database query.
    ''' </summary>
    Private Sub Object_KeyUp(sender As Object, e As KeyEventArgs)
        If DesignModeToolStripMenuItem.Checked Then
            Exit Sub
        End If

        AutoCompleteListBox.Items.Clear()
        ' Val reads the tag as the minimum text length before suggestions appear. For example, a
        ' tag of 3 shows the list from the third character.
        If sender.Text.Length >= Val(sender.tag) Then
            Dim p As TabControl = TryCast(sender.Parent.Parent, TabControl)
            Dim lp As Point
            If p Is Nothing Then
                AutoCompleteListBox.Left = sender.left
                AutoCompleteListBox.Top = sender.top + sender.height + 2
            Else
                ' A text box on a tab page is mapped into the tab control's coordinates. The extra
                ' 7 and 37 pixels then place the list just below the box.
                lp = p.PointToClient(sender.PointToScreen(Point.Empty))
                AutoCompleteListBox.Left = lp.X + 7
                AutoCompleteListBox.Top = lp.Y + sender.height + 37
            End If
            ' The list is never narrower than 250 pixels.
            AutoCompleteListBox.Width = Math.Max(sender.width, 250)
            AutoCompleteListBox.Visible = True
            ' The query comes from the control's listDataSource combined with the typed text. Only
            ' the first returned table is read.
            Dim ds = ReturnRecords(BuildSQLFromListDataSource(GetModel(SelectedForm, sender.name, "listDataSource"), sender.text))
            For Each j As DataRow In ds.Tables(0).Rows
                AutoCompleteListBox.Items.Add(New ColoredItem(j.Item(0).ToString, Color.Black))
                ' When the query returns a second column, that value becomes its own blue item
                ' right after the black first-column item.
                If ds.Tables(0).Columns.Count > 1 Then
                    AutoCompleteListBox.Items.Add(New ColoredItem(j.Item(1).ToString, Color.RoyalBlue))
                End If
            Next
        Else
            AutoCompleteListBox.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Switches to design mode. The form picker is refilled with every model form name and set to
    ''' the current form, and the editing menus are enabled.
    ''' </summary>
    Private Sub DesignModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesignModeToolStripMenuItem.Click
        FormComboBox.Visible = True
        FormComboBox.Items.Clear()
        For Each frm In Forms.forms
            FormComboBox.Items.Add(frm.name)
        Next
        FormComboBox.Text = SelectedForm

        RunModeToolStripMenuItem.Checked = False
        DesignModeToolStripMenuItem.Checked = True
        NewToolStripMenuItem.Enabled = True
        SaveToolStripMenuItem.Enabled = True
        PublishToolStripMenuItem.Enabled = True
        CleanProjectToolStripMenuItem.Enabled = True
        PropertiesToolStripMenuItem.Enabled = True
        AddToolStripMenuItem.Enabled = True
        DrawForm()
    End Sub

    ''' <summary>
    ''' Switches to run mode. The design menus are disabled and the properties window is hidden
    ''' before the form is redrawn for running.
    ''' </summary>
    Private Sub RunModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RunModeToolStripMenuItem.Click
        FormComboBox.Visible = False
        DesignModeToolStripMenuItem.Checked = False
        RunModeToolStripMenuItem.Checked = True
        NewToolStripMenuItem.Enabled = False
        SaveToolStripMenuItem.Enabled = False
        PublishToolStripMenuItem.Enabled = False
        CleanProjectToolStripMenuItem.Enabled = False
        PropertiesToolStripMenuItem.Enabled = False
        AddToolStripMenuItem.Enabled = False
        Properties.Hide()
        DrawForm()
    End Sub

    Private Sub PropertiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PropertiesToolStripMenuItem.Click
        Properties.Show()
        Properties.FillGrid()
    End Sub


    ''' <summary>
    ''' Adds a vertical bar chart using the same numbering as the other add commands.
    ''' "verticalbarchart" is 16 characters, so the number starts at position 17. VerticalBarChart2
    ''' and VerticalBarChart5 give VerticalBarChart6.
    ''' </summary>
    Private Sub VerticleBarChartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerticleBarChartToolStripMenuItem.Click
        Dim id As String = "VerticalBarChart0"
        Dim chartForm = GetModelForm(SelectedForm)
        If chartForm Is Nothing Then Exit Sub
        If chartForm.formControls IsNot Nothing Then
            For Each c As Class1.FormControl In chartForm.formControls
                If Mid(c.Name, 1, 16).toLower = "verticalbarchart" And IsNumeric(Mid(c.Name, 17)) Then
                    If Val(Mid(c.Name, 17)) > Val(Mid(id, 17)) Then id = c.Name
                End If
            Next
        End If
        id = "VerticalBarChart" & (Val(Mid(id, 17)) + 1).ToString()
        Dim vb As New Class1.FormControl()
        vb.Name = id
        vb.Type = "VerticalBarChart"
        vb.text = id
        ' Centres the 300-pixel square in the window. For example, a 900 by 700 window gives x 300
        ' and y 200.
        vb.x = (Me.Width - 300) / 2
        vb.y = (Me.Height - 300) / 2
        vb.width = 300
        vb.height = 300
        vb.visible = True
        vb.enabled = True
        vb.borderStyle = "FixedSingle"
        vb.backgroundColor = "#FFFFFF"
        vb.columnHeadersVisible = True
        vb.bringToFront = True
        ' The model entry must be added before DrawForm so the redraw creates the chart control.
        chartForm.formControls.Add(vb)
        DrawForm()
        ' Me.Controls searches only the form's direct children, so the lookup depends on the chart
        ' being drawn directly on the form.
        SelectedControl = Me.Controls(id)
        SelectedControl.BringToFront()
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)


    End Sub


End Class
