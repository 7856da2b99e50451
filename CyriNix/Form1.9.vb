Imports System.IO
Imports System.Net
Imports Guna.UI2.WinForms
Imports Microsoft.Web.WebView2.WinForms
Imports SharedClass.Class1
Imports uPLibrary.Networking.M2Mqtt

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the screen for SelectedForm into LastActiveForm; the caller sets SelectedForm first,
    ''' and all results are side effects on the window and on the shared fields. QueryString, when
    ''' given, is a list of name(value) items joined by "&amp;" that are handed to FillScreen only
    ''' after every control exists. If no model matches SelectedForm, the old controls stay where
    ''' they are, nothing new is drawn, and in run mode the OnLoad lookup is still attempted.
    ''' </summary>
    Sub DrawForm(Optional QueryString As String = Nothing)
        ' The timer is stopped before the clients are disconnected and the lists emptied, so it
        ' does not tick while they are being rebuilt; it is switched on again only when run mode
        ' creates a new MQTT client further down.
        MQTTConnectTimer.Enabled = False
        'close mqtt connections
        If MQTTClients.Count > 0 Then
            ' Each client created by the previous draw is disconnected before its reference is
            ' dropped from the list.
            For Each c As MqttClient In MQTTClients
                c.Disconnect()
            Next
        End If
        If MQTTClients IsNot Nothing Then
            ' The two lists are cleared together because they are kept parallel: the name at
            ' position i in MQTTClientIds belongs to the model control whose client sits at
            ' position i in MQTTClients.
            MQTTClients.Clear()
            MQTTClientIds.Clear()
        End If
        ' Scanner handling is switched off at the start of every redraw, and only a Scanner entry
        ' drawn in run mode turns KeyPreview and HandleScanning back on, so a form without a
        ' scanner does not inherit them from the form drawn before it.
        KeyPreview = False
        HandleScanning = False
        ' Looks up the model of the form named by SelectedForm. Frm is Nothing when no model
        ' matches, and every later step that reads formControls checks for that first.
        Dim Frm As Form = GetModelForm(SelectedForm)
        If Frm IsNot Nothing Then
            ' The window's Tag records the name of the model it now shows.
            LastActiveForm.Tag = SelectedForm
            'Destroy previous form.
            If PreviousSelectedForm IsNot Nothing Then
                If PreviousSelectedForm.formControls IsNot Nothing Then
                    ' Only controls named in the previous model are removed; other controls on
                    ' LastActiveForm are left alone. The name lookup searches the window's direct
                    ' children, and a control nested in a panel or tab page goes with its parent,
                    ' because disposing a container disposes the controls inside it. Once a name
                    ' has been removed the lookup returns Nothing, so later rounds of the outer
                    ' loop find nothing left to remove for it.
                    For ControlIndex As Integer = LastActiveForm.Controls.Count - 1 To 0 Step -1
                        For Each CurrentControl As FormControl In PreviousSelectedForm.formControls
                            Dim oldControl As Control = LastActiveForm.Controls(CurrentControl.Name)
                            If oldControl IsNot Nothing Then
                                LastActiveForm.Controls.Remove(oldControl)
                                ' Dispose frees the control's window handle and, for a container,
                                ' the children inside it, so each redraw does not keep the
                                ' previous form's controls alive.
                                oldControl.Dispose()
                            End If
                        Next
                    Next
                End If
            End If
            'setup the new form
            If LastActiveForm.Text <> Frm.name Then
                ' Position and size are read from the model only when the window switches to a
                ' form with a different name; redrawing the form it already shows keeps wherever
                ' the window has been moved or resized to.
                LastActiveForm.Text = Frm.name
                ' Left and Top must both be numeric or the window stays where it is; a model with
                ' Left "120" and an empty Top moves nothing. The text values are converted to
                ' Integer implicitly when assigned to the Point fields.
                If IsNumeric(GetModel(SelectedForm, "Left")) And IsNumeric(GetModel(SelectedForm, "Top")) Then
                    Dim p As Point : p.X = GetModel(SelectedForm, "Left") : p.Y = GetModel(SelectedForm, "Top")
                    LastActiveForm.Location = p
                End If
                ' Width 800 and Height 600 give a window of 800 by 600 pixels; if either value is
                ' missing or not numeric the size is left unchanged.
                If IsNumeric(GetModel(SelectedForm, "Width")) And IsNumeric(GetModel(SelectedForm, "Height")) Then
                    Dim p As Size : p.Width = GetModel(SelectedForm, "Width") : p.Height = GetModel(SelectedForm, "Height")
                    LastActiveForm.Size = p
                End If
            End If
        End If
        If Frm IsNot Nothing Then
            ' Remembered so the next call can find and remove exactly the controls this call
            ' draws.
            PreviousSelectedForm = Frm
            If Frm.formControls IsNot Nothing Then
                'Now add new form. we add objects in three goes.
                'Pass 1 working out tabcontrols and tabpages so we can populate them
                'Pass 2 Containers. a special case of (usually) panels, groupboxes that lets you hold other objects
                'Pass 3 General controls
                'Draw Tabcontrols
                For Each FC In Frm.formControls
                    ' Pass 1 draws only TabControl entries; every other type falls through this
                    ' Select untouched and is handled by a later pass. Tab controls are always
                    ' added directly to the window, whatever their inControl says, so they can
                    ' hold pages and controls drawn later.
                    Select Case FC.type
                        Case "TabControl" : Dim NewObject As New Guna2TabControl
                            NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height) : NewObject.Location = New Point(FC.x, FC.y) : NewObject.TabMenuOrientation = TabMenuOrientation.HorizontalTop
                            'work out tabs
                            Dim NumberOfTabs As Integer = 0
                            For Each clc In Frm.formControls
                                ' Counts the TabPage entries whose inControl names this tab
                                ' control, so the tab buttons can share its width. For a tab
                                ' control 410 pixels wide with 4 pages each button is (410 - 10) /
                                ' 4 = 100 pixels wide and 40 high; with no pages the buttons
                                ' default to 200 by 40.
                                If clc.type = "TabPage" And clc.inControl = FC.name Then NumberOfTabs = NumberOfTabs + 1
                            Next
                            'calulare width of tabs
                            If NumberOfTabs = 0 Then NewObject.TabButtonSize = New Size(200, 40) Else NewObject.TabButtonSize = New Size((NewObject.Width - 10) / NumberOfTabs, 40)
                            ' In design mode every control is shown, so hidden ones can still be
                            ' seen and selected; in run mode the model's visible flag decides. The
                            ' same rule recurs for every type below.
                            If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible

                            ' Style flags are combined by addition. Each style is a separate bit
                            ' (Bold 1, Italic 2, Underline 4, Strikeout 8), so adding them gives
                            ' the same value as a bitwise Or: bold plus italic gives 3.
                            Dim FontStyle As FontStyle
                            FontStyle = System.Drawing.FontStyle.Regular
                            If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                            If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                            If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                            If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                            ' The font size is raised to at least 8.5 points, so a model size of 0
                            ' or 6 draws at 8.5 while a size of 12 stays 12. The same font recipe
                            ' is repeated for most control types below.
                            NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

                            ' The first tab starts selected; a TabPage drawn in pass 3 can move
                            ' the selection to the page the model stores as selectedTab.
                            NewObject.SelectedIndex = 0
                            ' Colours are read as HTML colour text, such as "#FF0000" or a colour
                            ' name. An empty or Nothing value is not greater than "" in a VB
                            ' string comparison, so it keeps the control's default colour; text
                            ' that ColorTranslator cannot read throws.
                            If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                            If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)
                            ' ContextMenuStrip1 is attached only in design mode; at run time the
                            ' control gets no context menu. Every type below follows the same rule
                            ' unless noted.
                            If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing

                            ' Every drawn control routes its events to the same shared Object_
                            ' handlers, which receive the control as the sender; the tab control
                            ' also reports tab changes through Object_SelectedIndexChanged.
                            AddHandler NewObject.Click, AddressOf Object_Click
                            AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                            AddHandler NewObject.SelectedIndexChanged, AddressOf Object_SelectedIndexChanged
                            AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                            AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                            AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                            LastActiveForm.Controls.Add(NewObject)
                    End Select
                Next
            End If
        End If
        'now add containers
        If Frm IsNot Nothing AndAlso Frm.formControls IsNot Nothing Then
            For Each FC In Frm.formControls
                Select Case FC.type
                    ' Pass 2 draws flow layout panels. They are always added directly to the
                    ' window, so they can hold controls from later passes but cannot themselves
                    ' sit inside a panel or tab page.
                    Case "FlowlayoutPanel" : Dim NewObject As New FlowLayoutPanel
                        NewObject.Name = FC.name : NewObject.Text = FC.text : NewObject.Size = New Size(FC.width, FC.height) : NewObject.Location = New Point(FC.x, FC.y)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                        ' The border is set only for the three named values; any other text leaves
                        ' the control's default border.
                        Select Case FC.borderStyle
                            Case "None" : NewObject.BorderStyle = BorderStyle.None
                            Case "FixedSingle" : NewObject.BorderStyle = BorderStyle.FixedSingle
                            Case "Fixed3D" : NewObject.BorderStyle = BorderStyle.Fixed3D
                        End Select
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)
                        ' Children are stacked top to bottom in a single column without wrapping,
                        ' and a scroll bar appears when they overflow; the padding keeps them 8
                        ' pixels off each edge.
                        NewObject.FlowDirection = FlowDirection.TopDown : NewObject.WrapContents = False : NewObject.AutoScroll = True
                        NewObject.Padding = New Padding(8, 8, 8, 8)
                        ' AllowDrop together with the DragDrop, DragEnter and DragOver handlers
                        ' attached below lets items be dropped onto the container.
                        NewObject.AllowDrop = True : NewObject.TabStop = True
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing
                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        AddHandler NewObject.DragDrop, AddressOf Object_DragDrop
                        AddHandler NewObject.DragEnter, AddressOf Form1_DragEnter
                        AddHandler NewObject.DragOver, AddressOf Form1_DragOver
                        LastActiveForm.Controls.Add(NewObject)
                End Select
            Next
        End If
        If Frm IsNot Nothing AndAlso Frm.formControls IsNot Nothing Then
            For Each FC In Frm.formControls
                Select Case FC.type
                    ' Pass 3 draws panels, group boxes and tab pages after tab controls and flow
                    ' panels, so any of them can be placed inside one of those. A container nested
                    ' in another Panel or GroupBox relies on that parent appearing earlier in
                    ' formControls, because GetControl looks the parent up by name at the moment
                    ' the child is added.
                    Case "Panel" : Dim NewObject As New Panel
                        NewObject.Name = FC.name : NewObject.Text = FC.text : NewObject.Size = New Size(FC.width, FC.height) : NewObject.Location = New Point(FC.x, FC.y)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                        Select Case FC.borderStyle
                            Case "None" : NewObject.BorderStyle = BorderStyle.None
                            Case "FixedSingle" : NewObject.BorderStyle = BorderStyle.FixedSingle
                            Case "Fixed3D" : NewObject.BorderStyle = BorderStyle.Fixed3D
                        End Select
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

                        NewObject.AllowDrop = True : NewObject.TabStop = True
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing
                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        AddHandler NewObject.DragDrop, AddressOf Object_DragDrop
                        AddHandler NewObject.DragEnter, AddressOf Form1_DragEnter
                        AddHandler NewObject.DragOver, AddressOf Form1_DragOver
                        AddHandler NewObject.DragEnter, AddressOf Form1_DragEnter
                        'populate if it isnt in another control
                        If FC.inControl = "" Then
                            ' An empty inControl places the control on the window itself;
                            ' otherwise GetControl must return the named container, whose Controls
                            ' collection receives it, and the location then counts from that
                            ' container's client area. Every type in pass 4 repeats this
                            ' placement.
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    ' Group boxes follow the same placement rules as panels, showing the model
                    ' text as their caption, but take no border-style setting.
                    Case "GroupBox" : Dim NewObject As New GroupBox
                        NewObject.Name = FC.name : NewObject.Text = FC.text : NewObject.Size = New Size(FC.width, FC.height)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)
                        NewObject.AllowDrop = True : NewObject.TabStop = True
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        AddHandler NewObject.DragDrop, AddressOf Object_DragDrop
                        AddHandler NewObject.DragEnter, AddressOf Form1_DragEnter
                        AddHandler NewObject.DragOver, AddressOf Form1_DragOver
                        'populate if it isnt in another control
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    Case "TabPage"
                        ' A TabPage entry must name a tab control from pass 1 in inControl. TC
                        ' keeps a typed reference to that tab control so the model's selected tab
                        ' can be applied once the page has been added.
                        Dim TC As Guna2TabControl : TC = GetControl(FC.inControl, Nothing)
                        Dim NewObject As New TabPage
                        NewObject.Location = New Point(4, 22) : NewObject.Name = FC.name : NewObject.Padding = New Padding(3)
                        ' The page is sized from the parent tab control's Width and Height in the
                        ' model, less 8 and 23 pixels: a tab control of 400 by 300 gives a page of
                        ' 392 by 277. Val turns a missing or non-numeric value into 0.
                        NewObject.Size = New Size(Val(GetModel(SelectedForm, FC.inControl, "Width")) - 8, Val(GetModel(SelectedForm, FC.inControl, "Height")) - 23) : NewObject.TabIndex = FC.tabIndex : NewObject.Text = FC.text
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                        ' The page paints its background in the current visual style's colour.
                        NewObject.UseVisualStyleBackColor = True
                        Select Case FC.borderStyle
                            Case "None" : NewObject.BorderStyle = BorderStyle.None
                            Case "FixedSingle" : NewObject.BorderStyle = BorderStyle.FixedSingle
                            Case "Fixed3D" : NewObject.BorderStyle = BorderStyle.Fixed3D
                        End Select
                        NewObject.AllowDrop = True : NewObject.TabStop = True

                        Dim FontStyle As FontStyle : FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing
                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        AddHandler NewObject.DragDrop, AddressOf Object_DragDrop
                        AddHandler NewObject.DragEnter, AddressOf Form1_DragEnter
                        AddHandler NewObject.DragOver, AddressOf Form1_DragOver
                        ' Adding the page to the tab control named by inControl makes it one of
                        ' that control's tabs, in the order the entries appear in formControls.
                        GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        'set active tab
                        If TC IsNot Nothing And GetModelControl(SelectedForm, TC.Name).selectedTab IsNot Nothing Then
                            ' The page becomes the selected tab when its name equals the
                            ' selectedTab stored in the model for its tab control; with no
                            ' selectedTab stored, the first tab chosen in pass 1 stays selected.
                            If NewObject.Name = GetModelControl(SelectedForm, TC.Name).selectedTab Then TC.SelectedTab = NewObject
                        End If
                End Select
            Next
        End If
        'Now add all other controls
        If Frm IsNot Nothing AndAlso Frm.formControls IsNot Nothing Then
            ' Pass 4 draws every remaining listed type, and any entry may name a container from
            ' the earlier passes in inControl. Types handled by earlier passes fall through this
            ' Select, and a type that no pass lists draws nothing at all.
            For Each FC In Frm.formControls
                Select Case FC.type
                    ' Buttons show the model text and take their tab position from the model's
                    ' tabIndex.
                    Case "Button" : Dim NewObject As New Guna2Button
                        NewObject.Text = FC.text : NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height)
                        ' Design mode forces both Visible and Enabled on, so a disabled button
                        ' still receives clicks; run mode copies both flags from the model.
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True : NewObject.Enabled = True Else NewObject.Visible = FC.visible : NewObject.Enabled = FC.enabled
                        NewObject.TabIndex = FC.tabIndex
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)
                        ' A missing or unknown textAlign centres the text on a button, whereas
                        ' labels below default to MiddleLeft.
                        Select Case FC.textAlign
                            Case "TopLeft" : NewObject.TextAlign = ContentAlignment.TopLeft
                            Case "TopCenter" : NewObject.TextAlign = ContentAlignment.TopCenter
                            Case "TopRight" : NewObject.TextAlign = ContentAlignment.TopRight
                            Case "MiddleLeft" : NewObject.TextAlign = ContentAlignment.MiddleLeft
                            Case "MiddleCenter" : NewObject.TextAlign = ContentAlignment.MiddleCenter
                            Case "MiddleRight" : NewObject.TextAlign = ContentAlignment.MiddleRight
                            Case "BottomLeft" : NewObject.TextAlign = ContentAlignment.BottomLeft
                            Case "BottomCenter" : NewObject.TextAlign = ContentAlignment.BottomCenter
                            Case "BottomRight" : NewObject.TextAlign = ContentAlignment.BottomRight
                            Case Else : NewObject.TextAlign = ContentAlignment.MiddleCenter

                        End Select
                        Dim FontStyle As FontStyle : FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

                        If DesignModeToolStripMenuItem.Checked = True Then
                            NewObject.ContextMenuStrip = ContextMenuStrip1
                        Else
                            NewObject.ContextMenuStrip = Nothing
                            ' Animation, a 5-pixel corner radius and an enabled shadow offset 5
                            ' pixels to the right and bottom are applied in run mode only, which
                            ' keeps buttons plain in design mode.
                            NewObject.Animated = True : NewObject.BorderRadius = 5
                            NewObject.ShadowDecoration.Shadow = New Padding(0, 0, 5, 5) : NewObject.ShadowDecoration.Color = Color.Black : NewObject.ShadowDecoration.Enabled = True
                        End If

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        ' Buttons also report LostFocus through the shared handler, which the
                        ' containers above do not.
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        'populate if it isnt in another control
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    ' Text boxes start with the model text as their value and get
                    ' TextBoxContextMenuStrip instead of no menu at run time.
                    Case "TextBox" : Dim NewObject As New Guna2TextBox
                        NewObject.Name = FC.name : NewObject.Text = FC.text : NewObject.Size = New Size(FC.width, FC.height)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Enabled = True : NewObject.Visible = True Else NewObject.Enabled = FC.enabled : NewObject.Visible = FC.visible
                        NewObject.Animated = False
                        ' A read-only box is also taken out of the tab order, so pressing Tab
                        ' skips it.
                        NewObject.ReadOnly = FC.readOnly : NewObject.TabStop = Not FC.readOnly : NewObject.TabIndex = FC.tabIndex
                        ' multiLine is compared with the text "True": only that value turns
                        ' Multiline on, and anything else, including an empty value, leaves a
                        ' single line.
                        If FC.multiLine = "True" Then NewObject.Multiline = True Else NewObject.Multiline = False

                        If FC.backgroundColor > "" Then NewObject.FillColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        ' Read-only takes precedence over the model colour: the fill is reset to
                        ' the box's disabled fill, so a read-only box looks disabled even when
                        ' backgroundColor is set.
                        If NewObject.ReadOnly = True Then NewObject.FillColor = NewObject.DisabledState.FillColor
                        ' An empty foreColor gives black text here, while most other types keep
                        ' the control's default colour.
                        If FC.foreColor = "" Then NewObject.ForeColor = Color.Black Else NewObject.ForeColor = System.Drawing.ColorTranslator.FromHtml(FC.foreColor)

                        ' Only Left, Center and Right are understood; any other value, including
                        ' the ContentAlignment names used by buttons and labels, aligns left.
                        Select Case FC.textAlign
                            Case "Left" : NewObject.TextAlign = HorizontalAlignment.Left
                            Case "Center" : NewObject.TextAlign = HorizontalAlignment.Center
                            Case "Right" : NewObject.TextAlign = HorizontalAlignment.Right
                            Case Else : NewObject.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
                        End Select
                        ' A maxLength of 0 or less leaves the control's default limit in place.
                        If FC.maxLength > 0 Then NewObject.MaxLength = FC.maxLength
                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        If DesignModeToolStripMenuItem.Checked = True Then
                            NewObject.ContextMenuStrip = ContextMenuStrip1
                        Else
                            NewObject.ContextMenuStrip = TextBoxContextMenuStrip
                            NewObject.BorderRadius = 5
                            ' Rounded corners are applied at run time; the shadow is configured
                            ' but left disabled for text boxes.
                            NewObject.ShadowDecoration.Shadow = New Padding(0, 0, 5, 5) : NewObject.ShadowDecoration.Color = Color.Black : NewObject.ShadowDecoration.Enabled = False
                        End If

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        ' A box flagged numeric receives Object_KeyDown_Numeric in place of
                        ' Object_KeyDown, never both.
                        If FC.numeric = True Then AddHandler NewObject.KeyDown, AddressOf Object_KeyDown_Numeric Else AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.TextChanged, AddressOf Object_TextChanged
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        ' A positive searchTextSize adds a KeyUp handler and stores the size in
                        ' the box's Tag; with 0 the box has no KeyUp handler and its Tag stays
                        ' empty.
                        If FC.searchTextSize > 0 Then
                            AddHandler NewObject.KeyUp, AddressOf Object_KeyUp
                            NewObject.Tag = FC.searchTextSize
                        End If
                        'populate if it isnt in another control
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    ' The calendar reports TextChanged and LostFocus through the shared handlers
                    ' in the same way as the input controls.
                    Case "MonthCalendar" : Dim NewObject As New MonthCalendar
                        NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Enabled = True : NewObject.Visible = True Else NewObject.Enabled = FC.enabled : NewObject.Visible = FC.visible
                        NewObject.TabIndex = FC.tabIndex
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing
                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.TextChanged, AddressOf Object_TextChanged
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        'populate if it isnt in another control
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    ' Long and Short show a drop-down calendar, while Time shows an up-down
                    ' spinner; any other format value leaves the picker's default format and
                    ' style.
                    Case "DateTimePicker" : Dim NewObject As New Guna2DateTimePicker
                        NewObject.Name = FC.name
                        Select Case FC.format
                            Case "Long" : NewObject.Format = DateTimePickerFormat.Long : NewObject.ShowUpDown = False
                            Case "Short" : NewObject.Format = DateTimePickerFormat.Short : NewObject.ShowUpDown = False
                            Case "Time" : NewObject.Format = DateTimePickerFormat.Time : NewObject.ShowUpDown = True
                        End Select
                        ' The stored text sets the date and the time of day. Text that is not
                        ' a date leaves the picker's initial value.
                        If IsDate(FC.text) Then NewObject.Value = CDate(FC.text)
                        NewObject.Size = New Size(FC.width, FC.height)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Enabled = True : NewObject.Visible = True Else NewObject.Enabled = FC.enabled : NewObject.Visible = FC.visible
                        NewObject.TabIndex = FC.tabIndex
                        ' With no backgroundColor the fill is set to white rather than left at the
                        ' control default.
                        If FC.backgroundColor > "" Then NewObject.FillColor = ColorTranslator.FromHtml(FC.backgroundColor) Else NewObject.FillColor = Color.White
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        If DesignModeToolStripMenuItem.Checked = True Then
                            NewObject.ContextMenuStrip = ContextMenuStrip1
                        Else
                            NewObject.ContextMenuStrip = Nothing
                            NewObject.BorderRadius = 5
                            NewObject.ShadowDecoration.Shadow = New Padding(0, 0, 5, 5) : NewObject.ShadowDecoration.Color = Color.Black : NewObject.ShadowDecoration.Enabled = False
                        End If

                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.TextChanged, AddressOf Object_TextChanged
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        'populate if it isnt in another control
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    Case "Label" : Dim NewObject As New Label
                        NewObject.Name = FC.name : NewObject.Text = FC.text
                        ' autoSize is compared with the text "False": only that value turns
                        ' AutoSize off, so an empty value leaves the label sizing itself to its
                        ' text rather than to the model's width and height.
                        If FC.autoSize = "False" Then NewObject.AutoSize = False Else NewObject.AutoSize = True
                        NewObject.Size = New Size(FC.width, FC.height)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                        Select Case FC.borderStyle
                            Case "None" : NewObject.BorderStyle = BorderStyle.None
                            Case "FixedSingle" : NewObject.BorderStyle = BorderStyle.FixedSingle
                            Case "Fixed3D" : NewObject.BorderStyle = BorderStyle.Fixed3D
                        End Select
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)
                        Select Case FC.textAlign
                            Case "TopLeft" : NewObject.TextAlign = ContentAlignment.TopLeft
                            Case "TopCenter" : NewObject.TextAlign = ContentAlignment.TopCenter
                            Case "TopRight" : NewObject.TextAlign = ContentAlignment.TopRight
                            Case "MiddleLeft" : NewObject.TextAlign = ContentAlignment.MiddleLeft
                            Case "MiddleCenter" : NewObject.TextAlign = ContentAlignment.MiddleCenter
                            Case "MiddleRight" : NewObject.TextAlign = ContentAlignment.MiddleRight
                            Case "BottomLeft" : NewObject.TextAlign = ContentAlignment.BottomLeft
                            Case "BottomCenter" : NewObject.TextAlign = ContentAlignment.BottomCenter
                            Case "BottomRight" : NewObject.TextAlign = ContentAlignment.BottomRight
                            ' A missing or unknown textAlign aligns label text to the middle left.
                            Case Else : NewObject.TextAlign = ContentAlignment.MiddleLeft
                        End Select

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.TextChanged, AddressOf Object_TextChanged
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        'populate if it isnt in another control
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    Case "ComboBox" : Dim NewObject As New Guna2ComboBox
                        NewObject.Name = FC.name : NewObject.Text = FC.text : NewObject.Size = New Size(FC.width, FC.height)
                        ' The item height is fixed at 19 pixels for every combo box, whatever the
                        ' model holds.
                        NewObject.ItemHeight = 19 : NewObject.TabIndex = FC.tabIndex
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True : NewObject.Enabled = True Else NewObject.Visible = FC.visible : NewObject.Enabled = FC.enabled
                        If FC.backgroundColor > "" Then NewObject.FillColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)
                        ' sort is compared with the text "True", while grid combo columns below
                        ' sort whenever their sort value is non-empty.
                        If FC.sort = "True" Then NewObject.Sorted = True Else NewObject.Sorted = False
                        'add datasource
                        If FC.listDataSource > "" Then
                            ' A non-empty listDataSource is turned into a query by
                            ' BuildSQLFromListDataSource and run through ReturnRecords. Each row
                            ' of the first result table adds the text of its first column as an
                            ' item, so a query returning Red, Green and Blue gives three items in
                            ' that order unless Sorted reorders them. A result with no tables
                            ' shows a message naming the control and its source, and the list
                            ' stays empty.
                            Dim ds As DataSet = ReturnRecords(BuildSQLFromListDataSource(FC.listDataSource, ""))
                            If ds.Tables.Count > 0 Then
                                For Each r As DataRow In ds.Tables(0).Rows
                                    NewObject.Items.Add(r(0).ToString)
                                Next
                            Else
                                ShowMessageBox("The control " & FC.name & " has an invalid listDataSource (" & FC.listDataSource, MsgBoxStyle.OkOnly)
                            End If
                        End If

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

                        If DesignModeToolStripMenuItem.Checked = True Then
                            NewObject.ContextMenuStrip = ContextMenuStrip1
                        Else
                            NewObject.ContextMenuStrip = Nothing
                            NewObject.BorderRadius = 5
                            NewObject.ShadowDecoration.Shadow = New Padding(0, 0, 5, 5) : NewObject.ShadowDecoration.Color = Color.Black : NewObject.ShadowDecoration.Enabled = False
                        End If

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.TextChanged, AddressOf Object_TextChanged
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        ' Combo boxes also report DropDown and SelectedIndexChanged, on top of the
                        ' usual focus, key and mouse handlers.
                        AddHandler NewObject.DropDown, AddressOf Object_DropDown
                        AddHandler NewObject.SelectedIndexChanged, AddressOf Object_SelectedIndexChanged
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    Case "CheckBox" : Dim NewObject As New Guna2CheckBox
                        ' The tick state comes from the model's checked value.
                        NewObject.Name = FC.name : NewObject.Text = FC.text : NewObject.Checked = FC.checked : NewObject.Size = New Size(FC.width, FC.height) : NewObject.TabIndex = FC.tabIndex
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True : NewObject.Enabled = True Else NewObject.Visible = FC.visible : NewObject.Enabled = FC.enabled
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    Case "ToggleSwitch" : Dim NewObject As New Guna2ToggleSwitch
                        ' The toggle switch shows no text and takes no font; its on or off state
                        ' comes from checked.
                        NewObject.Name = FC.name : NewObject.Checked = FC.checked : NewObject.Size = New Size(FC.width, FC.height) : NewObject.TabIndex = FC.tabIndex
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True : NewObject.Enabled = True Else NewObject.Visible = FC.visible : NewObject.Enabled = FC.enabled
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)

                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    Case "RadioButton" : Dim NewObject As New Guna2RadioButton
                        ' Radio buttons placed in the same container act as one group, because
                        ' WinForms groups them by parent, so the model's checked values decide
                        ' which one starts selected.
                        NewObject.Name = FC.name : NewObject.Text = FC.text : NewObject.Checked = FC.checked : NewObject.Size = New Size(FC.width, FC.height) : NewObject.TabIndex = FC.tabIndex
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True : NewObject.Enabled = True Else NewObject.Visible = FC.visible : NewObject.Enabled = FC.enabled
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    ' Pictures are read from a local image folder. A file that is not there yet is
                    ' first downloaded from the /images/framework/ path under webAddress and saved
                    ' under the same name, so later draws read the copy on disk instead of
                    ' downloading again.
                    Case "PictureBox" : Dim NewObject As New PictureBox
                        Dim s As Stream
                        NewObject.Name = FC.name
                        If FC.image > "" Then
                            ' Any failure while downloading or loading is caught and ignored; the
                            ' picture box is then drawn without an image, and the rest of its
                            ' settings below still apply.
                            Try
                                Dim ImageBase As String = Path.GetFullPath("c:\ralmeno\")
                                Dim ImagePath As String = Path.GetFullPath(Path.Combine(ImageBase, FC.image))
                                ' Combining the base with the model's image name and resolving
                                ' both to full paths shows where the name really leads: "logo.png"
                                ' stays under the base folder and is used, while a name that
                                ' climbs out with ".." resolves elsewhere, fails the StartsWith
                                ' test and leaves the picture empty.
                                If ImagePath.StartsWith(ImageBase, StringComparison.OrdinalIgnoreCase) Then
                                    ' Dir returns an empty string when the file does not exist,
                                    ' and only then is it fetched from the web.
                                    If Dir(ImagePath) = "" Then
                                        ' The certificate callback is set on ServicePointManager,
                                        ' so it applies to every later HTTPS request of the
                                        ' process, and it is in place before GetResponse sends
                                        ' this request.
                                        Dim req As WebRequest = WebRequest.Create(webAddress & "/images/framework/" & FC.image) : ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate
                                        Dim r As WebResponse = req.GetResponse
                                        Dim rs As Stream = r.GetResponseStream
                                        Dim br As New BinaryReader(rs)
                                        s = New FileStream(ImagePath, FileMode.OpenOrCreate)
                                        ' The response is copied 1000 bytes at a time. ReadBytes
                                        ' returns an empty array at the end of the stream, whose
                                        ' UBound is -1, which ends the loop; a 2500-byte image is
                                        ' written as 1000, 1000 and 500 bytes.
                                        Dim br2 As New BinaryWriter(s) : Dim aBytes(1000) As Byte : aBytes = br.ReadBytes(1000)
                                        Do While UBound(aBytes) >= 0
                                            br2.Write(aBytes)
                                            aBytes = br.ReadBytes(1000)
                                        Loop
                                        br2.Close()
                                        s.Close()
                                        ' DoEvents lets the window process pending messages after
                                        ' the download, before the image file is read back.
                                        Application.DoEvents()
                                    End If
                                    ' Image.FromFile keeps the file open while the image is in
                                    ' use.
                                    NewObject.Image = Image.FromFile(ImagePath)
                                End If
                            Catch ex As Exception

                            End Try
                        End If

                        NewObject.Size = New Size(FC.width, FC.height) : NewObject.Location = New Point(FC.x, FC.y)
                        Select Case FC.borderStyle
                            Case "None" : NewObject.BorderStyle = BorderStyle.None
                            Case "Fixed3D" : NewObject.BorderStyle = BorderStyle.Fixed3D
                            ' Unlike the other types, an empty or unknown borderStyle gives a
                            ' single-line border here.
                            Case Else : NewObject.BorderStyle = BorderStyle.FixedSingle
                        End Select
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                        ' The image is stretched to fill the box's model width and height,
                        ' whatever its own proportions.
                        NewObject.SizeMode = PictureBoxSizeMode.StretchImage
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    Case "TreeView" : Dim NewObject As New TreeView
                        NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)

                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing

                        ' Tree nodes take their icons from the shared SmallIcons image list, which
                        ' list views below also use.
                        NewObject.ImageList = SmallIcons
                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        AddHandler NewObject.AfterSelect, AddressOf Object_AfterSelect
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If

                    ' A search list receives the whole model entry as ControlModel, and its title
                    ' shows the model text.
                    Case "SearchList" : Dim NewObject As New SearchControl.SearchList
                        NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height)
                        NewObject.ControlModel = FC
                        NewObject.PageSize = 100
                        ' PageSize is 100 unless the model holds a numeric pageSize: "50" gives
                        ' 50, while "abc" or Nothing keeps 100.
                        If FC.pageSize IsNot Nothing Then If IsNumeric(FC.pageSize) Then NewObject.PageSize = FC.pageSize
                        ' The API user, password and GeneralServices URL are copied from this
                        ' window into the search list's own fields.
                        NewObject.APIUser = APIUser : NewObject.APIPassword = APIPassword : NewObject.GeneralServices.Url = GeneralServices.Url
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing
                        NewObject.ControlModel = FC
                        NewObject.Title = FC.text
                        'readd columns
                        NewObject.ListView1.Columns.Clear()
                        ' A zero-width column named "ID" always comes first, so the model's
                        ' columns start at the second position and the first column stays out of
                        ' sight.
                        NewObject.ListView1.Columns.Add("ID", 0) : NewObject.ListView1.Columns(NewObject.ListView1.Columns.Count - 1).Name = "ID"
                        ' Columns are added in order of columnIndex, starting at 0; each round
                        ' adds every model column with the current index, and the loop stops at
                        ' the first index that has none. With indexes 0, 1 and 3, columns 0 and 1
                        ' are added and 3 never is, because no column has index 2. Two columns
                        ' sharing an index are both added, in list order.
                        Dim index As Integer = -1
                        Do
                            index = index + 1 : Dim found As Boolean = False
                            For Each Col As controlColumns In FC.controlColumns
                                If Col.columnIndex = index Then
                                    NewObject.ListView1.Columns.Add(Col.Text, Col.Width) : NewObject.ListView1.Columns(NewObject.ListView1.Columns.Count - 1).Name = Col.Name : found = True
                                End If
                            Next
                            If found = False Then Exit Do
                        Loop
                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        AddHandler NewObject.SelectedIndexChanged, AddressOf Object_SelectedIndexChanged
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    Case "VerticalBarChart" : Dim NewObject As New Chart.UserControl1
                        ' The chart gets its title font as separate flags and a size rather than
                        ' as a Font, and its title colours as the raw colour text from the model.
                        NewObject.Name = FC.name : NewObject.ChartTitle.Text = FC.text : NewObject.Size = New Size(FC.width, FC.height)
                        'breakdown font style.
                        NewObject.TitleFontBold = FC.fontBold
                        NewObject.TitleFontUnderline = FC.fontUnderline
                        NewObject.TitleFontItalic = FC.fontItalic
                        NewObject.TitleFontStrikethrough = FC.fontStrikethrough
                        ' fontSize is passed as stored, without the 8.5-point minimum applied to
                        ' the other controls.
                        NewObject.TitleFontSize = FC.fontSize

                        NewObject.TitleBackColor = FC.backgroundColor : NewObject.TitleForeColor = FC.foreColor
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                    ' In design mode a gray bordered panel stands in for the browser so it can be
                    ' seen and selected like other controls; the WebView2 itself is created only
                    ' in run mode.
                    Case "WebBrowser"
                        If DesignModeToolStripMenuItem.Checked = True Then
                            Dim NewObject As New Panel
                            NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height) : NewObject.BorderStyle = BorderStyle.FixedSingle
                            NewObject.BackColor = Color.Gray : NewObject.Visible = True : NewObject.ContextMenuStrip = ContextMenuStrip1

                            AddHandler NewObject.Click, AddressOf Object_Click
                            AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                            AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                            AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                            AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                            AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                            If FC.inControl = "" Then
                                NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                            Else ' populate panel by matching name
                                NewObject.Location = New Point(FC.x, FC.y)
                                GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                            End If
                        Else
                            Dim NewObject As New WebView2
                            NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height) : NewObject.Location = New Point(FC.x, FC.y)
                            ' A URL that is not Nothing becomes the browser's Source; text that is
                            ' not an absolute URI makes the Uri constructor throw. The WebView2
                            ' gets none of the shared event handlers.
                            If FC.URL IsNot Nothing Then NewObject.Source = New Uri(FC.URL)
                            If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                            If FC.inControl = "" Then
                                NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                            Else ' populate panel by matching name
                                NewObject.Location = New Point(FC.x, FC.y)
                                GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                            End If
                        End If
                    ' HTML editors follow the browser pattern: a gray placeholder panel in design
                    ' mode, and in run mode the editor control with no shared handlers attached.
                    Case "HTMLEditor"
                        If DesignModeToolStripMenuItem.Checked = True Then
                            Dim NewObject As New Panel
                            NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height) : NewObject.BorderStyle = BorderStyle.FixedSingle
                            NewObject.BackColor = Color.Gray : NewObject.Visible = True : NewObject.ContextMenuStrip = ContextMenuStrip1

                            AddHandler NewObject.Click, AddressOf Object_Click
                            AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                            AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                            AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                            AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                            AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                            If FC.inControl = "" Then
                                NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                            Else ' populate panel by matching name
                                NewObject.Location = New Point(FC.x, FC.y)
                                GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                            End If
                        Else
                            Dim NewObject As New HTMLEditor.UserControl1
                            NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height) : NewObject.Location = New Point(FC.x, FC.y)

                            If DesignModeToolStripMenuItem.Checked = True Then NewObject.Visible = True Else NewObject.Visible = FC.visible
                            If FC.inControl = "" Then
                                NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                            Else ' populate panel by matching name
                                NewObject.Location = New Point(FC.x, FC.y)
                                GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                            End If
                        End If
                    Case "MQTTClient"
                        'we need a preview panel so it can be dragged and dropped
                        If DesignModeToolStripMenuItem.Checked = True Then
                            Dim NewObject As New Panel
                            NewObject.Name = FC.name : NewObject.Size = New Size(32, 32) : NewObject.BorderStyle = BorderStyle.FixedSingle
                            NewObject.BackColor = Color.Gray : NewObject.Visible = True : NewObject.ContextMenuStrip = ContextMenuStrip1
                            NewObject.BackgroundImage = ControlIconImageList.Images(0)
                            AddHandler NewObject.Click, AddressOf Object_Click
                            AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                            AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                            AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                            AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                            If FC.inControl = "" Then
                                NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                            Else ' populate panel by matching name
                                NewObject.Location = New Point(FC.x, FC.y)
                                GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                            End If
                        Else
                            ' In run mode no control is drawn: a client is created for the model's
                            ' server, its message handler is attached, and it is stored with the
                            ' control's name at matching positions in MQTTClients and
                            ' MQTTClientIds. The client is not connected here; MQTTConnectTimer is
                            ' switched on instead.
                            Dim NewClient As New uPLibrary.Networking.M2Mqtt.MqttClient(FC.server)
                            AddHandler NewClient.MqttMsgPublishReceived, AddressOf MQTTClient_MqttMsgPublishReceived
                            MQTTClients.Add(NewClient)
                            MQTTClientIds.Add(FC.name)
                            MQTTConnectTimer.Enabled = True
                        End If
                    Case "Scanner"
                        If DesignModeToolStripMenuItem.Checked = True Then
                            Dim NewObject As New Panel
                            NewObject.Name = FC.name : NewObject.Size = New Size(32, 32) : NewObject.BorderStyle = BorderStyle.FixedSingle
                            NewObject.BackColor = Color.Gray : NewObject.Visible = True : NewObject.ContextMenuStrip = ContextMenuStrip1
                            NewObject.BackgroundImage = ControlIconImageList.Images(1)
                            AddHandler NewObject.Click, AddressOf Object_Click
                            AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                            AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                            AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                            AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                            If FC.inControl = "" Then
                                NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                            Else ' populate panel by matching name
                                NewObject.Location = New Point(FC.x, FC.y)
                                GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                            End If
                        Else
                            ' In run mode a scanner draws nothing; KeyPreview lets the window see
                            ' keys before the focused control, and HandleScanning is read by the
                            ' focus step at the end of this method.
                            KeyPreview = True : HandleScanning = True
                        End If
                    Case "DataGridView"
                        ' The grid is placed on its parent before its columns are built, and the
                        ' model's columns replace any the grid already had.
                        Dim NewObject As New DataGridView
                        NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Enabled = True : NewObject.Visible = True Else NewObject.Visible = FC.visible : NewObject.Enabled = FC.enabled
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)
                        ' columnHeadersVisible is applied as given in both modes.
                        NewObject.ColumnHeadersVisible = FC.columnHeadersVisible

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing
                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus
                        AddHandler NewObject.CellMouseClick, AddressOf Object_ColumnHeaderMouseClick
                        ' Mono raises CellMouseClick for cells only; a header click comes as this.
                        AddHandler NewObject.ColumnHeaderMouseClick, AddressOf Object_ColumnHeaderMouseClick
                        AddHandler NewObject.ColumnWidthChanged, AddressOf Object_ColumnWidthChanged
                        AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                        AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                        AddHandler NewObject.MouseUp, AddressOf Object_MouseUp

                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                        'delete all prexisting columns
                        NewObject.Columns.Clear()
                        ' Grid columns follow the same columnIndex rule as the search list:
                        ' indexes 0, 1, 2 and so on are added until one is missing. A column whose
                        ' Type is not one of the five listed still counts as found, so the loop
                        ' goes on, but it adds nothing to the grid.
                        Dim index As Integer = -1
                        Do
                            index = index + 1 : Dim found As Boolean = False
                            For Each Col As controlColumns In FC.controlColumns
                                If Col.columnIndex = index Then
                                    found = True
                                    Select Case Col.Type
                                        Case "DataGridViewTextBoxColumn"
                                            ' Every column type takes its name, header text and
                                            ' width from the model; design mode shows hidden
                                            ' columns and attaches the design menu to each one.
                                            Dim NewColumn As New DataGridViewTextBoxColumn
                                            NewColumn.Name = Col.Name : NewColumn.HeaderText = Col.Text : NewColumn.Width = Col.Width
                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.Visible = True Else NewColumn.Visible = Col.visible
                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.ContextMenuStrip = ContextMenuStrip1 Else NewColumn.ContextMenuStrip = Nothing
                                            NewObject.Columns.Add(NewColumn)
                                        Case "DataGridViewCheckBoxColumn"
                                            Dim NewColumn As New DataGridViewCheckBoxColumn
                                            NewColumn.Name = Col.Name : NewColumn.HeaderText = Col.Text : NewColumn.Width = Col.Width
                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.Visible = True Else NewColumn.Visible = Col.visible
                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.ContextMenuStrip = ContextMenuStrip1 Else NewColumn.ContextMenuStrip = Nothing
                                            NewObject.Columns.Add(NewColumn)
                                        Case "DataGridViewImageColumn"
                                            Dim NewColumn As New DataGridViewImageColumn
                                            NewColumn.Name = Col.Name : NewColumn.HeaderText = Col.Text : NewColumn.Width = Col.Width
                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.Visible = True Else NewColumn.Visible = Col.visible
                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.ContextMenuStrip = ContextMenuStrip1 Else NewColumn.ContextMenuStrip = Nothing
                                            NewObject.Columns.Add(NewColumn)
                                        Case "DataGridViewComboBoxColumn"
                                            Dim NewColumn As New DataGridViewComboBoxColumn
                                            NewColumn.Name = Col.Name : NewColumn.HeaderText = Col.Text : NewColumn.Width = Col.Width
                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.Visible = True Else NewColumn.Visible = Col.visible
                                            ' Any non-empty sort value turns sorting on for the
                                            ' column's items.
                                            If Col.sort > "" Then NewColumn.Sorted = True
                                            'add datasource
                                            If Col.listDataSource > "" Then
                                                ' Items come from the first column of the first
                                                ' result table, added as text. A result with no
                                                ' tables shows a message, as for a combo box.
                                                Dim ds As DataSet = ReturnRecords(BuildSQLFromListDataSource(Col.listDataSource, ""))
                                                If ds.Tables.Count > 0 Then
                                                    For Each r As DataRow In ds.Tables(0).Rows
                                                        NewColumn.Items.Add(r(0).ToString)
                                                    Next
                                                Else
                                                    ShowMessageBox("The control " & Col.Name & " has an invalid listDataSource (" & Col.listDataSource, MsgBoxStyle.OkOnly)
                                                End If
                                            End If

                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.ContextMenuStrip = ContextMenuStrip1 Else NewColumn.ContextMenuStrip = Nothing
                                            NewObject.Columns.Add(NewColumn)
                                        Case "DataGridViewButtonColumn"
                                            Dim NewColumn As New DataGridViewButtonColumn
                                            NewColumn.Name = Col.Name : NewColumn.HeaderText = Col.Text : NewColumn.Width = Col.Width
                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.Visible = True Else NewColumn.Visible = Col.visible
                                            If DesignModeToolStripMenuItem.Checked = True Then NewColumn.ContextMenuStrip = ContextMenuStrip1 Else NewColumn.ContextMenuStrip = Nothing
                                            NewObject.Columns.Add(NewColumn)
                                    End Select

                                End If
                            Next
                            If found = False Then Exit Do
                        Loop
                    ' List views always use the details view with full-row selection and accept
                    ' drops.
                    Case "ListView" : Dim NewObject As New ListView
                        NewObject.Name = FC.name : NewObject.Size = New Size(FC.width, FC.height)
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.Enabled = True : NewObject.Visible = True Else NewObject.Visible = FC.visible : NewObject.Enabled = FC.enabled
                        If FC.backgroundColor > "" Then NewObject.BackColor = ColorTranslator.FromHtml(FC.backgroundColor)
                        If FC.foreColor > "" Then NewObject.ForeColor = ColorTranslator.FromHtml(FC.foreColor)
                        NewObject.View = View.Details : NewObject.AllowDrop = True

                        If FC.columnHeadersVisible Then
                            ' With headers turned on they can be clicked in design mode only;
                            ' columnHeadersVisible False hides the header row in both modes.
                            If DesignModeToolStripMenuItem.Checked = True Then NewObject.HeaderStyle = ColumnHeaderStyle.Clickable Else NewObject.HeaderStyle = ColumnHeaderStyle.Nonclickable
                        Else
                            NewObject.HeaderStyle = ColumnHeaderStyle.None
                        End If

                        Dim FontStyle As FontStyle
                        FontStyle = System.Drawing.FontStyle.Regular
                        If FC.fontBold = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Bold
                        If FC.fontUnderline = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Underline
                        If FC.fontItalic = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Italic
                        If FC.fontStrikethrough = True Then FontStyle = FontStyle + System.Drawing.FontStyle.Strikeout
                        NewObject.Font = New System.Drawing.Font("Microsoft Sans Serif", Math.Max(8.5, FC.fontSize), FontStyle, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        If DesignModeToolStripMenuItem.Checked = True Then NewObject.ContextMenuStrip = ContextMenuStrip1 Else NewObject.ContextMenuStrip = Nothing
                        NewObject.FullRowSelect = True
                        ' SmallImageList supplies the icons shown beside items in the details
                        ' view.
                        NewObject.SmallImageList = SmallIcons

                        AddHandler NewObject.Click, AddressOf Object_Click
                        AddHandler NewObject.GotFocus, AddressOf Object_GotFocus
                        AddHandler NewObject.LostFocus, AddressOf Object_LostFocus


                        AddHandler NewObject.SelectedIndexChanged, AddressOf Object_SelectedIndexChanged
                        ' Design mode wires column clicks, column resizing, keys and mouse; run
                        ' mode wires item dragging and dropping instead, so a running list view
                        ' has no key or mouse handlers.
                        If DesignModeToolStripMenuItem.Checked = True Then
                            AddHandler NewObject.ColumnClick, AddressOf Object_ColumnClick
                            AddHandler NewObject.ColumnWidthChanged, AddressOf Object_LVColumnWidthChanged
                            AddHandler NewObject.KeyDown, AddressOf Object_KeyDown
                            AddHandler NewObject.MouseDown, AddressOf Object_MouseDown
                            AddHandler NewObject.MouseUp, AddressOf Object_MouseUp
                        Else
                            AddHandler NewObject.ItemDrag, AddressOf Object_ItemDrag
                            AddHandler NewObject.DragEnter, AddressOf Object_ItemDragEnter
                            AddHandler NewObject.DragOver, AddressOf Object_ItemDragOver
                            AddHandler NewObject.DragDrop, AddressOf Object_ItemDragDrop

                        End If

                        If FC.inControl = "" Then
                            NewObject.Location = New Point(FC.x, FC.y) : LastActiveForm.Controls.Add(NewObject)
                        Else ' populate panel by matching name
                            NewObject.Location = New Point(FC.x, FC.y)
                            GetControl(FC.inControl, Nothing).Controls.Add(NewObject)
                        End If
                        ' TabStop is set after the list is placed, so Tab can reach it.
                        NewObject.TabStop = True
                        NewObject.Columns.Clear()
                        ' Column headers follow the same columnIndex rule as the grid, stopping at
                        ' the first missing index, and each model column becomes one header with
                        ' its name, text and width.
                        Dim index As Integer = -1
                        Do
                            index = index + 1 : Dim found As Boolean = False
                            For Each Col As controlColumns In FC.controlColumns
                                If Col.columnIndex = index Then
                                    found = True
                                    Dim NewColumn As New ColumnHeader
                                    NewColumn.Name = Col.Name : NewColumn.Text = Col.Text : NewColumn.Width = Col.Width
                                    NewObject.Columns.Add(NewColumn)
                                End If
                            Next
                            If found = False Then Exit Do
                        Loop
                End Select
            Next
        End If

        'Push the back to front and Sendto Back buttons
        If Frm IsNot Nothing AndAlso Frm.formControls IsNot Nothing Then
            ' Z-order is applied last, after every control exists. Entries are taken in
            ' formControls order, so when two controls with the same parent are both brought to
            ' front the later entry ends on top; a control flagged both ways ends at the back,
            ' because SendToBack runs second.
            For Each FC In Frm.formControls
                ' Entries that drew nothing, such as an MQTT client or scanner in run mode, are
                ' skipped when the lookup gives Nothing.
                Dim C As Control = GetControl(FC.name, Nothing)
                If C IsNot Nothing Then
                    If FC.bringToFront = "True" Then C.BringToFront()
                    If FC.sendToBack = "True" Then C.SendToBack()
                End If

            Next
        End If
        ' The window itself gets the design menu only in design mode, matching its controls.
        If DesignModeToolStripMenuItem.Checked = True Then
            LastActiveForm.ContextMenuStrip = ContextMenuStrip1
        Else
            LastActiveForm.ContextMenuStrip = Nothing
        End If
        If QueryString IsNot Nothing Then
            ' The query string is split on "&" into name(value) items:
            ' "CustomerID(42)&Status(Open)" calls FillScreen with "CustomerID" and "42", then with
            ' "Status" and "Open", and Mid drops the last character, the closing parenthesis. An
            ' item must split into exactly two parts, so "Note(a(b))" splits into three and is
            ' skipped.
            Dim QueryStrings() As String = QueryString.Split("&")
            For i = 0 To UBound(QueryStrings)
                Dim QueryData() As String = QueryStrings(i).Split("(")
                If UBound(QueryData) = 1 Then FillScreen(QueryData(0), Mid(QueryData(1), 1, Len(QueryData(1)) - 1), Nothing)
            Next
        End If
        'run onload
        If DesignModeToolStripMenuItem.Checked = True Then Exit Sub
        ' The redraw disposed the control that had the focus; the window takes it, so that its
        ' KeyPreview gets the scanner's keys.
        If HandleScanning = True Then Focus()
        ' In run mode the form model's OnLoad text is run through ExecuteDynamicCode with this
        ' window as its target, after every control and query value is in place. Any exception
        ' from compiling or running it is shown as a "Compile Error" message, and the drawn
        ' controls stay as they are.
        Try
            If GetModel(SelectedForm, "OnLoad") > "" Then
                ExecuteDynamicCode(Me, GetModel(SelectedForm, "OnLoad"))
            End If
        Catch ex As Exception
            ShowMessageBox("Compile Error: " & ex.Message, MsgBoxStyle.OkOnly)
        End Try

    End Sub

End Class
