' Handles the page designer's menu commands: adding an MQTT client, saving or copying the page
' model as JSON, enabling menu items for the current selection, deleting, copying and pasting
' controls and grid or list view columns, switching pages, and drawing the autocomplete list's
' items. The handlers share the selection fields SelectedForm, SelectedControl, SelectedColumn and
' SelectedListViewColumn, which the context menu's Opening handler sets from the right-clicked
' control before Copy, Delete, Paste or Properties run. Edits go into the model held in Forms,
' reached through GetModelForm, GetModelControl and UpdateModel, and DrawForm then rebuilds the
' live controls from it. Copy fills CopiedControl or CopiedColumn, which Paste reads to add a
' renamed duplicate.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports SharedClass.Class1
Imports System.Windows.Web
Imports System.ComponentModel
Imports System.CodeDom.Compiler
Imports Newtonsoft.Json
Imports Twilio.TwiML.Voice
Imports System.Net.Mail
Imports System.Data.Common
Imports System.Drawing.Drawing2D
Imports Guna.UI2.WinForms
Imports LicenseVerification
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports System.Windows.Shapes
Imports Twilio.TwiML.Messaging
Imports Twilio.Rest.Flex.V1
Imports System.Data.Odbc
Imports SearchControl
Imports Guna.Charts.WinForms
Imports System.Windows.Markup
Imports System.Data
Imports System.Web.Services
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds an MQTTClient entry to the selected page's model, named one above the highest numbered
    ''' one there. The scan keeps a name whose first ten characters are mqttclient in any case and
    ''' whose tail is numeric, if that tail beats the one kept so far. The start value MQTTClient0
    ''' makes the first client MQTTClient1. With MQTTClient1 and MQTTClient3 present, MQTTClient3 is
    ''' kept and MQTTClient4 is made.
    ''' </summary>
    Private Sub MQTTClientToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MQTTClientToolStripMenuItem.Click
        Dim newName As String
        newName = "MQTTClient0"
        Dim modelForm = GetModelForm(SelectedForm)
        If modelForm Is Nothing Then Exit Sub
        If modelForm.formControls IsNot Nothing Then
            For Each modelControl In modelForm.formControls
                If Mid(modelControl.Name, 1, 10).ToLower = "mqttclient" And IsNumeric(Mid(modelControl.Name, 11)) Then
                    If Val(Mid(modelControl.Name, 11)) > Val(Mid(newName, 11)) Then
                        newName = modelControl.Name
                    End If
                End If
            Next
        End If
        newName = "MQTTClient" + (Val(Mid(newName, 11)) + 1).ToString
        Dim newModelControl As New FormControl
        newModelControl.Name = newName
        newModelControl.Type = "MQTTClient"
        ' The position centres a 300 pixel square on the form: a form 1000 wide and 700 high puts
        ' it at 350, 200.
        newModelControl.x = (Me.Width - 300) / 2
        newModelControl.y = (Me.Height - 300) / 2
        modelForm.formControls.Add(newModelControl)
        ' The page is redrawn from the model before the lookup by name, so the new control can be
        ' selected and its properties opened through the Properties menu handler.
        DrawForm(Nothing)
        SelectedControl = GetControl(newName, Nothing)
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Writes the whole Forms model, every page, as JSON to a forms.txt in a folder named after the
    ''' logged-in user. Because append is False, any earlier content is replaced.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        Dim formsJSON = JsonConvert.SerializeObject(Forms)
        My.Computer.FileSystem.WriteAllText("c:\ralmeno\oneapp\" + LoggedInUserName + "\forms.txt", formsJSON, False)
    End Sub

    ''' <summary>
    ''' Every column-type item and the tab page item start disabled on each opening, so only what
    ''' fits the current selection is enabled again. The column types come back when a grid column
    ''' is selected or the selected control's model Type is DataGridView. The tab page item comes
    ''' back for a TabControl or TabPage.
    ''' </summary>
    Private Sub AddToolStripMenuItem_DropDownOpened(sender As Object, e As EventArgs) Handles AddToolStripMenuItem.DropDownOpened
        TabPageToolStripMenuItem.Enabled = False
        DGTextBoxToolStripMenuItem.Enabled = False
        DGComboBoxToolStripMenuItem.Enabled = False
        DGCheckBoxToolStripMenuItem.Enabled = False
        DGImageToolStripMenuItem.Enabled = False
        DGButtonToolStripMenuItem.Enabled = False
        If SelectedColumn IsNot Nothing Then
            DGTextBoxToolStripMenuItem.Enabled = True
            DGComboBoxToolStripMenuItem.Enabled = True
            DGCheckBoxToolStripMenuItem.Enabled = True
            DGImageToolStripMenuItem.Enabled = True
            DGButtonToolStripMenuItem.Enabled = True
        End If
        If SelectedControl IsNot Nothing Then
            Dim controlType = GetModel(SelectedForm, SelectedControl.Name, "Type")
            Select Case controlType
                Case "DataGridView"
                    DGTextBoxToolStripMenuItem.Enabled = True
                    DGComboBoxToolStripMenuItem.Enabled = True
                    DGCheckBoxToolStripMenuItem.Enabled = True
                    DGImageToolStripMenuItem.Enabled = True
                    DGButtonToolStripMenuItem.Enabled = True
                Case "TabControl", "TabPage"
                    TabPageToolStripMenuItem.Enabled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Decides what the right-click is on and shapes the menu to it. These first three checks read
    ''' the selection as it stood before this opening, since the source control is only examined
    ''' further down. They only enable items.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
        If SelectedColumn IsNot Nothing Then
            BringToFrontToolStripMenuItem.Enabled = False
            SendToBackToolStripMenuItem.Enabled = False
            BringToFrontToolStripMenuItem.Checked = False
            SendToBackToolStripMenuItem.Checked = False
            DGTextBoxToolStripMenuItem.Enabled = True
            DGComboBoxToolStripMenuItem.Enabled = True
            DGCheckBoxToolStripMenuItem.Enabled = True
            DGImageToolStripMenuItem.Enabled = True
            DGButtonToolStripMenuItem.Enabled = True
        End If

        If SelectedListViewColumn IsNot Nothing Then
            BringToFrontToolStripMenuItem.Enabled = False
            SendToBackToolStripMenuItem.Enabled = False
            BringToFrontToolStripMenuItem.Checked = False
            SendToBackToolStripMenuItem.Checked = False

        End If

        If SelectedControl IsNot Nothing Then
            Dim controlType = GetModel(SelectedForm, SelectedControl.Name, "Type")
            Select Case controlType
                Case "DataGridView"
                    DGTextBoxToolStripMenuItem.Enabled = True
                    DGComboBoxToolStripMenuItem.Enabled = True
                    DGCheckBoxToolStripMenuItem.Enabled = True
                    DGImageToolStripMenuItem.Enabled = True
                    DGButtonToolStripMenuItem.Enabled = True
                Case "TabControl", "TabPage"
                    TabPageToolStripMenuItem.Enabled = True
            End Select
        End If

        ' All Add items are hidden here and shown again below only for a grid, a list view or a
        ' selected column.
        AddColumnToolStripMenuItem.Visible = False
        AddTextBoxToolStripMenuItem1.Visible = False
        AddComboBoxToolStripMenuItem.Visible = False
        AddCheckBoxToolStripMenuItem.Visible = False
        AddImageToolStripMenuItem.Visible = False
        AddButtonToolStripMenuItem.Visible = False
        ' Types are compared by full name. Right-clicking a grid or list view while a column of
        ' that kind is selected leaves the selection as it is. A Guna placeholder, matched on the
        ' first 38 characters of its type name, selects its parent instead. Anything else becomes
        ' the selected control, with both column selections cleared.
        If (ContextMenuStrip1.SourceControl.GetType().ToString() = "System.Windows.Forms.DataGridView" Or ContextMenuStrip1.SourceControl.GetType().ToString() = "Guna.UI2.WinForms.Guna2DataGridView") And SelectedColumn IsNot Nothing Then
            'do not mess with the selected control

        ElseIf (ContextMenuStrip1.SourceControl.GetType().ToString() = "System.Windows.Forms.ListView" Or ContextMenuStrip1.SourceControl.GetType().ToString() = "Guna.UI2.WinForms.Guna2ListView") And SelectedListViewColumn IsNot Nothing Then
        ElseIf Mid(ContextMenuStrip1.SourceControl.GetType().ToString(), 1, 38) = "Guna.UI2.WinForms.Internal.Placeholder" Then
            SelectedControl = ContextMenuStrip1.SourceControl.Parent
            SelectedColumn = Nothing
            SelectedListViewColumn = Nothing
        Else
            SelectedControl = ContextMenuStrip1.SourceControl
            SelectedColumn = Nothing
            SelectedListViewColumn = Nothing
        End If
        ' The name item is written for a column, then for a control, then for a list view column,
        ' so the last one set wins. A grid right-clicked with a column selected can keep a
        ' selected control too, and that control's name then shows.
        If SelectedColumn Is Nothing Then

        Else
            ControlNameToolStripMenuItem.Text = SelectedColumn.Name
            AddTextBoxToolStripMenuItem1.Visible = True
            AddComboBoxToolStripMenuItem.Visible = True
            AddCheckBoxToolStripMenuItem.Visible = True
            AddImageToolStripMenuItem.Visible = True
            AddButtonToolStripMenuItem.Visible = True
        End If
        If SelectedControl Is Nothing Then

        Else
            ControlNameToolStripMenuItem.Text = SelectedControl.Name
            ' Column-type items follow the right-clicked control's runtime type, not the Type
            ' stored in the model.
            Select Case ContextMenuStrip1.SourceControl.GetType().ToString()
                Case "System.Windows.Forms.DataGridView", "Guna.UI2.WinForms.Guna2DataGridView"
                    AddTextBoxToolStripMenuItem1.Visible = True
                    AddComboBoxToolStripMenuItem.Visible = True
                    AddCheckBoxToolStripMenuItem.Visible = True
                    AddImageToolStripMenuItem.Visible = True
                    AddButtonToolStripMenuItem.Visible = True
            End Select
            Select Case ContextMenuStrip1.SourceControl.GetType().ToString()
                Case "System.Windows.Forms.ListView", "Guna.UI2.WinForms.Guna2ListView"
                    AddColumnToolStripMenuItem.Visible = True
            End Select

            ' The page itself has no place in the z-order.
            BringToFrontToolStripMenuItem.Enabled = SelectedControl IsNot Me
            SendToBackToolStripMenuItem.Enabled = SelectedControl IsNot Me
            ' The check marks mirror the model, where bringToFront and sendToBack are read back as
            ' the text True.
            If GetModel(SelectedForm, SelectedControl.Name, "bringToFront") = "True" Then
                BringToFrontToolStripMenuItem.Checked = True
            Else
                BringToFrontToolStripMenuItem.Checked = False
            End If
            If GetModel(SelectedForm, SelectedControl.Name, "sendToBack") = "True" Then
                SendToBackToolStripMenuItem.Checked = True
            Else
                SendToBackToolStripMenuItem.Checked = False
            End If
        End If
        If SelectedListViewColumn Is Nothing Then
        Else
            ControlNameToolStripMenuItem.Text = SelectedListViewColumn.Name
            AddColumnToolStripMenuItem.Visible = True
        End If
        ' Copy, Delete and Properties need something selected; Paste needs a copied control or
        ' column.
        If SelectedColumn Is Nothing And SelectedControl Is Nothing And SelectedListViewColumn Is Nothing Then
            CopyToolStripMenuItem.Enabled = False
            DeleteToolStripMenuItem.Enabled = False
            PropertiesToolStripMenuItem1.Enabled = False
        Else
            CopyToolStripMenuItem.Enabled = True
            DeleteToolStripMenuItem.Enabled = True
            PropertiesToolStripMenuItem1.Enabled = True
        End If
        If CopiedControl Is Nothing And CopiedColumn Is Nothing Then PasteToolStripMenuItem.Enabled = False Else PasteToolStripMenuItem.Enabled = True

    End Sub

    ''' <summary>
    ''' Deletes whatever is selected: a whole page, a list view column, a grid column, or a control
    ''' with everything nested in it. Each kind is checked in turn rather than as alternatives.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        If SelectedControl IsNot Nothing Then
            ' The name Form1 stands for the whole form. After confirmation its model entry is
            ' removed, the pages left are listed and the first drawn; the method always exits here.
            If SelectedControl.Name = "Form1" Then
                If ShowMessageBox("You are about to delete this entire form.  Are you sure?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Forms.forms.Remove(GetModelForm(SelectedForm))
                    If Forms.forms.Count > 0 Then
                        ' The first page left becomes the selected one and is shown through the
                        ' design mode handler. With no page left, no page is switched to.
                        SelectedForm = Forms.forms(0).name
                        DesignModeToolStripMenuItem_Click(sender, e)
                    End If
                End If
                Exit Sub
            End If
        End If
        ' A list view column is found by a name match that ignores case, across every control on
        ' the page. It is removed from the model and, by key, from the live ListView. The
        ' remaining columns then get ColumnIndex 0 upward in their live order, so deleting B from
        ' A, B, C gives A 0 and C 1.
        If SelectedListViewColumn Is Nothing Then
        Else 'we are deleting a column in a list view
            Dim modelForm = GetModelForm(SelectedForm)
            For Each modelControl In modelForm.formControls
                For Each column In modelControl.controlColumns
                    If column.Name.ToLower = SelectedListViewColumn.Name.ToLower Then
                        modelControl.controlColumns.Remove(column)
                        Dim listViewControl As ListView = GetControl(modelControl.Name, Nothing)
                        Dim listviewColumn As ColumnHeader = listViewControl.Columns(column.Name)
                        listViewControl.Columns.Remove(listviewColumn)
                        Dim indexColumn = -1
                        For Each remainingColumn As ColumnHeader In listViewControl.Columns
                            indexColumn = indexColumn + 1
                            UpdateModel(SelectedForm, remainingColumn.Name, "ColumnIndex", indexColumn)
                        Next
                        ' Leaving the column loop right after the removal keeps the For Each from
                        ' stepping on over the list it has just changed.
                        Exit For
                    End If
                Next
            Next
            SelectedColumn = Nothing
            SelectedListViewColumn = Nothing
        End If
        ' Grid columns follow the same steps: removed from the live DataGridView by name, then
        ' renumbered in its column order.
        If SelectedColumn Is Nothing Then
        Else 'we are deleting a column in a data grid
            Dim modelForm = GetModelForm(SelectedForm)
            For Each modelControl In modelForm.formControls
                For Each column In modelControl.controlColumns
                    If column.Name.ToLower = SelectedColumn.Name.ToLower Then
                        modelControl.controlColumns.Remove(column)
                        Dim gridView As DataGridView = GetControl(modelControl.Name, Nothing)
                        gridView.Columns.Remove(column.Name)
                        Dim indexColumn = -1
                        For Each remainingColumn As DataGridViewColumn In gridView.Columns
                            indexColumn = indexColumn + 1
                            UpdateModel(SelectedForm, remainingColumn.Name, "ColumnIndex", indexColumn)


                        Next
                        Exit For
                    End If

                Next
            Next
            SelectedColumn = Nothing
            SelectedListViewColumn = Nothing
        End If
        ' The model entry goes first, then the nested entries it held, then the live control.
        If SelectedControl IsNot Nothing Then 'deleting only a control inside the form
            Dim modelForm = GetModelForm(SelectedForm)
            modelForm.formControls.Remove(GetModelControl(SelectedForm, SelectedControl.Name))

            ' After each removal the scan restarts, because a For Each cannot continue over a list
            ' it has just modified. A control goes when its inControl names no control left in the
            ' model, so the deleted control's children go, then theirs.
            Dim foundAnother = True
            Do Until foundAnother = False
                foundAnother = False
                For Each modelControl In modelForm.formControls
                    If modelControl.inControl Is Nothing Then Continue For
                    ' The comparison with an empty string is true only for a non-empty inControl,
                    ' so top-level controls are never removed here.
                    If modelControl.inControl > "" AndAlso GetModelControl(SelectedForm, modelControl.inControl) Is Nothing Then
                        modelForm.formControls.Remove(modelControl)
                        foundAnother = True
                        Exit For
                    End If
                Next
            Loop

            Me.Controls.Remove(SelectedControl)
            ' Disposing a WinForms control also disposes the controls it contains.
            SelectedControl.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Keeps the model entry of the selected column or control for Paste and clears the other kind.
    ''' With both selected, the control wins.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        If SelectedColumn Is Nothing Then
        Else
            CopiedColumn = GetModelColumn(SelectedForm, SelectedColumn.Name)
            CopiedControl = Nothing
        End If
        If SelectedControl Is Nothing Then

        Else
            CopiedColumn = Nothing
            CopiedControl = GetModelControl(SelectedForm, SelectedControl.Name)
        End If
    End Sub

    Private Sub PropertiesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PropertiesToolStripMenuItem1.Click
        PropertiesToolStripMenuItem_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Pastes the copied column into a grid, or the copied control onto the page. Each is renamed
    ''' and added to the model before DrawForm shows it.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click

        If CopiedColumn Is Nothing Then
        Else
            Dim parentControl As FormControl = Nothing
            ' The paste target is the model entry named by the selected column or the selected
            ' control, the control's taking precedence. Without either the handler exits, and a
            ' target whose model Type is not DataGridView takes no column.
            If SelectedColumn Is Nothing Then
            Else
                parentControl = GetModelControl(SelectedForm, SelectedColumn.Name)
            End If
            If SelectedControl Is Nothing Then
            Else
                parentControl = GetModelControl(SelectedForm, SelectedControl.Name)
            End If
            If parentControl Is Nothing Then Exit Sub
            If GetModel(SelectedForm, parentControl.Name, "Type") = "DataGridView" Then
                ' The new column gets the source column's fields, except isID, which is always
                ' False for a pasted column.
                Dim newModelDGColumn As New controlColumns
                newModelDGColumn.Name = CopiedColumn.Name
                newModelDGColumn.Type = CopiedColumn.Type
                newModelDGColumn.Text = CopiedColumn.Text
                newModelDGColumn.Width = CopiedColumn.Width
                newModelDGColumn.readOnly = CopiedColumn.readOnly
                newModelDGColumn.visible = CopiedColumn.visible
                newModelDGColumn.dataColumn = CopiedColumn.dataColumn
                newModelDGColumn.isID = False
                Dim modelForm = GetModelForm(SelectedForm)

                For Each modelControl In modelForm.formControls
                    For Each modelDGColumn In modelControl.controlColumns
                        ' Starting from the copied name, the highest numeric tail after the copied
                        ' column's type prefix, across every control on the form, is kept.
                        If Mid(modelDGColumn.Name, 1, Len(newModelDGColumn.Type)).ToLower = newModelDGColumn.Type.ToLower And IsNumeric(Mid(modelDGColumn.Name, Len(newModelDGColumn.Type) + 1)) Then
                            If Val(Mid(modelDGColumn.Name, Len(newModelDGColumn.Type) + 1)) > Val(Mid(newModelDGColumn.Name, Len(newModelDGColumn.Type) + 1)) Then
                                newModelDGColumn.Name = modelDGColumn.Name
                            End If
                        End If
                    Next
                Next
                ' The name is the type plus one more than the highest numeric tail after the type
                ' prefix. With Type TextBox, a copied TextBox2 and a TextBox5 elsewhere on the
                ' page, the column is named TextBox6.
                newModelDGColumn.Name = newModelDGColumn.Type + (Val(Mid(newModelDGColumn.Name, Len(newModelDGColumn.Type) + 1)) + 1).ToString
                ' The new column goes after the target's last one: with indexes 0, 1 and 2 it gets
                ' 3, and with no columns it gets 0.
                newModelDGColumn.columnIndex = 0

                For Each modelDgColumn In parentControl.controlColumns
                    If modelDgColumn.columnIndex >= newModelDGColumn.columnIndex Then newModelDGColumn.columnIndex = modelDgColumn.columnIndex + 1
                Next
                parentControl.controlColumns.Add(newModelDGColumn)
                DrawForm(Nothing)
            End If
        End If
        ' Copies the control's model fields into a new entry marked as not an ID, placed at 5, 25
        ' and flagged to come to the front.
        If CopiedControl Is Nothing Then
        Else
            Dim modelForm = GetModelForm(SelectedForm)
            Dim newModelControl As New FormControl
            newModelControl.Name = CopiedControl.Name
            newModelControl.Type = CopiedControl.Type
            newModelControl.text = CopiedControl.text
            newModelControl.caption = CopiedControl.caption
            newModelControl.textAlign = CopiedControl.textAlign
            newModelControl.checked = CopiedControl.checked
            newModelControl.borderStyle = CopiedControl.borderStyle
            newModelControl.backgroundColor = CopiedControl.backgroundColor
            newModelControl.fontSize = CopiedControl.fontSize
            newModelControl.fontBold = CopiedControl.fontBold
            newModelControl.fontItalic = CopiedControl.fontItalic
            newModelControl.fontUnderline = CopiedControl.fontUnderline
            newModelControl.fontStrikethrough = CopiedControl.fontStrikethrough
            newModelControl.columnHeadersVisible = CopiedControl.columnHeadersVisible
            newModelControl.image = CopiedControl.image
            newModelControl.autoSize = CopiedControl.autoSize
            newModelControl.multiLine = CopiedControl.multiLine
            newModelControl.height = CopiedControl.height
            newModelControl.width = CopiedControl.width
            newModelControl.tabIndex = CopiedControl.tabIndex
            newModelControl.enabled = CopiedControl.enabled
            newModelControl.visible = CopiedControl.visible
            newModelControl.readOnly = CopiedControl.readOnly
            newModelControl.maxLength = CopiedControl.maxLength
            newModelControl.numeric = CopiedControl.numeric
            newModelControl.datetime = CopiedControl.datetime
            newModelControl.listDataSource = CopiedControl.listDataSource
            newModelControl.sort = CopiedControl.sort
            newModelControl.inControl = CopiedControl.inControl
            newModelControl.dataModel = CopiedControl.dataModel
            newModelControl.listDataModel = CopiedControl.listDataModel
            newModelControl.dataColumn = CopiedControl.dataColumn
            newModelControl.dataSource = CopiedControl.dataSource
            newModelControl.server = CopiedControl.server
            newModelControl.LoginUser = CopiedControl.LoginUser
            newModelControl.LoginPassword = CopiedControl.LoginPassword
            newModelControl.MQTTClient = CopiedControl.MQTTClient
            newModelControl.topic = CopiedControl.topic
            newModelControl.item = CopiedControl.item
            newModelControl.hyperlink = CopiedControl.hyperlink
            newModelControl.OnClick = CopiedControl.OnClick
            newModelControl.OnGotFocus = CopiedControl.OnGotFocus
            newModelControl.OnLostFocus = CopiedControl.OnLostFocus
            newModelControl.OnTextChanged = CopiedControl.OnTextChanged
            newModelControl.isID = False
            newModelControl.bringToFront = True
            newModelControl.x = 5
            newModelControl.y = 25

            ' The prefix length comes from each existing control's own Type, matched against the
            ' copied Type ignoring case. The name starts as the copied one, so the new tail is at
            ' least one above it. Copying TextBox3 with TextBox7 present gives TextBox8.
            For Each existingControl In modelForm.formControls
                If Mid(existingControl.Name, 1, Len(existingControl.Type)).ToLower = CopiedControl.Type.ToLower And IsNumeric(Mid(existingControl.Name, Len(existingControl.Type) + 1)) Then
                    If Val(Mid(existingControl.Name, Len(existingControl.Type) + 1)) > Val(Mid(newModelControl.Name, Len(existingControl.Type) + 1)) Then
                        newModelControl.Name = existingControl.Name
                    End If
                End If
            Next
            newModelControl.Name = newModelControl.Type + (Val(Mid(newModelControl.Name, Len(newModelControl.Type) + 1)) + 1).ToString
            modelForm.formControls.Add(newModelControl)
            ' A labelled control takes its caption along. The caption's model entry is duplicated
            ' and renamed Caption plus one above the highest numbered caption. It is placed at the
            ' same offset from the pasted control as in the source: a source at 120, 40 with its
            ' caption at 20, 40 gives offsets 100 and 0, so the new caption lands at -95, 25.
            If CopiedControl.caption > "" Then
                Dim copiedCaption As FormControl = GetModelControl(SelectedForm, CopiedControl.caption)
                Dim newModelCaption As New FormControl
                newModelCaption.Name = copiedCaption.Name
                newModelCaption.Type = copiedCaption.Type
                newModelCaption.text = copiedCaption.text
                newModelCaption.textAlign = copiedCaption.textAlign
                newModelCaption.borderStyle = copiedCaption.borderStyle
                newModelCaption.backgroundColor = copiedCaption.backgroundColor
                newModelCaption.autoSize = copiedCaption.autoSize
                newModelCaption.height = copiedCaption.height
                newModelCaption.width = copiedCaption.width
                newModelCaption.visible = copiedCaption.visible
                newModelCaption.inControl = copiedCaption.inControl
                newModelCaption.OnClick = copiedCaption.OnClick
                newModelCaption.OnGotFocus = copiedCaption.OnGotFocus
                newModelCaption.OnLostFocus = copiedCaption.OnLostFocus
                newModelCaption.OnTextChanged = copiedCaption.OnTextChanged
                newModelControl.isID = False
                'need to set the caption to the position as if it was the textbox in the copy to the left of the new textbox in the paste
                Dim xDifference As Integer = CopiedControl.x - copiedCaption.x
                Dim yDifference As Integer = CopiedControl.y - copiedCaption.y
                newModelCaption.x = 5 - xDifference
                newModelCaption.y = 25 - yDifference
                newModelCaption.bringToFront = True
                For Each captionControl In modelForm.formControls
                    If Mid(captionControl.Name, 1, 7).ToLower = "caption" And IsNumeric(Mid(captionControl.Name, 8)) Then
                        If Val(Mid(captionControl.Name, 8)) > Val(Mid(newModelCaption.Name, 8)) Then
                            newModelCaption.Name = captionControl.Name
                        End If
                    End If
                Next
                newModelCaption.Name = "Caption" + (Val(Mid(newModelCaption.Name, 8)) + 1).ToString
                modelForm.formControls.Add(newModelCaption)
                ' The pasted control's caption still names the source caption from the field copy
                ' above, so it is pointed at the new caption here.
                UpdateModel(SelectedForm, newModelControl.Name, "caption", newModelCaption.Name)
            End If
            DrawForm(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Puts the whole model, every page, on the clipboard as JSON, in the same form Save writes.
    ''' </summary>
    Private Sub CopyModelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyModelToolStripMenuItem.Click
        Clipboard.SetText(JsonConvert.SerializeObject(Forms))
    End Sub

    Private Sub VersionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersionToolStripMenuItem.Click
        ShowMessageBox("need to make a new version", MsgBoxStyle.OkOnly)
    End Sub

    Private Sub PageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PageToolStripMenuItem.Click
        NewPage.ShowDialog()
    End Sub

    ''' <summary>
    ''' The live controls of the current page are found by the names in its model before
    ''' SelectedForm changes, because afterwards GetModelForm would return the new page. Picking the
    ''' page already shown does nothing.
    ''' </summary>
    Private Sub FormComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FormComboBox.SelectedIndexChanged
        'get off the selected form and delete everything and repopulate with the new form
        If FormComboBox.SelectedItem.ToString() = SelectedForm Then Exit Sub
        Dim modelForm = GetModelForm(SelectedForm)
        If modelForm IsNot Nothing Then
            If modelForm.formControls IsNot Nothing Then
                'delete everything on the form
                For i = Me.Controls.Count - 1 To 0 Step -1
                    For Each modelControl In modelForm.formControls
                        ' A model name with no live control is skipped.
                        Dim oldControl = GetControl(modelControl.Name, Nothing)
                        If oldControl IsNot Nothing Then
                            Me.Controls.Remove(oldControl)
                            oldControl.Dispose()
                        End If
                    Next
                Next
            End If
        End If
        SelectedForm = FormComboBox.SelectedItem.ToString()
        'populate the new form
        DrawForm(Nothing)
    End Sub

    Private Sub ExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcelToolStripMenuItem.Click
        ExportExcel.ShowDialog()
    End Sub

    ''' <summary>
    ''' Owner-draws each autocomplete entry in its own colours. The index is below zero when there
    ''' is no item to draw. Entries that are not a ColoredItem are left undrawn.
    ''' </summary>
    Private Sub AutoCompleteListBox_DrawItem(sender As Object, e As DrawItemEventArgs) Handles AutoCompleteListBox.DrawItem
        If e.Index < 0 Then Exit Sub

        Dim item As ColoredItem = TryCast(AutoCompleteListBox.Items(e.Index), ColoredItem)
        If item Is Nothing Then Exit Sub

        Dim itemBackColor As Color = item.BackColor
        Dim itemForeColor As Color = item.ForeColor

        ' Handle selection state
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            ' Selection replaces the entry's colours with the system highlight pair.
            itemBackColor = SystemColors.Highlight
            itemForeColor = SystemColors.HighlightText
        End If

        ' Draw background
        Using backBrush As New SolidBrush(itemBackColor)
            e.Graphics.FillRectangle(backBrush, e.Bounds)
        End Using

        ' Draw text
        Using textBrush As New SolidBrush(itemForeColor)
            ' Text is inset two pixels from the item's top-left corner.
            e.Graphics.DrawString(item.Text, e.Font, textBrush, e.Bounds.X + 2, e.Bounds.Y + 2)
        End Using

        ' Draw focus rectangle if needed
        If (e.State And DrawItemState.Focus) = DrawItemState.Focus Then
            ControlPaint.DrawFocusRectangle(e.Graphics, e.Bounds)
        End If
    End Sub
End Class
