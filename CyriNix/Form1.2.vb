' Holds the form's state, including user session and connection settings, MQTT client lists and
' barcode-scan flags, together with its constructor and a Dispose override that releases the
' components container before the base form.
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.text
Imports uPLibrary.Networking.M2Mqtt
Imports uPLibrary.Networking.M2Mqtt.Messages
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Imports System.Security
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports CyriNix.GeneralServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Properties"
    ''' <summary>
    ''' Field initializers create these objects for each form instance before InitializeComponent
    ''' runs in the constructor.
    ''' </summary>
    Public GeneralServices As CyriNix.GeneralServices.GeneralServices = New CyriNix.GeneralServices.GeneralServices
    Public DBType As String = "MSSQL"
    Public Encrypt As New Encrypt


    Public APIToken As String = "YOUR_API_TOKEN"
    Public APIUser As String = ""
    Public APIPassword As String = ""

    Private MacAddress As String = ""
    Public LoggedInUserName As String = ""
    Public SecurityGroup As String = ""

    Public UserEmailAddress As String = ""
    Public UserPhone As String = ""

    ''' <summary>
    ''' Both flags start True, so reads before any assignment see two-factor required and text
    ''' opt-in enabled.
    ''' </summary>
    Public TwoFactorAuthenticationRequired As Boolean = True
    Public TextOptIn As Boolean = True

    Public CompanyNbr As Long = 0

    Public ServerDirectory As String = ""

    Public WebAddress As String = ""

    Public TwilioUser As String = ""
    Public TwilioPWD As String = ""
    Public TwilioPhoneNumber As String = ""

    ' Form, control and column properties for style handling
    Public SelectedForm As String = ""
    Public SelectedApplication As String = ""

#End Region

#Region "Form Events"
    Public MousePositionX As Integer = 0
    Public MousePositionY As Integer = 0

#End Region

#Region "Controls and Methods"
    ' MQTT Subscribe Panel Services
    Private Property MQTTClients As New List(Of uPLibrary.Networking.M2Mqtt.MqttClient)
    ''' <summary>
    ''' Separate from MQTTClients, so code pairing clients with IDs by position must change both
    ''' lists together.
    ''' </summary>
    Private MQTTClientIds As New List(Of String)

#End Region

#Region "Scanning Framework Objects"
    ' Module-level declarations for barcode scanning
    Private HandleScanning As Boolean = False
    Private isScanning As Boolean = False
    ''' <summary>
    ''' This buffer is created once per form and never replaced here, so characters persist across
    ''' scans unless cleared.
    ''' </summary>
    Private scanBuffer As New StringBuilder()
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
