' Partial Form1 code that drives the runtime screens and the designer. Menu handlers pick a model
' form by setting SelectedForm, then call DrawForm and sometimes FillScreen. Design-mode actions
' write changes back through UpdateModel, keyed by SelectedForm and SelectedControl.Name.
' MQTTClients and MQTTClientIds are parallel lists read by index during reconnects. Barcode input
' moves from OnKeyDown, which starts a scan, through OnKeyPress or OnKeyUp, which end it, to
' ProcessBarcode; ScannerTimeOut drops a scan that never finishes.
Imports Guna.UI2.WinForms
Imports SharedClass.Class1
Imports uPLibrary.Networking.M2Mqtt
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Class-level variables

    Private Sub AutoCompleteListBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles AutoCompleteListBox.SelectedIndexChanged
        ' Clearing the selection at the end of this handler raises SelectedIndexChanged again with
        ' nothing selected, and this guard ends that second call at once.
        If AutoCompleteListBox.SelectedItems.Count = 0 Then Exit Sub
        Dim x As ColoredItem
        x = TryCast(AutoCompleteListBox.SelectedItems.Item(0), ColoredItem)
        ' Only black items count as real choices; items in any other colour are shown but
        ' selecting them does nothing except clear the selection.
        If x.ForeColor = Color.Black Then
            ' The edited control is looked up again by the name of SelectedControl, so the text
            ' goes to the control now on screen under that name.
            GetControl(SelectedControl.Name, Nothing).Text = AutoCompleteListBox.Items(AutoCompleteListBox.SelectedIndex).ToString
            GetControl(SelectedControl.Name, Nothing).Focus()
            AutoCompleteListBox.Visible = False

            ' The filter is "dataColumn=value", taken from the list box text while the item is
            ' still selected; e.g. dataColumn "Sku" and item "A1" give "Sku=A1".
            FillScreen(GetModel(SelectedForm, SelectedControl.Name, "dataModel"), GetModel(SelectedForm, SelectedControl.Name, "dataColumn") & "=" & sender.text, Nothing)
        End If
        ' Cleared only after FillScreen, because sender.text reads the selected item; clearing
        ' also lets the same item be picked again later.
        AutoCompleteListBox.SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' These Add... items hand sender and e unchanged to the existing DG/ListView handlers, so both
    ''' menus share one code path.
    ''' </summary>
    Private Sub AddColumnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddColumnToolStripMenuItem.Click
        ListViewColumnToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub AddTextBoxToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AddTextBoxToolStripMenuItem1.Click
        DGTextBoxToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub AddComboBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddComboBoxToolStripMenuItem.Click
        DGComboBoxToolStripMenuItem_Click(sender, e)

    End Sub
    Private Sub AddCheckBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddCheckBoxToolStripMenuItem.Click
        DGCheckBoxToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub AddImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddImageToolStripMenuItem.Click
        DGImageToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub AddButtonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddButtonToolStripMenuItem.Click
        DGButtonToolStripMenuItem_Click(sender, e)

    End Sub

    ''' <summary>
    ''' The control moves to the front in every case, but the model flag follows the item's checked
    ''' state: checked means the flag is being turned off, unchecked sets bringToFront and clears
    ''' sendToBack so the two flags are never both True.
    ''' </summary>
    Private Sub BringToFrontToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BringToFrontToolStripMenuItem.Click
        If SelectedControl Is Nothing Then Exit Sub
        GetControl(SelectedControl.Name, Nothing).BringToFront()
        If BringToFrontToolStripMenuItem.Checked = True Then
            UpdateModel(SelectedForm, SelectedControl.Name, "bringToFront", False)
        Else
            UpdateModel(SelectedForm, SelectedControl.Name, "bringToFront", True)
            UpdateModel(SelectedForm, SelectedControl.Name, "sendToBack", False)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of BringToFront: when set, sendToBack becomes True and bringToFront is cleared.
    ''' </summary>
    Private Sub SendToBackToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendToBackToolStripMenuItem.Click
        If SelectedControl Is Nothing Then Exit Sub
        GetControl(SelectedControl.Name, Nothing).SendToBack()
        If SendToBackToolStripMenuItem.Checked = True Then
            UpdateModel(SelectedForm, SelectedControl.Name, "sendToBack", False)
        Else
            UpdateModel(SelectedForm, SelectedControl.Name, "bringToFront", False)
            UpdateModel(SelectedForm, SelectedControl.Name, "sendToBack", True)
        End If
    End Sub

    Private Sub MQTTConnectTimer_Tick(sender As Object, e As EventArgs) Handles MQTTConnectTimer.Tick
        'Attempt to reconnect all MQTT connections

        Dim strPass As String
        Dim x As Integer
        Dim ct As uPLibrary.Networking.M2Mqtt.MqttClient
        Dim lsttopics As List(Of String)
        Dim lstQOS As List(Of Byte)

        ' The timer is off while the loop runs, so a slow Connect cannot let a second tick start
        ' before this one ends; it is turned back on at the end.
        MQTTConnectTimer.Enabled = False
        Try
            For x = 0 To MQTTClients.Count - 1
                ct = MQTTClients.Item(x)
                ' Connected clients are skipped, so each tick only retries the ones that dropped.
                If ct.IsConnected = True Then Continue For

                ' The inner Try keeps one failing client from stopping the others; its error is
                ' dropped and the client is tried again on the next tick.
                Try
                    ' The password is stored encrypted in the model under the client's id and is
                    ' decrypted with APIToken; an empty value is passed to Connect as it is.
                    strPass = GetModel(SelectedForm, MQTTClientIds(x), "LoginPassword")
                    If strPass > "" Then strPass = Encrypt.DecryptString(strPass, APIToken)
                    ' The client id is the model id plus a new GUID, so each connect attempt uses
                    ' a different id, e.g. "Mqtt1" followed by 36 GUID characters.
                    ct.Connect(MQTTClientIds(x) & Guid.NewGuid().ToString(), GetModel(SelectedForm, MQTTClientIds(x), "LoginUser"), strPass)
                    lsttopics = New List(Of String)
                    lstQOS = New List(Of Byte)

                    Dim modelForm As SharedClass.Class1.Form
                    modelForm = GetModelForm(SelectedForm)
                    ' Every control with a topic adds "topic/#" once, so two controls on
                    ' "plant/line1" give the single subscription "plant/line1/#". QoS 0 is added
                    ' in step, which keeps both arrays the same length for Subscribe.
                    For Each fc As FormControl In modelForm.formControls
                        If fc.topic > "" Then
                            If lsttopics.Contains(fc.topic & "/#") Then
                            Else
                                lsttopics.Add(fc.topic & "/#")
                                lstQOS.Add(0)
                            End If
                        End If
                    Next
                    ' Subscribe is called only when at least one topic exists.
                    If lsttopics.Count > 0 Then
                        ct.Subscribe(lsttopics.ToArray(), lstQOS.ToArray())
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        MQTTConnectTimer.Enabled = True
    End Sub

    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim ct As uPLibrary.Networking.M2Mqtt.MqttClient

        ' The timer is stopped first so no reconnect starts while clients are being disconnected;
        ' End then ends the whole application.
        MQTTConnectTimer.Enabled = False

        If MQTTClients.Count > 0 Then
            For Each ct In MQTTClients
                ct.Disconnect()
            Next
        End If
        End
    End Sub
    Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' LastActiveForm is set for any activated form, but SelectedForm changes only when the
        ' form's tag holds a model form name.
        LastActiveForm = sender
        If sender.tag = "" Then Exit Sub
        SelectedForm = sender.tag

    End Sub
    Private Sub TextBoxContextMenuStrip_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextBoxContextMenuStrip.Opening

        ' Every item starts disabled, so each early exit below leaves the menu fully off.
        CutToolStripMenuItem.Enabled = False
        CopyToolStripMenuItem1.Enabled = False
        PasteToolStripMenuItem1.Enabled = False
        DeleteToolStripMenuItem1.Enabled = False
        SelectAllToolStripMenuItem.Enabled = False
        OpenToolStripMenuItem.Enabled = False
        OpenInNewPageToolStripMenuItem.Enabled = False

        ' When the selected control is not a text box, only the disabled menu is shown.
        If CType(SelectedControl, Guna2TextBox) Is Nothing Then Exit Sub

        SelectAllToolStripMenuItem.Enabled = True

        If Clipboard.ContainsText() Then
            PasteToolStripMenuItem1.Enabled = True
        End If

        Dim TB As Guna2TextBox = CType(SelectedControl, Guna2TextBox)
        ' Cut, Copy and Delete need a non-empty selection, Paste only needs text on the clipboard,
        ' and the Open items need a hyperlink target in the model.
        If TB.SelectionLength > 0 Then
            CutToolStripMenuItem.Enabled = True
            CopyToolStripMenuItem1.Enabled = True
            DeleteToolStripMenuItem1.Enabled = True
        End If

        ' The hyperlink setting names the model form that the Open items navigate to.
        Dim hyperlink As String = GetModel(SelectedForm, SelectedControl.Name, "hyperlink")
        If hyperlink > "" Then
            OpenToolStripMenuItem.Enabled = True
            OpenInNewPageToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        Dim TB As Guna2TextBox = CType(SelectedControl, Guna2TextBox)
        If TB.SelectionLength > 0 Then
            ' Mid is 1-based and SelectionStart is 0-based, hence the +1. For "abcdef" with start
            ' 2 and length 3, the clipboard gets "cde".
            Clipboard.SetText(Mid(TB.Text, TB.SelectionStart + 1, TB.SelectionLength))
            ' Text before the selection plus text after it; the same example leaves "abf".
            SelectedControl.Text = Mid(TB.Text, 1, TB.SelectionStart) & Mid(TB.Text, TB.SelectionStart + TB.SelectionLength + 1)
        End If
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem1.Click
        Dim TB As Guna2TextBox = CType(SelectedControl, Guna2TextBox)
        If TB.SelectionLength > 0 Then
            Clipboard.SetText(Mid(TB.Text, TB.SelectionStart + 1, TB.SelectionLength))
        End If
    End Sub
    Private Sub PasteToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem1.Click
        Dim TB As Guna2TextBox = CType(SelectedControl, Guna2TextBox)
        ' The selection is replaced by the clipboard text, and with no selection it is inserted at
        ' the caret: "abf" with start 2, length 0 and clipboard "XY" gives "abXYf".
        SelectedControl.Text = Mid(TB.Text, 1, TB.SelectionStart) & Clipboard.GetText() & Mid(TB.Text, TB.SelectionStart + TB.SelectionLength + 1)
    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem1.Click
        Dim TB As Guna2TextBox = CType(SelectedControl, Guna2TextBox)
        If TB.SelectionLength > 0 Then
            SelectedControl.Text = Mid(TB.Text, 1, TB.SelectionStart) & Mid(TB.Text, TB.SelectionStart + TB.SelectionLength + 1)
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        CType(SelectedControl, Guna2TextBox).SelectionStart = 0
        ' The length comes from the control's full text, so the whole value is selected from
        ' position 0.
        CType(SelectedControl, Guna2TextBox).SelectionLength = Len(SelectedControl.Text)
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        Dim tb As Guna2TextBox = GetControl(GetModel(SelectedForm, SelectedControl.Name, "name"), Nothing)
        ' The filter is built from the current form's model before SelectedForm changes, e.g.
        ' "Orders(Id=42)"; after the switch GetModel would read the target form instead.
        Dim strModel As String = GetModel(SelectedForm, SelectedControl.Name, "DataModel") & "(" & GetModel(SelectedForm, SelectedControl.Name, "DataColumn") & "=" & tb.Text & ")"
        ' The current screen is replaced by the hyperlink target, drawn with that filter.
        SelectedForm = GetModel(SelectedForm, SelectedControl.Name, "hyperlink")
        DrawForm(strModel)
    End Sub
    Private Sub OpenInNewPageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenInNewPageToolStripMenuItem.Click
        Dim tb As Guna2TextBox = GetControl(GetModel(SelectedForm, SelectedControl.Name, "name"), Nothing)
        ' The new window gets only "column=value" plus the target form name, and SelectedForm here
        ' stays as it is.
        Dim strModel As String = GetModel(SelectedForm, SelectedControl.Name, "DataColumn") & "=" & tb.Text
        OpenInNewWindow(GetModel(SelectedForm, SelectedControl.Name, "hyperlink"), strModel)
    End Sub

    Private Sub InventoryToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles InventoryToolStripMenuItem.DropDownOpening
        ' The menu is rebuilt each time it opens; clearing first stops items from piling up over
        ' repeated openings.
        InventoryToolStripMenuItem.DropDownItems.Clear()
        Dim newMenuItem As New System.Windows.Forms.ToolStripMenuItem
        InventoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {newMenuItem})
        newMenuItem.Size = New System.Drawing.Size(180, 22)
        newMenuItem.Text = "EBay"
        AddHandler newMenuItem.Click, AddressOf InventoryMenuItem_Click

        ' Same pattern as above, one line per item, and each item is routed to
        ' InventoryMenuItem_Click.
        newMenuItem = New System.Windows.Forms.ToolStripMenuItem : InventoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {newMenuItem}) : newMenuItem.Size = New System.Drawing.Size(180, 22) : newMenuItem.Text = "Category" : AddHandler newMenuItem.Click, AddressOf InventoryMenuItem_Click
        newMenuItem = New System.Windows.Forms.ToolStripMenuItem : InventoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {newMenuItem}) : newMenuItem.Size = New System.Drawing.Size(180, 22) : newMenuItem.Text = "Inventory" : AddHandler newMenuItem.Click, AddressOf InventoryMenuItem_Click
        newMenuItem = New System.Windows.Forms.ToolStripMenuItem : InventoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {newMenuItem}) : newMenuItem.Size = New System.Drawing.Size(180, 22) : newMenuItem.Text = "Warehouse" : AddHandler newMenuItem.Click, AddressOf InventoryMenuItem_Click

    End Sub

    Private Sub InventoryMenuItem_Click(sender As Object, e As EventArgs)
        ' Captions are matched in lower case; two of them map to differently named model forms,
        ' and any other caption is used as the form name, e.g. "Warehouse" opens form "Warehouse".
        Select Case sender.Text.tolower
            Case "ebay"
                SelectedForm = "EBay Audit"
                DrawForm(Nothing)
            Case "category"
                SelectedForm = "Product"
                DrawForm(Nothing)

            Case Else
                SelectedForm = sender.text
                DrawForm(Nothing)
        End Select
    End Sub

    Private Sub SalesToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles SalesToolStripMenuItem.DropDownOpening

    End Sub

    Private Sub SalesMenuItem_Click(sender As Object, e As EventArgs)
        Select Case sender.Text.tolower

            Case Else
                ' Every caption is used directly as the model form name.
                SelectedForm = sender.text
                DrawForm(Nothing)
        End Select
    End Sub

    Private Sub FulfillmentToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles FulfillmentToolStripMenuItem.DropDownOpening
        ' Rebuilt on each opening with a single item, whose caption maps to model form
        ' "ShippingDoc".
        FulfillmentToolStripMenuItem.DropDownItems.Clear()

        Dim newMenuItem As New System.Windows.Forms.ToolStripMenuItem
        FulfillmentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {newMenuItem})
        newMenuItem.Size = New System.Drawing.Size(180, 22)
        newMenuItem.Text = "EBay Shipping"
        AddHandler newMenuItem.Click, AddressOf FulfillmentToolStripMenuItem_Click

    End Sub

    Private Sub FulfillmentToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Select Case sender.Text.tolower
            Case "ebay shipping"
                SelectedForm = "ShippingDoc"
                DrawForm(Nothing)
            Case Else
                ' Captions without a mapping open the model form of the same name.
                SelectedForm = sender.text
                DrawForm(Nothing)
        End Select
    End Sub
    Private Sub AdministrationToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles AdministrationToolStripMenuItem.DropDownOpening
        ' Rebuilt on each opening; the two items share AdministrationToolStripMenuItem_Click with
        ' the parent menu.
        AdministrationToolStripMenuItem.DropDownItems.Clear()

        Dim newMenuItem As New System.Windows.Forms.ToolStripMenuItem
        AdministrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {newMenuItem})
        newMenuItem.Size = New System.Drawing.Size(180, 22)
        newMenuItem.Text = "Company Settings"
        AddHandler newMenuItem.Click, AddressOf AdministrationToolStripMenuItem_Click

        newMenuItem = New System.Windows.Forms.ToolStripMenuItem
        AdministrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {newMenuItem})
        newMenuItem.Size = New System.Drawing.Size(180, 22)
        newMenuItem.Text = "User Settings"
        AddHandler newMenuItem.Click, AddressOf AdministrationToolStripMenuItem_Click

    End Sub

    Private Sub AdministrationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdministrationToolStripMenuItem.Click
        ' This handler runs for the parent item through Handles and for the generated items
        ' through AddHandler; a click on the parent alone must not navigate.
        If sender Is AdministrationToolStripMenuItem Then Exit Sub
        Select Case sender.Text.tolower
            Case "company settings"
                SelectedForm = "CompanySettings"
                DrawForm(Nothing)
                ' The settings screens are filled from their table with an empty filter, and Exit
                ' Sub skips the general fallback below.
                FillScreen("Companies", "", Nothing)
                Exit Sub
            Case "user settings"
                SelectedForm = "Users"
                DrawForm(Nothing)
                FillScreen("Users", "", Nothing)
                Exit Sub
        End Select
        SelectedForm = sender.text
        DrawForm(Nothing)
    End Sub

    Private Sub ScannerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScannerToolStripMenuItem.Click

        ' Starting from "Scanner0" makes the first new scanner "Scanner1" when none exist yet.
        Dim strControl As String = "Scanner0"

        Dim modelForm As SharedClass.Class1.Form
        modelForm = GetModelForm(SelectedForm)
        If modelForm Is Nothing Then Exit Sub
        If modelForm.formControls Is Nothing = False Then
            For Each fc As FormControl In modelForm.formControls
                ' A name counts if its first 7 letters are "scanner" in any case and the rest is
                ' numeric; the highest number is kept. Scanner1 and Scanner3 keep "Scanner3".
                If Mid(fc.Name, 1, 7).ToLower = "scanner" And IsNumeric(Mid(fc.Name, 8)) Then
                    If Val(Mid(fc.Name, 8)) > Val(Mid(strControl, 8)) Then strControl = fc.Name
                End If
            Next
        End If
        ' Next name is the highest number plus one, e.g. "Scanner4".
        strControl = "Scanner" & (Val(Mid(strControl, 8)) + 1).ToString
        Dim newModelControl As New FormControl

        newModelControl.Name = strControl
        newModelControl.Type = "Scanner"
        ' Placed so that a 300 by 300 area is centred in the window.
        newModelControl.x = (Me.Width - 300) / 2
        newModelControl.y = (Me.Height - 300) / 2
        ' The control is added to the model first; DrawForm then creates the live control, so
        ' GetControl can find it by name below.
        modelForm.formControls.Add(newModelControl)
        DrawForm(Nothing)


        ' The new scanner becomes the selection, column selections are cleared, and the properties
        ' dialog opens for it.
        SelectedControl = GetControl(strControl, Nothing)
        SelectedColumn = Nothing
        SelectedListViewColumn = Nothing
        PropertiesToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If DesignModeToolStripMenuItem.Checked = True Then
            ' In design mode the window size is saved into the form-level model settings whenever
            ' a form is selected.
            If SelectedForm Is Nothing = False Then UpdateModel(SelectedForm, "Height", Me.Height)
            If SelectedForm Is Nothing = False Then UpdateModel(SelectedForm, "Width", Me.Width)
        End If
        ' Runs in every mode: the icon stays 20 pixels from the right edge, and the combo box sits
        ' 5 pixels left of it. Width 1000 with a 40-wide icon puts the icon at 940; a 200-wide
        ' combo box then sits at 735.
        AccountPropertiesIcon.Left = Me.Width - AccountPropertiesIcon.Width - 20
        FormComboBox.Left = AccountPropertiesIcon.Left - FormComboBox.Width - 5
    End Sub

    Private Sub Form1_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        If DesignModeToolStripMenuItem.Checked = True Then
            ' In design mode the window position is saved in the same way as its size.
            If SelectedForm Is Nothing = False Then UpdateModel(SelectedForm, "Top", Me.Top)
            If SelectedForm Is Nothing = False Then UpdateModel(SelectedForm, "Left", Me.Left)
        End If
    End Sub


    ' Scanner input: a prefix key combination starts buffering, Enter ends the barcode, and a timer drops an unfinished scan.


    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        ' With HandleScanning off, the base call is skipped as well, so the form's KeyDown event
        ' is not raised from here.
        If HandleScanning = True Then
        Else
            Exit Sub
        End If

        MyBase.OnKeyDown(e)

        ' Either Ctrl+B or Shift with the Oem3 key starts a scan. Any earlier buffer is cleared,
        ' and the timeout starts so a scan that never sends Enter is dropped.
        If e.KeyData = (Keys.Control Or Keys.B) Then
            scanBuffer.Clear()
            isScanning = True
            e.Handled = True
            e.SuppressKeyPress = True  ' Suppress the character from appearing
            ScannerTimeOut.Start()
        ElseIf e.KeyData = (Keys.Shift Or Keys.Oem3) Then
            scanBuffer.Clear()
            isScanning = True
            e.Handled = True
            e.SuppressKeyPress = True  ' Suppress the character from appearing
            ScannerTimeOut.Start()
        End If

    End Sub

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        If HandleScanning = True Then
        Else
            Exit Sub
        End If

        MyBase.OnKeyPress(e)

        If isScanning Then
            ' While scanning, every character, including the closing carriage return, goes into
            ' the buffer rather than the focused control.
            scanBuffer.Append(e.KeyChar)
            e.Handled = True ' Suppress the character from appearing
            'Process commands
            If e.KeyChar = vbCr OrElse e.KeyChar = vbLf Then

                ' Trailing CR/LF are trimmed: prefix, "12345" and Enter leave "12345\r" in the
                ' buffer and "12345" as the barcode.
                ScannedBarcode = scanBuffer.ToString().TrimEnd(vbCrLf.ToCharArray)

                scanBuffer.Clear()
                ' Ending the scan here means the later OnKeyUp for the same Enter finds isScanning
                ' False and does nothing more.
                isScanning = False

                ' An empty or whitespace-only scan is dropped without running any code.
                If Not String.IsNullOrWhiteSpace(ScannedBarcode) Then
                    ProcessBarcode()
                End If
            End If
        End If

    End Sub

    Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
        If HandleScanning = True Then
        Else
            Exit Sub
        End If

        MyBase.OnKeyUp(e)
        ' Second place where a scan can end, used when Enter reaches KeyUp while the scan is still
        ' open; it works the same way as the carriage-return path in OnKeyPress.
        If isScanning AndAlso e.KeyCode = Keys.Enter Then
            ScannedBarcode = scanBuffer.ToString().TrimEnd(vbCrLf.ToCharArray)

            scanBuffer.Clear()
            isScanning = False

            If Not String.IsNullOrWhiteSpace(ScannedBarcode) Then
                ProcessBarcode()
            End If
            e.Handled = True
            e.SuppressKeyPress = True  ' Suppress the Enter key from being processed
        End If
    End Sub

    Private Sub ProcessBarcode()
        'Runs the code stored in the scanner's OnTextChanged setting for the scanned barcode
        Debug.WriteLine("Barcode: " & ScannedBarcode)

        ' The timeout is stopped first so it cannot fire after a finished scan; in design mode the
        ' barcode is read but no code runs.
        ScannerTimeOut.Stop()
        If DesignModeToolStripMenuItem.Checked = True Then Exit Sub

        Dim strCode As String

        Try
            ' The code run for every barcode is the OnTextChanged setting of the control named
            ' "Scanner1" on the current form; it is run through ExecuteDynamicCode.
            strCode = GetModel(SelectedForm, "Scanner1", "OnTextChanged")
            If strCode > "" Then
                ExecuteDynamicCode(Nothing, strCode)
            End If

        Catch ex As Exception
            ' Failures from the model lookup or the dynamic code are shown to the user instead of
            ' being raised.
            ShowMessageBox("Error: " & ex.Message, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    Private Sub ScannerTimeOut_Tick(sender As Object, e As EventArgs) Handles ScannerTimeOut.Tick
        ' A scan that did not finish in time is dropped, and later keystrokes reach controls as
        ' normal typing.
        ScannerTimeOut.Stop()
        scanBuffer.Clear()
        isScanning = False
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        Dim modelForm As SharedClass.Class1.Form
        Dim x As Integer

        modelForm = GetModelForm(SelectedForm)
        If modelForm Is Nothing = False Then
            If modelForm.formControls Is Nothing = False Then

                For x = Me.Controls.Count - 1 To 0 Step -1

                    For Each fc As FormControl In modelForm.formControls
                        ' Each control named in the current model form is removed from the window
                        ' and disposed before the next screen is drawn.
                        Dim c As Control = GetControl(fc.Name, Nothing)
                        If c IsNot Nothing Then
                            Me.Controls.Remove(c)
                            c.Dispose()
                        End If
                    Next
                Next
            End If
        End If

        ' Opens the account screen and fills it from the Users table with no filter.
        SelectedForm = "AccountProperties"
        DrawForm(Nothing)
        FillScreen("Users", "", Nothing)
    End Sub
    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        Dim modelForm As SharedClass.Class1.Form
        Dim x As Integer

        modelForm = GetModelForm(SelectedForm)
        If modelForm Is Nothing = False Then
            If modelForm.formControls Is Nothing = False Then

                For x = Me.Controls.Count - 1 To 0 Step -1
                    For Each fc As FormControl In modelForm.formControls
                        Dim c As Control = GetControl(fc.Name, Nothing)
                        If c IsNot Nothing Then
                            Me.Controls.Remove(c)
                            c.Dispose()
                        End If
                    Next
                Next
            End If
        End If

        ' Signing out: clears the form selection and this form's model controls, closes the other
        ' windows, then shows Login.
        SelectedForm = ""
        ' Application.OpenForms is scanned again after each Dispose, because disposing a form
        ' changes the collection being looped. The loop ends once only forms with this form's name
        ' are left.
        Do

            Dim frm As System.Windows.Forms.Form = Nothing
            For Each openForm As System.Windows.Forms.Form In Application.OpenForms
                If openForm.Name <> Me.Name Then
                    frm = openForm
                End If
            Next
            If frm Is Nothing Then Exit Do
            frm.Dispose()
        Loop
        Login.Show()
        Me.Hide()

    End Sub

    Private Sub AccountPropertiesIcon_MouseClick(sender As Object, e As MouseEventArgs) Handles AccountPropertiesIcon.MouseClick
        ' The account menu opens at the click point, relative to the icon.
        ContextMenuStrip2.Show(AccountPropertiesIcon, e.Location)
    End Sub


End Class
