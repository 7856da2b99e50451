Option Strict On
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GeneralServices
    
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
    End Class
    
End Namespace
