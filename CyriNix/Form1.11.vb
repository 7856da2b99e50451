' Menu handlers that add one new control of a given kind to the form being designed. Each handler
' gets the selected form's model from GetModelForm, works out the next free numbered name for that
' kind, and fills a new FormControl with default geometry and flags. It appends the control to the
' model's formControls and calls DrawForm so the control is drawn before it is looked up by name,
' selected and shown in the properties view. The model is the source of truth, so the on-screen
' control can only be found after the redraw. Creating a TabControl chains into the TabPage
' handler, so a new tab control starts out with one page.
Imports SharedClass
Imports SharedClass.Class1

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Add Controls Fields"
    ''' <summary>
    ''' Every handler in this region names its control the same way. It starts from the prefix plus
    ''' "0", keeps the existing control whose name has the highest numeric suffix after that prefix,
    ''' and adds one. With no existing ListView the result is ListView1, and with ListView1 and
    ''' ListView5 present the result is ListView6. Gaps left by deleted controls are never reused.
    ''' </summary>
    Private Sub ListViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListViewToolStripMenuItem.Click
        ' The "0" suffix gives Val a starting value of 0, so the first control of this kind gets
        ' suffix 1.
        Dim ControlName As String = "ListView0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                ' The first 8 characters are exactly the length of "listview". Lower-casing them
                ' lets "LISTVIEW4" count as well. IsNumeric rejects a bare "ListView" with an
                ' empty remainder and names such as "ListViewMain", so only numbered names take
                ' part.
                If Mid(Control.Name, 1, 8).ToLower = "listview" And IsNumeric(Mid(Control.Name, 9)) Then
                    ' Suffixes are compared as numbers through Val, so ListView10 beats ListView9,
                    ' which a plain string comparison would get wrong.
                    If Val(Mid(Control.Name, 9)) > Val(Mid(ControlName, 9)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ' Example: existing "listview2" and "ListView5" leave ControlName as "ListView5", so
        ' Val("5") + 1 gives "ListView6". The prefix is always rebuilt in this spelling, whatever
        ' case the matched name used.
        ControlName = "ListView" & (Val(Mid(ControlName, 9)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            .Type = "ListView"
            .text = ControlName
            ' Subtracting the box size before halving centres the 300 by 300 box in this designer
            ' window. For a 1000 by 800 window it lands at (350, 250).
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 300
            .height = 300
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
            .columnHeadersVisible = True
            .bringToFront = True
            ' The control enters the form model first, because DrawForm builds the visible
            ' controls from that model.
            Form.formControls.Add(C)
            ' DrawForm(Nothing) redraws the designed form from the model. Until it runs there is
            ' no on-screen control with the new name to select.
            DrawForm(Nothing)
            ' Me.Controls is indexed by control name, so the freshly drawn control is found as a
            ' direct child of this window.
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            ' Any column chosen earlier is cleared so that selection does not carry over to the
            ' new control.
            SelectedColumn = Nothing
            SelectedListViewColumn = Nothing
            ' The original sender and event args are passed through so the properties view opens
            ' for the control just selected.
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same naming scheme with the 5-character prefix "label"; the number is read from position 6
    ''' onward.
    ''' </summary>
    Private Sub LabelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LabelToolStripMenuItem.Click
        Dim ControlName As String = "Label0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 5).ToLower = "label" And IsNumeric(Mid(Control.Name, 6)) Then
                    If Val(Mid(Control.Name, 6)) > Val(Mid(ControlName, 6)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ' Example: Label3 and Label12 exist, so the numeric comparison keeps Label12 and this
        ' produces Label13.
        ControlName = "Label" & (Val(Mid(ControlName, 6)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            .Type = "Label"
            .text = ControlName
            ' Halving the window size without subtracting the control size puts the control's
            ' top-left corner at the window centre, so the control hangs down and right of it. A
            ' 1000 by 800 window gives (500, 400).
            .x = Me.Width / 2
            .y = Me.Height / 2
            .width = 100
            .height = 25
            .visible = True
            .enabled = True
            .borderStyle = "None"
            ' autoSize is set with the string "True", unlike the Boolean visible and enabled flags
            ' above it.
            .autoSize = "True"
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedColumn = Nothing
            SelectedListViewColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 8-character prefix "checkbox"; digits are read from position 9.
    ''' </summary>
    Private Sub CheckBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckBoxToolStripMenuItem.Click
        Dim ControlName As String = "CheckBox0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 8).ToLower = "checkbox" And IsNumeric(Mid(Control.Name, 9)) Then
                    If Val(Mid(Control.Name, 9)) > Val(Mid(ControlName, 9)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "CheckBox" & (Val(Mid(ControlName, 9)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            .text = ControlName
            .Type = "CheckBox"
            .x = Me.Width / 2
            .y = Me.Height / 2
            .width = 100
            .height = 25
            .visible = True
            .enabled = True
            ' Model first, then redraw, then lookup by name: the same required order as in the
            ' other handlers.
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 12-character prefix "toggleswitch" and digits from position 13.
    ''' </summary>
    Private Sub ToggleSwitchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToggleSwitchToolStripMenuItem.Click
        Dim ControlName As String = "ToggleSwitch0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 12).ToLower = "toggleswitch" And IsNumeric(Mid(Control.Name, 13)) Then
                    If Val(Mid(Control.Name, 13)) > Val(Mid(ControlName, 13)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "ToggleSwitch" & (Val(Mid(ControlName, 13)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            .text = ControlName
            .Type = "ToggleSwitch"
            .x = Me.Width / 2
            .y = Me.Height / 2
            ' The 35 by 20 default is much smaller than the 100 by 25 used by the other small
            ' controls.
            .width = 35
            .height = 20
            .visible = True
            .enabled = True
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 8-character prefix "treeview".
    ''' </summary>
    Private Sub TreeViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TreeViewToolStripMenuItem.Click
        Dim ControlName As String = "TreeView0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 8).ToLower = "treeview" And IsNumeric(Mid(Control.Name, 9)) Then
                    If Val(Mid(Control.Name, 9)) > Val(Mid(ControlName, 9)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "TreeView" & (Val(Mid(ControlName, 9)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            .text = ControlName
            .Type = "TreeView"
            .x = Me.Width / 2
            .y = Me.Height / 2
            ' At 400 by 600 with its corner at the window centre, the tree view extends well past
            ' the lower right. In an 800-high window it reaches y = 1000.
            .width = 400
            .height = 600
            .visible = True
            .enabled = True
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 7-character prefix "textbox"; digits are read from position 8.
    ''' </summary>
    Private Sub TextBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextBoxToolStripMenuItem.Click
        Dim ControlName As String = "TextBox0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 7).ToLower = "textbox" And IsNumeric(Mid(Control.Name, 8)) Then
                    If Val(Mid(Control.Name, 8)) > Val(Mid(ControlName, 8)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "TextBox" & (Val(Mid(ControlName, 8)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            ' The text box starts empty rather than showing its own name as labels and buttons do.
            .text = ""
            .Type = "TextBox"
            .x = Me.Width / 2
            .y = Me.Height / 2
            .width = 100
            .height = 25
            .visible = True
            .enabled = True
            ' multiLine is stored explicitly as False, so the model holds a single-line box from
            ' the start.
            .multiLine = False
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 11-character prefix "radiobutton"; digits are read from position 12.
    ''' </summary>
    Private Sub RadioButtonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RadioButtonToolStripMenuItem.Click
        Dim ControlName As String = "RadioButton0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 11).ToLower = "radiobutton" And IsNumeric(Mid(Control.Name, 12)) Then
                    If Val(Mid(Control.Name, 12)) > Val(Mid(ControlName, 12)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "RadioButton" & (Val(Mid(ControlName, 12)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            ' The name doubles as the visible caption until the user edits it in the properties
            ' view.
            .text = ControlName
            .Type = "RadioButton"
            .x = Me.Width / 2
            .y = Me.Height / 2
            .width = 100
            .height = 25
            .visible = True
            .enabled = True
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 10-character prefix "searchlist"; digits are read from position 11.
    ''' </summary>
    Private Sub SearchListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchListToolStripMenuItem.Click
        Dim ControlName As String = "SearchList0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 10).ToLower = "searchlist" And IsNumeric(Mid(Control.Name, 11)) Then
                    If Val(Mid(Control.Name, 11)) > Val(Mid(ControlName, 11)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "SearchList" & (Val(Mid(ControlName, 11)) + 1).ToString


        Dim C As New FormControl
        With C
            ' No text is assigned here, so text keeps whatever value a new FormControl starts
            ' with.
            .Name = ControlName
            .Type = "SearchList"
            .x = Me.Width / 2
            .y = Me.Height / 2
            .width = 300
            .height = 400
            .visible = True
            .enabled = True
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 8-character prefix "combobox"; like the search list, it sets no text.
    ''' </summary>
    Private Sub ComboBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ComboBoxToolStripMenuItem.Click
        Dim ControlName As String = "ComboBox0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 8).ToLower = "combobox" And IsNumeric(Mid(Control.Name, 9)) Then
                    If Val(Mid(Control.Name, 9)) > Val(Mid(ControlName, 9)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "ComboBox" & (Val(Mid(ControlName, 9)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            .Type = "ComboBox"
            .x = Me.Width / 2
            .y = Me.Height / 2
            .width = 100
            .height = 25
            .visible = True
            .enabled = True
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 6-character prefix "button". Names such as "ButtonOk" fail IsNumeric
    ''' and never affect the numbering.
    ''' </summary>
    Private Sub ButtonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ButtonToolStripMenuItem.Click
        Dim ControlName As String = "Button0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 6).ToLower = "button" And IsNumeric(Mid(Control.Name, 7)) Then
                    If Val(Mid(Control.Name, 7)) > Val(Mid(ControlName, 7)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "Button" & (Val(Mid(ControlName, 7)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            .text = ControlName
            .Type = "Button"
            .x = Me.Width / 2
            .y = Me.Height / 2
            .width = 100
            .height = 25
            .visible = True
            .enabled = True
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With

    End Sub
    ''' <summary>
    ''' Same scheme with the 14-character prefix "datetimepicker"; digits are read from position 15.
    ''' </summary>
    Private Sub DateTimePickerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateTimePickerToolStripMenuItem.Click
        Dim ControlName As String = "DateTimePicker0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 14).ToLower = "datetimepicker" And IsNumeric(Mid(Control.Name, 15)) Then
                    If Val(Mid(Control.Name, 15)) > Val(Mid(ControlName, 15)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "DateTimePicker" & (Val(Mid(ControlName, 15)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            ' Text starts empty, and the width of 250 is wider than the 100 used by the other
            ' single-line controls.
            .text = ""
            .Type = "DateTimePicker"
            .x = Me.Width / 2
            .y = Me.Height / 2
            .width = 250
            .height = 25
            .visible = True
            .enabled = True
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 8-character prefix "groupbox". Like the ListView, the 300 by 300 box is
    ''' centred on the window.
    ''' </summary>
    Private Sub GroupBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GroupBoxToolStripMenuItem.Click
        Dim ControlName As String = "GroupBox0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 8).ToLower = "groupbox" And IsNumeric(Mid(Control.Name, 9)) Then
                    If Val(Mid(Control.Name, 9)) > Val(Mid(ControlName, 9)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If

        ControlName = "GroupBox" & (Val(Mid(ControlName, 9)) + 1).ToString


        Dim C As New FormControl
        With C
            .Name = ControlName
            .Type = "GroupBox"
            .text = ControlName
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 300
            .height = 300
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            ' The background colour is stored as a hex string in the model, here white.
            .backgroundColor = "#FFFFFF"
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
    ''' <summary>
    ''' Same scheme with the 10-character prefix "tabcontrol"; the box is placed and styled like the
    ''' group box.
    ''' </summary>
    Private Sub TabControlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabControlToolStripMenuItem.Click
        Dim ControlName As String = "TabControl0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                If Mid(Control.Name, 1, 10).ToLower = "tabcontrol" And IsNumeric(Mid(Control.Name, 11)) Then
                    If Val(Mid(Control.Name, 11)) > Val(Mid(ControlName, 11)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If
        ControlName = "TabControl" & (Val(Mid(ControlName, 11)) + 1).ToString
        Dim C As New FormControl
        With C
            .Name = ControlName
            .Type = "TabControl"
            .text = ControlName
            .x = (Me.Width - 300) / 2
            .y = (Me.Height - 300) / 2
            .width = 300
            .height = 300
            .visible = True
            .enabled = True
            .borderStyle = "FixedSingle"
            .backgroundColor = "#FFFFFF"
            Form.formControls.Add(C)
            DrawForm(Nothing)
            SelectedControl = Me.Controls(ControlName)
            SelectedControl.BringToFront()
            SelectedListViewColumn = Nothing
            SelectedColumn = Nothing
            ' By now SelectedControl is the new tab control, so the TabPage handler picks it as
            ' the container and adds the first page. That handler also opens the properties view,
            ' which is why it is not called here.
            TabPageToolStripMenuItem_Click(Me, e)
        End With
    End Sub
    ''' <summary>
    ''' Adds a page to a tab control. The container is the selected control when it is a TabControl;
    ''' otherwise it is the container recorded in the selected control's InControl entry.
    ''' </summary>
    Private Sub TabPageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabPageToolStripMenuItem.Click
        Dim ControlName As String = "TabPage0"
        Dim Form = GetModelForm(SelectedForm)
        If Form Is Nothing Then Exit Sub
        Dim InControl As Control
        ' GetModel reads the "Type" entry of the selected control's model by name, so the decision
        ' follows the model rather than the on-screen control's class.
        If GetModel(SelectedForm, SelectedControl.Name, "Type") = "TabControl" Then
            InControl = SelectedControl
        Else
            ' When a tab page or another control inside a tab control is selected, its InControl
            ' entry names the tab control, so the new page becomes a sibling of the selected one.
            InControl = Me.Controls(GetModel(SelectedForm, SelectedControl.Name, "InControl"))
        End If
        ' No page is added when the container lookup finds no control on this window.
        If InControl Is Nothing Then Exit Sub
        If Form.formControls IsNot Nothing Then
            For Each Control As Class1.FormControl In Form.formControls
                ' Page names are counted across the whole form, not per tab control. If
                ' TabControl1 holds TabPage1 and TabPage2, the first page of a new TabControl2 is
                ' TabPage3.
                If Mid(Control.Name, 1, 7).ToLower = "tabpage" And IsNumeric(Mid(Control.Name, 8)) Then
                    If Val(Mid(Control.Name, 8)) > Val(Mid(ControlName, 8)) Then
                        ControlName = Control.Name
                    End If
                End If
            Next
        End If
        ControlName = "TabPage" & (Val(Mid(ControlName, 8)) + 1).ToString
        Dim C As New FormControl
        With C
            .Name = ControlName
            .Type = "TabPage"
            .text = ControlName
            ' The page's tab index starts at 0 and is raised below to sit after its sibling pages.
            .tabIndex = 0
            ' CForm is the same model as Form, fetched again for the same SelectedForm.
            Dim CForm As Class1.Form = GetModelForm(SelectedForm)
            For Each FControl As FormControl In CForm.formControls
                If FControl.inControl = InControl.Name Then
                    ' Because of >=, the result is one above the highest tabIndex among controls
                    ' in the same container, whatever the iteration order. Siblings with 0 and 2
                    ' give 0>=0 then 1, then 2>=1 then 3. A first page in an empty tab control
                    ' keeps 0.
                    If FControl.tabIndex >= .tabIndex Then
                        .tabIndex = FControl.tabIndex + 1
                    End If
                End If
            Next
            ' inControl is set before the control enters the model, so DrawForm places the page
            ' inside its tab control.
            .inControl = InControl.Name
            Form.formControls.Add(C)
            DrawForm(Nothing)
            ' Tab pages are children of their tab control rather than of the form, and DrawForm
            ' has replaced that control, so the drawn page is looked up through its container.
            SelectedControl = GetControl(ControlName)
            ' Column selections are cleared here too, so the properties view that follows shows
            ' the new page rather than a stale column.
            SelectedColumn = Nothing
            SelectedListViewColumn = Nothing
            ' The sender is passed on, which is Me when this handler is reached from TabControl
            ' creation.
            PropertiesToolStripMenuItem_Click(sender, e)
        End With
    End Sub
#End Region

End Class
