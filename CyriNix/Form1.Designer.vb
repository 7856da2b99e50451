Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.RunModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PublishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplicationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CallCenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinancialsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FulfillmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PayablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceivablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerticleBarChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateTimePickerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGTextBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGComboBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGCheckBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGButtonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HTMLEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SinglePanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioButtonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControlToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToggleSwitchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtherControlsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MQTTClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScannerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeveloperToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerateDataModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ControlNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertiesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddTextBoxToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddComboBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddCheckBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddButtonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BringToFrontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendToBackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormComboBox = New System.Windows.Forms.ComboBox()
        Me.AutoCompleteListBox = New System.Windows.Forms.ListBox()
        Me.MQTTConnectTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ControlIconImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TextBoxContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenInNewPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScannerTimeOut = New System.Windows.Forms.Timer(Me.components)
        Me.SmallIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.AccountPropertiesIcon = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RapidSpellAsYouType1 = New Keyoti.RapidSpell.RapidSpellAsYouType(Me.components)
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher()
        Me.PrintWebView = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TextBoxContextMenuStrip.SuspendLayout()
        CType(Me.AccountPropertiesIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.PrintWebView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.ApplicationsToolStripMenuItem, Me.EditMenuItem, Me.ToolsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(968, 28)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileMenuItem
        '
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.ToolStripMenuItem5, Me.RunModeToolStripMenuItem, Me.DesignModeToolStripMenuItem, Me.NewToolStripMenuItem, Me.SaveToolStripMenuItem, Me.CleanProjectToolStripMenuItem, Me.PublishToolStripMenuItem, Me.CopyModelToolStripMenuItem, Me.VersionUpdateToolStripMenuItem})
        Me.FileMenuItem.Name = "FileMenuItem"
        Me.FileMenuItem.Size = New System.Drawing.Size(37, 24)
        Me.FileMenuItem.Text = "File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.PrintToolStripMenuItem.Tag = "NoFormLoaded"
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(150, 6)
        '
        'RunModeToolStripMenuItem
        '
        Me.RunModeToolStripMenuItem.Checked = True
        Me.RunModeToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RunModeToolStripMenuItem.Name = "RunModeToolStripMenuItem"
        Me.RunModeToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.RunModeToolStripMenuItem.Text = "Run Mode"
        '
        'DesignModeToolStripMenuItem
        '
        Me.DesignModeToolStripMenuItem.Name = "DesignModeToolStripMenuItem"
        Me.DesignModeToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.DesignModeToolStripMenuItem.Text = "Design Mode"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VersionToolStripMenuItem, Me.PageToolStripMenuItem})
        Me.NewToolStripMenuItem.Enabled = False
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'VersionToolStripMenuItem
        '
        Me.VersionToolStripMenuItem.Name = "VersionToolStripMenuItem"
        Me.VersionToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.VersionToolStripMenuItem.Text = "Version"
        '
        'PageToolStripMenuItem
        '
        Me.PageToolStripMenuItem.Name = "PageToolStripMenuItem"
        Me.PageToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.PageToolStripMenuItem.Text = "Page"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.SaveToolStripMenuItem.Text = "Save Changes"
        '
        'CleanProjectToolStripMenuItem
        '
        Me.CleanProjectToolStripMenuItem.Enabled = False
        Me.CleanProjectToolStripMenuItem.Name = "CleanProjectToolStripMenuItem"
        Me.CleanProjectToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.CleanProjectToolStripMenuItem.Text = "Clean Project"
        '
        'PublishToolStripMenuItem
        '
        Me.PublishToolStripMenuItem.Enabled = False
        Me.PublishToolStripMenuItem.Name = "PublishToolStripMenuItem"
        Me.PublishToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.PublishToolStripMenuItem.Text = "Publish"
        '
        'CopyModelToolStripMenuItem
        '
        Me.CopyModelToolStripMenuItem.Name = "CopyModelToolStripMenuItem"
        Me.CopyModelToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.CopyModelToolStripMenuItem.Text = "Copy Model"
        '
        'VersionUpdateToolStripMenuItem
        '
        Me.VersionUpdateToolStripMenuItem.Name = "VersionUpdateToolStripMenuItem"
        Me.VersionUpdateToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.VersionUpdateToolStripMenuItem.Text = "Version Update"
        '
        'ApplicationsToolStripMenuItem
        '
        Me.ApplicationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CallCenterToolStripMenuItem, Me.FinancialsToolStripMenuItem, Me.FulfillmentToolStripMenuItem, Me.InventoryToolStripMenuItem, Me.PayablesToolStripMenuItem, Me.ReceivablesToolStripMenuItem, Me.SalesToolStripMenuItem, Me.AdministrationToolStripMenuItem})
        Me.ApplicationsToolStripMenuItem.Name = "ApplicationsToolStripMenuItem"
        Me.ApplicationsToolStripMenuItem.Size = New System.Drawing.Size(85, 24)
        Me.ApplicationsToolStripMenuItem.Text = "Applications"
        '
        'CallCenterToolStripMenuItem
        '
        Me.CallCenterToolStripMenuItem.Name = "CallCenterToolStripMenuItem"
        Me.CallCenterToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.CallCenterToolStripMenuItem.Text = "Call Center"
        '
        'FinancialsToolStripMenuItem
        '
        Me.FinancialsToolStripMenuItem.Name = "FinancialsToolStripMenuItem"
        Me.FinancialsToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.FinancialsToolStripMenuItem.Text = "Financials"
        '
        'FulfillmentToolStripMenuItem
        '
        Me.FulfillmentToolStripMenuItem.Name = "FulfillmentToolStripMenuItem"
        Me.FulfillmentToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.FulfillmentToolStripMenuItem.Text = "Fulfillment"
        '
        'InventoryToolStripMenuItem
        '
        Me.InventoryToolStripMenuItem.Name = "InventoryToolStripMenuItem"
        Me.InventoryToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.InventoryToolStripMenuItem.Text = "Inventory"
        '
        'PayablesToolStripMenuItem
        '
        Me.PayablesToolStripMenuItem.Name = "PayablesToolStripMenuItem"
        Me.PayablesToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.PayablesToolStripMenuItem.Text = "Payables"
        '
        'ReceivablesToolStripMenuItem
        '
        Me.ReceivablesToolStripMenuItem.Name = "ReceivablesToolStripMenuItem"
        Me.ReceivablesToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ReceivablesToolStripMenuItem.Text = "Receivables"
        '
        'SalesToolStripMenuItem
        '
        Me.SalesToolStripMenuItem.Name = "SalesToolStripMenuItem"
        Me.SalesToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.SalesToolStripMenuItem.Text = "Sales"
        '
        'AdministrationToolStripMenuItem
        '
        Me.AdministrationToolStripMenuItem.Name = "AdministrationToolStripMenuItem"
        Me.AdministrationToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AdministrationToolStripMenuItem.Text = "Administration"
        '
        'EditMenuItem
        '
        Me.EditMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.PropertiesToolStripMenuItem})
        Me.EditMenuItem.Name = "EditMenuItem"
        Me.EditMenuItem.Size = New System.Drawing.Size(39, 24)
        Me.EditMenuItem.Text = "Edit"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonToolStripMenuItem, Me.CalendarToolStripMenuItem, Me.ChartToolStripMenuItem, Me.CheckBoxToolStripMenuItem, Me.ComboBoxToolStripMenuItem, Me.DateTimePickerToolStripMenuItem, Me.DataGridViewToolStripMenuItem, Me.GroupBoxToolStripMenuItem, Me.HTMLEditorToolStripMenuItem, Me.LabelToolStripMenuItem, Me.ListViewToolStripMenuItem, Me.PictureBoxToolStripMenuItem, Me.PanelToolStripMenuItem1, Me.RadioButtonToolStripMenuItem, Me.SearchListToolStripMenuItem, Me.TabControlToolStripMenuItem1, Me.TextBoxToolStripMenuItem, Me.ToggleSwitchToolStripMenuItem, Me.TreeViewToolStripMenuItem, Me.WebBrowserToolStripMenuItem, Me.OtherControlsToolStripMenuItem})
        Me.AddToolStripMenuItem.Enabled = False
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.AddToolStripMenuItem.Text = "Add"
        '
        'ButtonToolStripMenuItem
        '
        Me.ButtonToolStripMenuItem.Name = "ButtonToolStripMenuItem"
        Me.ButtonToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ButtonToolStripMenuItem.Text = "Button"
        '
        'CalendarToolStripMenuItem
        '
        Me.CalendarToolStripMenuItem.Name = "CalendarToolStripMenuItem"
        Me.CalendarToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CalendarToolStripMenuItem.Text = "Calendar"
        '
        'ChartToolStripMenuItem
        '
        Me.ChartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerticleBarChartToolStripMenuItem})
        Me.ChartToolStripMenuItem.Name = "ChartToolStripMenuItem"
        Me.ChartToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ChartToolStripMenuItem.Text = "Chart"
        '
        'VerticleBarChartToolStripMenuItem
        '
        Me.VerticleBarChartToolStripMenuItem.Name = "VerticleBarChartToolStripMenuItem"
        Me.VerticleBarChartToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.VerticleBarChartToolStripMenuItem.Text = "Verticle Bar Chart"
        '
        'CheckBoxToolStripMenuItem
        '
        Me.CheckBoxToolStripMenuItem.Name = "CheckBoxToolStripMenuItem"
        Me.CheckBoxToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CheckBoxToolStripMenuItem.Text = "Check Box"
        '
        'ComboBoxToolStripMenuItem
        '
        Me.ComboBoxToolStripMenuItem.Name = "ComboBoxToolStripMenuItem"
        Me.ComboBoxToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ComboBoxToolStripMenuItem.Text = "Combo Box"
        '
        'DateTimePickerToolStripMenuItem
        '
        Me.DateTimePickerToolStripMenuItem.Name = "DateTimePickerToolStripMenuItem"
        Me.DateTimePickerToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DateTimePickerToolStripMenuItem.Text = "DateTime Picker"
        '
        'DataGridViewToolStripMenuItem
        '
        Me.DataGridViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataGridViewToolStripMenuItem1, Me.DGTextBoxToolStripMenuItem, Me.DGComboBoxToolStripMenuItem, Me.DGCheckBoxToolStripMenuItem, Me.DGImageToolStripMenuItem, Me.DGButtonToolStripMenuItem})
        Me.DataGridViewToolStripMenuItem.Name = "DataGridViewToolStripMenuItem"
        Me.DataGridViewToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DataGridViewToolStripMenuItem.Text = "Data Grid View"
        '
        'DataGridViewToolStripMenuItem1
        '
        Me.DataGridViewToolStripMenuItem1.Name = "DataGridViewToolStripMenuItem1"
        Me.DataGridViewToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.DataGridViewToolStripMenuItem1.Text = "Data Grid View"
        '
        'DGTextBoxToolStripMenuItem
        '
        Me.DGTextBoxToolStripMenuItem.Name = "DGTextBoxToolStripMenuItem"
        Me.DGTextBoxToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DGTextBoxToolStripMenuItem.Text = "Text Box"
        '
        'DGComboBoxToolStripMenuItem
        '
        Me.DGComboBoxToolStripMenuItem.Name = "DGComboBoxToolStripMenuItem"
        Me.DGComboBoxToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DGComboBoxToolStripMenuItem.Text = "Combo Box"
        '
        'DGCheckBoxToolStripMenuItem
        '
        Me.DGCheckBoxToolStripMenuItem.Name = "DGCheckBoxToolStripMenuItem"
        Me.DGCheckBoxToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DGCheckBoxToolStripMenuItem.Text = "Check Box"
        '
        'DGImageToolStripMenuItem
        '
        Me.DGImageToolStripMenuItem.Name = "DGImageToolStripMenuItem"
        Me.DGImageToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DGImageToolStripMenuItem.Text = "Image"
        '
        'DGButtonToolStripMenuItem
        '
        Me.DGButtonToolStripMenuItem.Name = "DGButtonToolStripMenuItem"
        Me.DGButtonToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DGButtonToolStripMenuItem.Text = "Button"
        '
        'GroupBoxToolStripMenuItem
        '
        Me.GroupBoxToolStripMenuItem.Name = "GroupBoxToolStripMenuItem"
        Me.GroupBoxToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.GroupBoxToolStripMenuItem.Text = "Group Box"
        '
        'HTMLEditorToolStripMenuItem
        '
        Me.HTMLEditorToolStripMenuItem.Name = "HTMLEditorToolStripMenuItem"
        Me.HTMLEditorToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.HTMLEditorToolStripMenuItem.Text = "HTML Editor"
        '
        'LabelToolStripMenuItem
        '
        Me.LabelToolStripMenuItem.Name = "LabelToolStripMenuItem"
        Me.LabelToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.LabelToolStripMenuItem.Text = "Label"
        '
        'ListViewToolStripMenuItem
        '
        Me.ListViewToolStripMenuItem.Name = "ListViewToolStripMenuItem"
        Me.ListViewToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ListViewToolStripMenuItem.Text = "ListView"
        '
        'PictureBoxToolStripMenuItem
        '
        Me.PictureBoxToolStripMenuItem.Name = "PictureBoxToolStripMenuItem"
        Me.PictureBoxToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.PictureBoxToolStripMenuItem.Text = "Picture Box"
        '
        'PanelToolStripMenuItem1
        '
        Me.PanelToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SinglePanelToolStripMenuItem, Me.PanelListToolStripMenuItem})
        Me.PanelToolStripMenuItem1.Name = "PanelToolStripMenuItem1"
        Me.PanelToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.PanelToolStripMenuItem1.Text = "Panel"
        '
        'SinglePanelToolStripMenuItem
        '
        Me.SinglePanelToolStripMenuItem.Name = "SinglePanelToolStripMenuItem"
        Me.SinglePanelToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.SinglePanelToolStripMenuItem.Text = "Single Panel"
        '
        'PanelListToolStripMenuItem
        '
        Me.PanelListToolStripMenuItem.Name = "PanelListToolStripMenuItem"
        Me.PanelListToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.PanelListToolStripMenuItem.Text = "Panel List"
        '
        'RadioButtonToolStripMenuItem
        '
        Me.RadioButtonToolStripMenuItem.Name = "RadioButtonToolStripMenuItem"
        Me.RadioButtonToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.RadioButtonToolStripMenuItem.Text = "Radio Button"
        '
        'SearchListToolStripMenuItem
        '
        Me.SearchListToolStripMenuItem.Name = "SearchListToolStripMenuItem"
        Me.SearchListToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SearchListToolStripMenuItem.Text = "Search List"
        '
        'TabControlToolStripMenuItem1
        '
        Me.TabControlToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabControlToolStripMenuItem, Me.TabPageToolStripMenuItem})
        Me.TabControlToolStripMenuItem1.Name = "TabControlToolStripMenuItem1"
        Me.TabControlToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.TabControlToolStripMenuItem1.Text = "Tab Control"
        '
        'TabControlToolStripMenuItem
        '
        Me.TabControlToolStripMenuItem.Name = "TabControlToolStripMenuItem"
        Me.TabControlToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.TabControlToolStripMenuItem.Text = "Tab Control"
        '
        'TabPageToolStripMenuItem
        '
        Me.TabPageToolStripMenuItem.Name = "TabPageToolStripMenuItem"
        Me.TabPageToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.TabPageToolStripMenuItem.Text = "Tab Page"
        '
        'TextBoxToolStripMenuItem
        '
        Me.TextBoxToolStripMenuItem.Name = "TextBoxToolStripMenuItem"
        Me.TextBoxToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TextBoxToolStripMenuItem.Text = "Text Box"
        '
        'ToggleSwitchToolStripMenuItem
        '
        Me.ToggleSwitchToolStripMenuItem.Name = "ToggleSwitchToolStripMenuItem"
        Me.ToggleSwitchToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ToggleSwitchToolStripMenuItem.Text = "Toggle Switch"
        '
        'TreeViewToolStripMenuItem
        '
        Me.TreeViewToolStripMenuItem.Name = "TreeViewToolStripMenuItem"
        Me.TreeViewToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TreeViewToolStripMenuItem.Text = "Tree View"
        '
        'WebBrowserToolStripMenuItem
        '
        Me.WebBrowserToolStripMenuItem.Name = "WebBrowserToolStripMenuItem"
        Me.WebBrowserToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.WebBrowserToolStripMenuItem.Text = "WebBrowser"
        '
        'OtherControlsToolStripMenuItem
        '
        Me.OtherControlsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MQTTClientToolStripMenuItem, Me.ScannerToolStripMenuItem})
        Me.OtherControlsToolStripMenuItem.Name = "OtherControlsToolStripMenuItem"
        Me.OtherControlsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.OtherControlsToolStripMenuItem.Text = "Other Controls"
        '
        'MQTTClientToolStripMenuItem
        '
        Me.MQTTClientToolStripMenuItem.Name = "MQTTClientToolStripMenuItem"
        Me.MQTTClientToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.MQTTClientToolStripMenuItem.Text = "MQTT Client"
        '
        'ScannerToolStripMenuItem
        '
        Me.ScannerToolStripMenuItem.Name = "ScannerToolStripMenuItem"
        Me.ScannerToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ScannerToolStripMenuItem.Text = "Scanner"
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Enabled = False
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.PropertiesToolStripMenuItem.Text = "Properties"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelToolStripMenuItem, Me.UpdateExcelToolStripMenuItem, Me.DeveloperToolsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(47, 24)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'ExcelToolStripMenuItem
        '
        Me.ExcelToolStripMenuItem.Name = "ExcelToolStripMenuItem"
        Me.ExcelToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ExcelToolStripMenuItem.Text = "Export Excel"
        '
        'UpdateExcelToolStripMenuItem
        '
        Me.UpdateExcelToolStripMenuItem.Name = "UpdateExcelToolStripMenuItem"
        Me.UpdateExcelToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.UpdateExcelToolStripMenuItem.Text = "Update Excel"
        '
        'DeveloperToolsToolStripMenuItem
        '
        Me.DeveloperToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenerateDataModelToolStripMenuItem})
        Me.DeveloperToolsToolStripMenuItem.Name = "DeveloperToolsToolStripMenuItem"
        Me.DeveloperToolsToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.DeveloperToolsToolStripMenuItem.Text = "Developer Tools"
        '
        'GenerateDataModelToolStripMenuItem
        '
        Me.GenerateDataModelToolStripMenuItem.Name = "GenerateDataModelToolStripMenuItem"
        Me.GenerateDataModelToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.GenerateDataModelToolStripMenuItem.Text = "Generate Data Model"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 520)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(968, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(120, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlNameToolStripMenuItem, Me.PropertiesToolStripMenuItem1, Me.AddColumnToolStripMenuItem, Me.AddTextBoxToolStripMenuItem1, Me.AddComboBoxToolStripMenuItem, Me.AddCheckBoxToolStripMenuItem, Me.AddImageToolStripMenuItem, Me.AddButtonToolStripMenuItem, Me.ToolStripMenuItem1, Me.BringToFrontToolStripMenuItem, Me.SendToBackToolStripMenuItem, Me.ToolStripMenuItem2, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(173, 302)
        '
        'ControlNameToolStripMenuItem
        '
        Me.ControlNameToolStripMenuItem.BackColor = System.Drawing.Color.LightGray
        Me.ControlNameToolStripMenuItem.Enabled = False
        Me.ControlNameToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ControlNameToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ControlNameToolStripMenuItem.Name = "ControlNameToolStripMenuItem"
        Me.ControlNameToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ControlNameToolStripMenuItem.Text = "ControlName"
        '
        'PropertiesToolStripMenuItem1
        '
        Me.PropertiesToolStripMenuItem1.Name = "PropertiesToolStripMenuItem1"
        Me.PropertiesToolStripMenuItem1.Size = New System.Drawing.Size(172, 22)
        Me.PropertiesToolStripMenuItem1.Text = "Properties (Ctrl+P)"
        '
        'AddColumnToolStripMenuItem
        '
        Me.AddColumnToolStripMenuItem.Name = "AddColumnToolStripMenuItem"
        Me.AddColumnToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AddColumnToolStripMenuItem.Text = "Add Column"
        '
        'AddTextBoxToolStripMenuItem1
        '
        Me.AddTextBoxToolStripMenuItem1.Name = "AddTextBoxToolStripMenuItem1"
        Me.AddTextBoxToolStripMenuItem1.Size = New System.Drawing.Size(172, 22)
        Me.AddTextBoxToolStripMenuItem1.Text = "Add TextBox"
        '
        'AddComboBoxToolStripMenuItem
        '
        Me.AddComboBoxToolStripMenuItem.Name = "AddComboBoxToolStripMenuItem"
        Me.AddComboBoxToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AddComboBoxToolStripMenuItem.Text = "Add ComboBox"
        '
        'AddCheckBoxToolStripMenuItem
        '
        Me.AddCheckBoxToolStripMenuItem.Name = "AddCheckBoxToolStripMenuItem"
        Me.AddCheckBoxToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AddCheckBoxToolStripMenuItem.Text = "Add CheckBox"
        '
        'AddImageToolStripMenuItem
        '
        Me.AddImageToolStripMenuItem.Name = "AddImageToolStripMenuItem"
        Me.AddImageToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AddImageToolStripMenuItem.Text = "Add Image"
        '
        'AddButtonToolStripMenuItem
        '
        Me.AddButtonToolStripMenuItem.Name = "AddButtonToolStripMenuItem"
        Me.AddButtonToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AddButtonToolStripMenuItem.Text = "Add Button"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(169, 6)
        '
        'BringToFrontToolStripMenuItem
        '
        Me.BringToFrontToolStripMenuItem.Name = "BringToFrontToolStripMenuItem"
        Me.BringToFrontToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.BringToFrontToolStripMenuItem.Text = "Bring To Front"
        '
        'SendToBackToolStripMenuItem
        '
        Me.SendToBackToolStripMenuItem.Name = "SendToBackToolStripMenuItem"
        Me.SendToBackToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.SendToBackToolStripMenuItem.Text = "Send To Back"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(169, 6)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.CopyToolStripMenuItem.Text = "Copy (Ctrl+C)"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.PasteToolStripMenuItem.Text = "Paste (Ctrl+V)"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'FormComboBox
        '
        Me.FormComboBox.FormattingEnabled = True
        Me.FormComboBox.Location = New System.Drawing.Point(766, 4)
        Me.FormComboBox.Name = "FormComboBox"
        Me.FormComboBox.Size = New System.Drawing.Size(167, 21)
        Me.FormComboBox.Sorted = True
        Me.FormComboBox.TabIndex = 3
        Me.FormComboBox.Visible = False
        '
        'AutoCompleteListBox
        '
        Me.AutoCompleteListBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.AutoCompleteListBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AutoCompleteListBox.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.AutoCompleteListBox.FormattingEnabled = True
        Me.AutoCompleteListBox.Location = New System.Drawing.Point(787, 248)
        Me.AutoCompleteListBox.Name = "AutoCompleteListBox"
        Me.AutoCompleteListBox.Size = New System.Drawing.Size(159, 143)
        Me.AutoCompleteListBox.TabIndex = 6
        Me.AutoCompleteListBox.Visible = False
        '
        'MQTTConnectTimer
        '
        Me.MQTTConnectTimer.Interval = 1000
        '
        'ControlIconImageList
        '
        Me.ControlIconImageList.ImageStream = CType(resources.GetObject("ControlIconImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ControlIconImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ControlIconImageList.Images.SetKeyName(0, "MQTT_Cloud.gif")
        Me.ControlIconImageList.Images.SetKeyName(1, "scannericon.jpg")
        '
        'TextBoxContextMenuStrip
        '
        Me.TextBoxContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem1, Me.PasteToolStripMenuItem1, Me.DeleteToolStripMenuItem1, Me.ToolStripMenuItem3, Me.SelectAllToolStripMenuItem, Me.ToolStripMenuItem4, Me.OpenToolStripMenuItem, Me.OpenInNewPageToolStripMenuItem})
        Me.TextBoxContextMenuStrip.Name = "ContextMenuStrip1"
        Me.TextBoxContextMenuStrip.Size = New System.Drawing.Size(171, 170)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy"
        '
        'PasteToolStripMenuItem1
        '
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.PasteToolStripMenuItem1.Text = "Paste"
        '
        'DeleteToolStripMenuItem1
        '
        Me.DeleteToolStripMenuItem1.Name = "DeleteToolStripMenuItem1"
        Me.DeleteToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.DeleteToolStripMenuItem1.Text = "Delete"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(167, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(167, 6)
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'OpenInNewPageToolStripMenuItem
        '
        Me.OpenInNewPageToolStripMenuItem.Name = "OpenInNewPageToolStripMenuItem"
        Me.OpenInNewPageToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.OpenInNewPageToolStripMenuItem.Text = "Open in new page"
        '
        'ScannerTimeOut
        '
        Me.ScannerTimeOut.Interval = 10000
        '
        'SmallIcons
        '
        Me.SmallIcons.ImageStream = CType(resources.GetObject("SmallIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SmallIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.SmallIcons.Images.SetKeyName(0, "folder.gif")
        Me.SmallIcons.Images.SetKeyName(1, "open.gif")
        Me.SmallIcons.Images.SetKeyName(2, "pageicon.jpg")
        '
        'AccountPropertiesIcon
        '
        Me.AccountPropertiesIcon.Image = CType(resources.GetObject("AccountPropertiesIcon.Image"), System.Drawing.Image)
        Me.AccountPropertiesIcon.Location = New System.Drawing.Point(939, 1)
        Me.AccountPropertiesIcon.Name = "AccountPropertiesIcon"
        Me.AccountPropertiesIcon.Size = New System.Drawing.Size(29, 29)
        Me.AccountPropertiesIcon.TabIndex = 7
        Me.AccountPropertiesIcon.TabStop = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem10, Me.ToolStripMenuItem11})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(128, 48)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(127, 22)
        Me.ToolStripMenuItem10.Text = "Properties"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(127, 22)
        Me.ToolStripMenuItem11.Text = "Logout"
        '
        'RapidSpellAsYouType1
        '
        Me.RapidSpellAsYouType1.AddMenuText = "Add"
        Me.RapidSpellAsYouType1.AllowAnyCase = False
        Me.RapidSpellAsYouType1.AllowMixedCase = False
        Me.RapidSpellAsYouType1.AutoCorrectEnabled = True
        Me.RapidSpellAsYouType1.CheckAsYouType = True
        Me.RapidSpellAsYouType1.CheckCompoundWords = False
        Me.RapidSpellAsYouType1.CheckDisabledTextBoxes = False
        Me.RapidSpellAsYouType1.CheckReadOnlyTextBoxes = False
        Me.RapidSpellAsYouType1.ConsiderationRange = 500
        Me.RapidSpellAsYouType1.ContextMenuStripEnabled = True
        Me.RapidSpellAsYouType1.DictFilePath = Nothing
        Me.RapidSpellAsYouType1.FindCapitalizedSuggestions = True
        Me.RapidSpellAsYouType1.GUILanguage = CType(0, Keyoti.RapidSpell.LanguageType)
        Me.RapidSpellAsYouType1.IgnoreAllMenuText = "Ignore All"
        Me.RapidSpellAsYouType1.IgnoreCapitalizedWords = False
        Me.RapidSpellAsYouType1.IgnoreIncorrectSentenceCapitalization = False
        Me.RapidSpellAsYouType1.IgnoreInEnglishLowerCaseI = False
        Me.RapidSpellAsYouType1.IgnoreMenuText = "Ignore"
        Me.RapidSpellAsYouType1.IgnoreURLsAndEmailAddresses = True
        Me.RapidSpellAsYouType1.IgnoreWordsWithDigits = True
        Me.RapidSpellAsYouType1.IgnoreXML = False
        Me.RapidSpellAsYouType1.IncludeUserDictionaryInSuggestions = False
        Me.RapidSpellAsYouType1.LanguageParser = CType(0, Keyoti.RapidSpell.LanguageType)
        Me.RapidSpellAsYouType1.LookIntoHyphenatedText = True
        Me.RapidSpellAsYouType1.OptionsEnabled = True
        Me.RapidSpellAsYouType1.OptionsFileName = "RapidSpell_UserSettings.xml"
        Me.RapidSpellAsYouType1.OptionsStorageLocation = CType(0, Keyoti.RapidSpell.Options.UserOptions.StorageType)
        Me.RapidSpellAsYouType1.RemoveDuplicateWordText = "Remove duplicate word"
        Me.RapidSpellAsYouType1.SeparateHyphenWords = False
        Me.RapidSpellAsYouType1.ShowAddMenuOption = True
        Me.RapidSpellAsYouType1.ShowCutCopyPasteMenuOnTextBoxBase = True
        Me.RapidSpellAsYouType1.ShowSuggestionsContextMenu = True
        Me.RapidSpellAsYouType1.ShowSuggestionsWhenTextIsSelected = False
        Me.RapidSpellAsYouType1.SuggestionsMethod = CType(1, Keyoti.RapidSpell.SuggestionsMethodType)
        Me.RapidSpellAsYouType1.SuggestSplitWords = True
        Me.RapidSpellAsYouType1.TextBoxBase = Nothing
        Me.RapidSpellAsYouType1.TextComponent = Nothing
        Me.RapidSpellAsYouType1.UnderlineColor = System.Drawing.Color.Red
        Me.RapidSpellAsYouType1.UnderlineStyle = CType(3, Keyoti.RapidSpell.UnderlineStyle)
        Me.RapidSpellAsYouType1.UpdateAllTextBoxes = True
        Me.RapidSpellAsYouType1.UserDictionaryFile = Nothing
        Me.RapidSpellAsYouType1.V2Parser = True
        Me.RapidSpellAsYouType1.WarnDuplicates = True
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'PrintWebView
        '
        Me.PrintWebView.AllowExternalDrop = True
        Me.PrintWebView.CreationProperties = Nothing
        Me.PrintWebView.DefaultBackgroundColor = System.Drawing.Color.White
        Me.PrintWebView.Location = New System.Drawing.Point(787, 219)
        Me.PrintWebView.Name = "PrintWebView"
        Me.PrintWebView.Size = New System.Drawing.Size(75, 23)
        Me.PrintWebView.TabIndex = 9
        Me.PrintWebView.Visible = False
        Me.PrintWebView.ZoomFactor = 1.0R
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(968, 542)
        Me.Controls.Add(Me.PrintWebView)
        Me.Controls.Add(Me.AccountPropertiesIcon)
        Me.Controls.Add(Me.AutoCompleteListBox)
        Me.Controls.Add(Me.FormComboBox)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Main Form"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TextBoxContextMenuStrip.ResumeLayout(False)
        CType(Me.AccountPropertiesIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.PrintWebView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
