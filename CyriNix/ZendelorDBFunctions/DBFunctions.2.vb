' Points a SOAP web service client at the endpoint from application settings and keeps its
' default-credentials setting in step with that endpoint. The constructor and both shadowed
' setters share a flag that records whether the caller chose credentials.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions
    
    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.CyriNix_ZendelorDBFunctions_DBFunctions
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Default credentials are turned on automatically here, so the flag stays false
                ' and a later Url change may undo them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only on a move from a local-check URL to one failing it,
                ' and only if the caller never set them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        '''<remarks/>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Marking the choice as explicit stops the Url setter from overriding it later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
    End Class
    
End Namespace
