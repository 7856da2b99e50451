' Declares the fields of the main form's partial class: menu items, timers, image lists, a spell
' checker, a directory searcher and a WebView2 used for printing, plus public state shared across
' the form. Each field declared WithEvents can have its events handled by methods that use a
' Handles clause naming it. Reassigning such a field moves those handlers to the new object. The
' public fields hold the database connection and command, the current selection, the clipboard of
' copied designer items and the last scanned barcode, so other code can read and set them
' directly.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Linq.Expressions
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text
Imports SharedClass
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Microsoft.Web.WebView2.Core
Imports uPLibrary.Networking.M2Mqtt
Imports uPLibrary.Networking.M2Mqtt.Messages
Imports Newtonsoft.Json
Imports System.Drawing.Printing
Imports CyriNix.GeneralServices
Imports Keyoti.RapidSpell
Imports Microsoft.Web.WebView2.WinForms


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for the form's non-visual components, such as the timers and image lists, so they
    ''' can be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AutoCompleteListBox As ListBox
    Friend WithEvents ListViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CalendarToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebBrowserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddColumnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddTextBoxToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AddComboBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddCheckBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddImageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddButtonToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateTimePickerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BringToFrontToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendToBackToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch controls
    ''' without marshalling.
    ''' </summary>
    Friend WithEvents MQTTConnectTimer As System.Windows.Forms.Timer
    Friend WithEvents OtherControlsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MQTTClientToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ControlIconImageList As ImageList
    Friend WithEvents TextBoxContextMenuStrip As ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents OpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenInNewPageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ApplicationsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScannerToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Also a Windows Forms timer, so its Tick runs on the UI thread in step with keyboard input
    ''' from the scanner.
    ''' </summary>
    Friend WithEvents ScannerTimeOut As System.Windows.Forms.Timer
    Friend WithEvents SmallIcons As ImageList
    Friend WithEvents AccountPropertiesIcon As PictureBox
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents DeveloperToolsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GenerateDataModelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToggleSwitchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TreeViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RapidSpellAsYouType1 As Keyoti.RapidSpell.RapidSpellAsYouType
    ''' <summary>
    ''' Runs LDAP queries against a directory service; results depend on its SearchRoot and Filter
    ''' at the time of the search.
    ''' </summary>
    Friend WithEvents DirectorySearcher1 As System.DirectoryServices.DirectorySearcher
    Friend WithEvents SearchListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InventoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdministrationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FulfillmentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CallCenterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FinancialsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PayablesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReceivablesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CleanProjectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PublishToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HTMLEditorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerticleBarChartToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VersionUpdateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpdateExcelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    ''' <summary>
    ''' CoreWebView2 stays Nothing until EnsureCoreWebView2Async has completed, so printing through
    ''' this control must wait for that initialisation.
    ''' </summary>
    Friend WithEvents PrintWebView As Microsoft.Web.WebView2.WinForms.WebView2

    ''' <summary>
    ''' Typed as the provider-neutral base classes, so either a SqlClient or an OleDb connection and
    ''' command can be stored here.
    ''' </summary>
    Public SQLConnection As DbConnection
    Public SQLCommand As DbCommand
    ''' <summary>
    ''' Dim at class level makes this Private; the array is Nothing until it is assigned.
    ''' </summary>
    Dim INIRecords() As String
    Public LastActiveForm As Form
    Public PreviousSelectedForm As Class1.Form
    Public Forms As Class1.Forms
    ''' <summary>
    ''' Nothing when no control is selected, so readers must check for Nothing before using it.
    ''' </summary>
    Public SelectedControl As Control
    Public SelectedColumn As DataGridViewColumn
    Public SelectedListViewColumn As ColumnHeader
    ''' <summary>
    ''' Copied items live in these fields until replaced, so one copy can be pasted more than once.
    ''' </summary>
    Public CopiedControl As Class1.FormControl
    Public CopiedColumn As Class1.controlColumns
    ''' <summary>
    ''' Point is a value type, so this starts at (0, 0) rather than Nothing.
    ''' </summary>
    Private offset As Point

    ' The flag to indicate whether we should handle scanning or not

    Public ScannedBarcode As String
End Class
