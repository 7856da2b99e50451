' Declares the completion events of a SOAP web service client. The class inherits
' SoapHttpClientProtocol, which supplies the HTTP transport and settings such as the URL,
' credentials and timeout. Each event is typed by its own delegate, so any handler attached to an
' event must match that delegate's signature. Option Strict Off permits late binding and implicit
' narrowing conversions throughout this file.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GeneralServices
    
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' An event with no attached handlers goes nowhere, because Visual Basic's RaiseEvent does
        ''' nothing when the handler list is empty.
        ''' </summary>
        Public Event GetMagentoProductVisibilityCompleted As GetMagentoProductVisibilityCompletedEventHandler
        
        Public Event SetMagentoProductVisibilityCompleted As SetMagentoProductVisibilityCompletedEventHandler
        
        Public Event GetMagentoInStockStatusCompleted As GetMagentoInStockStatusCompletedEventHandler
        
        Public Event SetMagentoInStockStatusCompleted As SetMagentoInStockStatusCompletedEventHandler
        
        Public Event SetMagentoMaxSaleCompleted As SetMagentoMaxSaleCompletedEventHandler
        
        Public Event SetMagentoTaxCodeCompleted As SetMagentoTaxCodeCompletedEventHandler
        
        Public Event ShipShopifyCompleted As ShipShopifyCompletedEventHandler
        
        Public Event SendPasswordResetEmailCompleted As SendPasswordResetEmailCompletedEventHandler
        
        Public Event SendEMailCompleted As SendEMailCompletedEventHandler
        
        ''' <summary>
        ''' The order in which these events are declared has no effect on when or how they fire.
        ''' </summary>
        Public Event EasyPostStartTrackingCompleted As EasyPostStartTrackingCompletedEventHandler
        
        Public Event EasyPostShipmentIDCompleted As EasyPostShipmentIDCompletedEventHandler
        
        Public Event TrackingWavCompleted As TrackingWavCompletedEventHandler
        
        Public Event AddressValidationCompleted As AddressValidationCompletedEventHandler
        
        Public Event CorrectAddressCompleted As CorrectAddressCompletedEventHandler
        
        Public Event GetEasyPostShipmentCompleted As GetEasyPostShipmentCompletedEventHandler
        
        Public Event ReturnLabelCompleted As ReturnLabelCompletedEventHandler
        
        Public Event EasyPostGetManifestCompleted As EasyPostGetManifestCompletedEventHandler
        
        Public Event EasyPostGetCarriersCompleted As EasyPostGetCarriersCompletedEventHandler
        
        Public Event EasyPostRefundCompleted As EasyPostRefundCompletedEventHandler
        
        Public Event EasyPostCreateBatchCompleted As EasyPostCreateBatchCompletedEventHandler
        
        Public Event EasyPostCreateManifestCompleted As EasyPostCreateManifestCompletedEventHandler
        
        ''' <summary>
        ''' A new operation's event needs a delegate type with the matching CompletedEventHandler
        ''' name to exist before this declaration will compile.
        ''' </summary>
        Public Event ManualRatesV3Completed As ManualRatesV3CompletedEventHandler
        
    End Class
    
End Namespace
