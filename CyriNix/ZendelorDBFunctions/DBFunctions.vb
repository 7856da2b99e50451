' Declares the state side of a SOAP-over-HTTP client proxy: a partial class that inherits
' System.Web.Services.Protocols.SoapHttpClientProtocol, which supplies transport, XML
' serialization and the Url, Timeout and credential settings. For each operation name it holds a
' private SendOrPostCallback field and a public ...Completed event, the two pieces of the
' event-based asynchronous pattern the base class supports through InvokeAsync. In that pattern a
' caller attaches a handler to the event and starts the asynchronous call. The base class then
' runs the callback through the AsyncOperation captured when the call began. Every partial
' declaration of the class compiles into this one type and shares these fields and events.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DBFunctionsSoap", [Namespace]:="http://www.zendelor-tech.com/webservices/")>  _
    Partial Public Class DBFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The class attributes shape tooling, not what goes over the wire. DebuggerStepThrough
        ''' makes the debugger step over its members instead of into them, and
        ''' DesignerCategory("code") keeps the editor from opening this Component subclass in the
        ''' visual designer. WebServiceBinding's Name and Namespace must match the binding in the
        ''' service description; if they drift, request elements and SOAP actions stop matching what
        ''' the server expects and calls fail with a fault.
        ''' </summary>
        Private EMailSubscriptionDeclineOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Each field of this kind holds a SendOrPostCallback, a delegate taking a single Object
        ''' state argument. As a reference-typed field it is Nothing when the proxy is constructed,
        ''' so whatever hands it to the base class must create it before first use.
        ''' </summary>
        Private EMailSubscriptionExpiringCCOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' These callback fields are private, so callers and subclasses cannot reach them. Renaming
        ''' one means renaming every use of it in any partial declaration of the class, since all of
        ''' them compile into one type.
        ''' </summary>
        Private EMailSubscriptionCancelPaymentOperationCompleted As System.Threading.SendOrPostCallback

        Private EMailSubscriptionCancelCustomerOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' When InvokeAsync runs a callback like this, it goes through the AsyncOperation captured
        ''' at the start of the call. Under a Windows Forms or WPF SynchronizationContext it
        ''' therefore runs on the UI thread; with no context, as in a console program or a service,
        ''' it runs on a thread-pool thread.
        ''' </summary>
        Private GetGiftCardOperationCompleted As System.Threading.SendOrPostCallback

        Private CopyLineNbrOperationCompleted As System.Threading.SendOrPostCallback

        Private PasteLineNbrOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateGiftCardOperationCompleted As System.Threading.SendOrPostCallback

        Private CreditApplePayOperationCompleted As System.Threading.SendOrPostCallback

        Private CreditGooglePayOperationCompleted As System.Threading.SendOrPostCallback

        Private CreditShopifyOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The base class tracks pending asynchronous calls by their userState object, so two
        ''' overlapping calls on one proxy instance must each pass a distinct userState. Reusing one
        ''' userState object for calls that overlap makes InvokeAsync throw an ArgumentException
        ''' instead of starting the second call.
        ''' </summary>
        Private GetISODateOperationCompleted As System.Threading.SendOrPostCallback

        Private VendorPriceUpdateOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateVCalendarOperationCompleted As System.Threading.SendOrPostCallback

        Private RespondVCalendarOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnEMailRulesOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnEMailScoreOperationCompleted As System.Threading.SendOrPostCallback

        Private FindAccountByGPSOperationCompleted As System.Threading.SendOrPostCallback

        Private LogGPSDatasetOperationCompleted As System.Threading.SendOrPostCallback

        Private LogGPSOperationCompleted As System.Threading.SendOrPostCallback

        Private GetTimeclockUsersOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateUsersOperationCompleted As System.Threading.SendOrPostCallback

        Private PunchInOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' PunchIn and PunchIn2 each get their own callback field, as do the other names that
        ''' differ only by a digit or a V2/V3 suffix. They are separate members, so nothing stored
        ''' for one is reused by the other.
        ''' </summary>
        Private PunchIn2OperationCompleted As System.Threading.SendOrPostCallback

        Private PunchOutOperationCompleted As System.Threading.SendOrPostCallback

        Private PunchOut2OperationCompleted As System.Threading.SendOrPostCallback

        Private CreateAlertOperationCompleted As System.Threading.SendOrPostCallback

        Private StartTroubleTicketOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateTroubleTicketOperationCompleted As System.Threading.SendOrPostCallback

        Private SyncTroubleTicketOperationCompleted As System.Threading.SendOrPostCallback

        Private TaskPunchInOperationCompleted As System.Threading.SendOrPostCallback

        Private TaskPunchOutOperationCompleted As System.Threading.SendOrPostCallback

        Private SetMileageOperationCompleted As System.Threading.SendOrPostCallback

        Private SetEmployeeExpenseOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Visual Basic identifiers are case-insensitive, so getTripDistanceOperationCompleted and
        ''' a would-be GetTripDistanceOperationCompleted are one name. Adding a differently cased
        ''' twin, here or for createTSEdit and changeTSEdit, fails as a duplicate declaration rather
        ''' than producing a second field.
        ''' </summary>
        Private getTripDistanceOperationCompleted As System.Threading.SendOrPostCallback

        Private createTSEditOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateInvoiceLineOperationCompleted As System.Threading.SendOrPostCallback

        Private changeTSEditOperationCompleted As System.Threading.SendOrPostCallback

        Private BillTSEditOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateCustomerOperationCompleted As System.Threading.SendOrPostCallback

        Private TripleDESEncodeOperationCompleted As System.Threading.SendOrPostCallback

        Private TripleDESDecodeOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The base class's CancelAsync takes the userState that was passed when an asynchronous
        ''' call started and cancels that pending call. Only calls started through the asynchronous
        ''' path can be cancelled this way; a synchronous call blocks its caller until it returns,
        ''' fails or times out.
        ''' </summary>
        Private TokenizeCCOperationCompleted As System.Threading.SendOrPostCallback

        Private ChargeCCOperationCompleted As System.Threading.SendOrPostCallback

        Private ChargeCCTokenOperationCompleted As System.Threading.SendOrPostCallback

        Private ChargeSubscriptionOperationCompleted As System.Threading.SendOrPostCallback

        Private VoidCCOperationCompleted As System.Threading.SendOrPostCallback

        Private CreditPayPalOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' CreditPayPal and CreditPayPalV2 keep separate callbacks, so moving callers to the V2
        ''' name leaves the older field and its event in place. Deleting the older pair is a compile
        ''' error for any code that still refers to either of them.
        ''' </summary>
        Private CreditPayPalV2OperationCompleted As System.Threading.SendOrPostCallback

        Private CreditCCOperationCompleted As System.Threading.SendOrPostCallback

        Private ChargeECheckOperationCompleted As System.Threading.SendOrPostCallback

        Private CreditECheckOperationCompleted As System.Threading.SendOrPostCallback

        Private CreditAffirmOperationCompleted As System.Threading.SendOrPostCallback

        Private CreditSplititOperationCompleted As System.Threading.SendOrPostCallback

        Private ChargeInvoice2OperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnCallMetricsOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnPhonePresenceOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnPunchinStatusOperationCompleted As System.Threading.SendOrPostCallback

        Private AddDialCampaignOperationCompleted As System.Threading.SendOrPostCallback

        Private AddDialCampaignV2OperationCompleted As System.Threading.SendOrPostCallback

        Private AddDialCampaignV3OperationCompleted As System.Threading.SendOrPostCallback

        Private PulseRegistrationOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateOrderSoapOperationCompleted As System.Threading.SendOrPostCallback

        Private PlaceOrderSoapOperationCompleted As System.Threading.SendOrPostCallback

        Private EMailCampaignOperationCompleted As System.Threading.SendOrPostCallback

        Private EMailTemplateOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Url, Timeout, credentials and CookieContainer, inherited from the base class, are
        ''' settings of the proxy object and apply to every operation it calls. Changing one affects
        ''' calls started afterwards on that object only, never on another proxy instance.
        ''' </summary>
        Private ReturnDatasetSharedDBOperationCompleted As System.Threading.SendOrPostCallback

        Private ExecuteNonQuerySharedDBOperationCompleted As System.Threading.SendOrPostCallback

        Private ChargeCCManualStrOperationCompleted As System.Threading.SendOrPostCallback

        Private ChargeECheckManualStrOperationCompleted As System.Threading.SendOrPostCallback

        Private DisconnectAppOperationCompleted As System.Threading.SendOrPostCallback

        Private ConnectAppOperationCompleted As System.Threading.SendOrPostCallback

        Private PulseAppOperationCompleted As System.Threading.SendOrPostCallback

        Private PulseAppV2OperationCompleted As System.Threading.SendOrPostCallback

        Private VerifyAppOperationCompleted As System.Threading.SendOrPostCallback

        Private SyncCategoryOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' These plain fields carry no locking of their own, and instance members of the base class
        ''' are not guaranteed thread-safe. Any coordination of one proxy used from several threads
        ''' at once therefore falls to its callers.
        ''' </summary>
        Private SyncInventoryOperationCompleted As System.Threading.SendOrPostCallback

        Private SyncVendorOperationCompleted As System.Threading.SendOrPostCallback

        Private SyncPromocodeOperationCompleted As System.Threading.SendOrPostCallback

        Private ValidateEMailOperationCompleted As System.Threading.SendOrPostCallback

        Private GetTrackingOperationCompleted As System.Threading.SendOrPostCallback

        Private GetTrackingStringOperationCompleted As System.Threading.SendOrPostCallback

        Private GetTrackingDatasetOperationCompleted As System.Threading.SendOrPostCallback

        Private BlobUpdateOperationCompleted As System.Threading.SendOrPostCallback

        Private CreditAmazonPayOperationCompleted As System.Threading.SendOrPostCallback

        Private ISCAMattressOperationCompleted As System.Threading.SendOrPostCallback

        Private CreditGiftCardOperationCompleted As System.Threading.SendOrPostCallback

        Private CalculateDiscountOperationCompleted As System.Threading.SendOrPostCallback

        Private GetFreeGiftCardOperationCompleted As System.Threading.SendOrPostCallback

        Private SplitShippingDocsOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The Timeout property inherited from the base class defaults to 100,000 milliseconds. A
        ''' synchronous call that waits longer throws a WebException on the calling thread instead
        ''' of returning a result.
        ''' </summary>
        Private GetItemQuantitiesOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnShippingOptionsOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnShippingOptionsV2OperationCompleted As System.Threading.SendOrPostCallback

        Private RefundBreadFinanceOperationCompleted As System.Threading.SendOrPostCallback

        Private SendMQTTOperationCompleted As System.Threading.SendOrPostCallback

        Private AllowIPOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnDataSetFromXMLOperationCompleted As System.Threading.SendOrPostCallback

        Private ReadRegOperationCompleted As System.Threading.SendOrPostCallback

        Private CurrentDateTimeOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCompanyOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCompanyTableOperationCompleted As System.Threading.SendOrPostCallback

        Private GetAllCompaniesOperationCompleted As System.Threading.SendOrPostCallback

        Private CreatePDF2OperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnDatasetOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnDatasetStringOperationCompleted As System.Threading.SendOrPostCallback

        Private ExecuteScalarOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnSQLOperationCompleted As System.Threading.SendOrPostCallback

        Private ExecuteNonQueryOperationCompleted As System.Threading.SendOrPostCallback

        Private ExecuteNonQueryLoginDBOperationCompleted As System.Threading.SendOrPostCallback

        Private PasswordHashOperationCompleted As System.Threading.SendOrPostCallback

        Private VerifyPasswordHashOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnUserOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnUsersOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnSessionDataOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnInventoryPricingOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnInventoryPricingV2OperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnCurrenciesOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnCurrenciesAllOperationCompleted As System.Threading.SendOrPostCallback

        Private CallExchangeRateAPIOperationCompleted As System.Threading.SendOrPostCallback

        Private GetExchangeRateOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnCircuitStatusOperationCompleted As System.Threading.SendOrPostCallback

        Private SetCircuitStatusOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnConferenceStatusOperationCompleted As System.Threading.SendOrPostCallback

        Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback

        Private ReturnLocalTimeOperationCompleted As System.Threading.SendOrPostCallback

        Private EMailStatementOperationCompleted As System.Threading.SendOrPostCallback

        Private EMailStatementV2OperationCompleted As System.Threading.SendOrPostCallback

        Private EMailShipmentV2OperationCompleted As System.Threading.SendOrPostCallback

        Private EMailLateShipmentOperationCompleted As System.Threading.SendOrPostCallback

        Private EMailInvoiceOperationCompleted As System.Threading.SendOrPostCallback

        Private EMailInvoice2OperationCompleted As System.Threading.SendOrPostCallback

        Private EMailQuoteOperationCompleted As System.Threading.SendOrPostCallback

        Private EMailQuote1OperationCompleted As System.Threading.SendOrPostCallback

        Private EMailReceiptOperationCompleted As System.Threading.SendOrPostCallback

        Private EMailReceiptV2OperationCompleted As System.Threading.SendOrPostCallback

        Private EMailRMAReceiptOperationCompleted As System.Threading.SendOrPostCallback

        Private SendEMailTestOperationCompleted As System.Threading.SendOrPostCallback

        Private SendEMailOperationCompleted As System.Threading.SendOrPostCallback

        Private SendEMail2OperationCompleted As System.Threading.SendOrPostCallback

        Private SendEMailWithPDFOperationCompleted As System.Threading.SendOrPostCallback

        Private GetDataDictionaryOperationCompleted As System.Threading.SendOrPostCallback

        Private GetCostOperationCompleted As System.Threading.SendOrPostCallback

        Private GetPriceOperationCompleted As System.Threading.SendOrPostCallback

        Private GetPriceByCurrencyOperationCompleted As System.Threading.SendOrPostCallback

        Private GetPriceIDOperationCompleted As System.Threading.SendOrPostCallback

        Private GetPriceWithDiscountOperationCompleted As System.Threading.SendOrPostCallback

        Private PostGLOperationCompleted As System.Threading.SendOrPostCallback

        Private GetSalesTaxOperationCompleted As System.Threading.SendOrPostCallback

        Private DollarDescriptionOperationCompleted As System.Threading.SendOrPostCallback

        Private CheckAvailabilityOperationCompleted As System.Threading.SendOrPostCallback

        Private RecordErrorOperationCompleted As System.Threading.SendOrPostCallback

        Private CopyFileOperationCompleted As System.Threading.SendOrPostCallback

        Private KillFileOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateVendorReceiptOperationCompleted As System.Threading.SendOrPostCallback

        Private ProcessVendorReceiptOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateSalesLeadOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateVendorASNOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateVendorInvoiceOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateInvoiceOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateUsageOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateInvoiceLineOperationCompleted As System.Threading.SendOrPostCallback

        Private CreateSearchDataOperationCompleted As System.Threading.SendOrPostCallback

        Private TotalInvoiceOperationCompleted As System.Threading.SendOrPostCallback

        Private DeleteInvoiceOperationCompleted As System.Threading.SendOrPostCallback

        Private EpicPayResponseTimeOperationCompleted As System.Threading.SendOrPostCallback

        Private TaxifyResponseTimeOperationCompleted As System.Threading.SendOrPostCallback

        Private TotalInvoiceTestOperationCompleted As System.Threading.SendOrPostCallback

        Private PostSalesTaxOperationCompleted As System.Threading.SendOrPostCallback

        Private PostSalesTaxResultsOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' A Boolean field that is False when the proxy is constructed; being private, it can be
        ''' set only by code inside this class. It is a separate value from the base class's
        ''' UseDefaultCredentials property, which, when True, sends the current Windows identity's
        ''' credentials with each request.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Each Public Event is declared with its own delegate type, and Visual Basic generates add
        ''' and remove accessors plus a hidden backing delegate for it. Raising an event with no
        ''' handler attached does nothing, so a completion nobody subscribed to passes unnoticed.
        ''' </summary>
        Public Event EMailSubscriptionDeclineCompleted As EMailSubscriptionDeclineCompletedEventHandler

        Public Event EMailSubscriptionExpiringCCCompleted As EMailSubscriptionExpiringCCCompletedEventHandler

        Public Event EMailSubscriptionCancelPaymentCompleted As EMailSubscriptionCancelPaymentCompletedEventHandler

        Public Event EMailSubscriptionCancelCustomerCompleted As EMailSubscriptionCancelCustomerCompletedEventHandler

        ''' <summary>
        ''' Handlers attach with AddHandler, or with a Handles clause when the proxy is held in a
        ''' WithEvents variable. Either way the handler must be in place before the asynchronous
        ''' call starts, or a quick completion can be raised before anyone listens.
        ''' </summary>
        Public Event GetGiftCardCompleted As GetGiftCardCompletedEventHandler

        Public Event CopyLineNbrCompleted As CopyLineNbrCompletedEventHandler

        Public Event PasteLineNbrCompleted As PasteLineNbrCompletedEventHandler

        Public Event CreateGiftCardCompleted As CreateGiftCardCompletedEventHandler

        Public Event CreditApplePayCompleted As CreditApplePayCompletedEventHandler

        Public Event CreditGooglePayCompleted As CreditGooglePayCompletedEventHandler

        Public Event CreditShopifyCompleted As CreditShopifyCompletedEventHandler

        Public Event GetISODateCompleted As GetISODateCompletedEventHandler

        Public Event VendorPriceUpdateCompleted As VendorPriceUpdateCompletedEventHandler

        Public Event CreateVCalendarCompleted As CreateVCalendarCompletedEventHandler

        Public Event RespondVCalendarCompleted As RespondVCalendarCompletedEventHandler

        ''' <summary>
        ''' An attached handler is referenced by the proxy's backing delegate. A long-lived proxy
        ''' therefore keeps the handler's target object, such as a form, alive until RemoveHandler
        ''' detaches it or the proxy itself becomes unreachable.
        ''' </summary>
        Public Event ReturnEMailRulesCompleted As ReturnEMailRulesCompletedEventHandler

        Public Event ReturnEMailScoreCompleted As ReturnEMailScoreCompletedEventHandler

        Public Event FindAccountByGPSCompleted As FindAccountByGPSCompletedEventHandler

        Public Event LogGPSDatasetCompleted As LogGPSDatasetCompletedEventHandler

        Public Event LogGPSCompleted As LogGPSCompletedEventHandler

        Public Event GetTimeclockUsersCompleted As GetTimeclockUsersCompletedEventHandler

        Public Event CreateUsersCompleted As CreateUsersCompletedEventHandler

        Public Event PunchInCompleted As PunchInCompletedEventHandler

        ''' <summary>
        ''' Handlers on PunchInCompleted and PunchIn2Completed are independent: subscribing to one
        ''' does not subscribe to the other. Code that switches to a numbered or versioned operation
        ''' must move its handler to the matching event as well.
        ''' </summary>
        Public Event PunchIn2Completed As PunchIn2CompletedEventHandler

        Public Event PunchOutCompleted As PunchOutCompletedEventHandler

        Public Event PunchOut2Completed As PunchOut2CompletedEventHandler

        Public Event CreateAlertCompleted As CreateAlertCompletedEventHandler

        Public Event StartTroubleTicketCompleted As StartTroubleTicketCompletedEventHandler

        Public Event CreateTroubleTicketCompleted As CreateTroubleTicketCompletedEventHandler

        Public Event SyncTroubleTicketCompleted As SyncTroubleTicketCompletedEventHandler

        Public Event TaskPunchInCompleted As TaskPunchInCompletedEventHandler

        Public Event TaskPunchOutCompleted As TaskPunchOutCompletedEventHandler

        Public Event SetMileageCompleted As SetMileageCompletedEventHandler

        Public Event SetEmployeeExpenseCompleted As SetEmployeeExpenseCompletedEventHandler

        ''' <summary>
        ''' Event names are case-insensitive too, so a Handles clause written as
        ''' proxy.GetTripDistanceCompleted binds to this getTripDistanceCompleted event. Callers in
        ''' case-sensitive languages such as C# must use the exact casing declared here.
        ''' </summary>
        Public Event getTripDistanceCompleted As getTripDistanceCompletedEventHandler

        Public Event createTSEditCompleted As createTSEditCompletedEventHandler

        Public Event UpdateInvoiceLineCompleted As UpdateInvoiceLineCompletedEventHandler

        Public Event changeTSEditCompleted As changeTSEditCompletedEventHandler

        Public Event BillTSEditCompleted As BillTSEditCompletedEventHandler

        Public Event UpdateCustomerCompleted As UpdateCustomerCompletedEventHandler

        Public Event TripleDESEncodeCompleted As TripleDESEncodeCompletedEventHandler

        Public Event TripleDESDecodeCompleted As TripleDESDecodeCompletedEventHandler

        Public Event TokenizeCCCompleted As TokenizeCCCompletedEventHandler

        ''' <summary>
        ''' Several handlers on one event run one after another in the order they were added, on the
        ''' thread that raises the event. If one throws, the later ones do not run, and the
        ''' exception surfaces on that thread, which under a UI context is the UI thread.
        ''' </summary>
        Public Event ChargeCCCompleted As ChargeCCCompletedEventHandler

        Public Event ChargeCCTokenCompleted As ChargeCCTokenCompletedEventHandler

        Public Event ChargeSubscriptionCompleted As ChargeSubscriptionCompletedEventHandler

        Public Event VoidCCCompleted As VoidCCCompletedEventHandler

        Public Event CreditPayPalCompleted As CreditPayPalCompletedEventHandler

        Public Event CreditPayPalV2Completed As CreditPayPalV2CompletedEventHandler

        Public Event CreditCCCompleted As CreditCCCompletedEventHandler

        Public Event ChargeECheckCompleted As ChargeECheckCompletedEventHandler

        Public Event CreditECheckCompleted As CreditECheckCompletedEventHandler

        Public Event CreditAffirmCompleted As CreditAffirmCompletedEventHandler

        Public Event CreditSplititCompleted As CreditSplititCompletedEventHandler

        Public Event ChargeInvoice2Completed As ChargeInvoice2CompletedEventHandler

        Public Event ReturnCallMetricsCompleted As ReturnCallMetricsCompletedEventHandler

        Public Event ReturnPhonePresenceCompleted As ReturnPhonePresenceCompletedEventHandler

        Public Event ReturnPunchinStatusCompleted As ReturnPunchinStatusCompletedEventHandler

        Public Event AddDialCampaignCompleted As AddDialCampaignCompletedEventHandler

        Public Event AddDialCampaignV2Completed As AddDialCampaignV2CompletedEventHandler

        Public Event AddDialCampaignV3Completed As AddDialCampaignV3CompletedEventHandler

        Public Event PulseRegistrationCompleted As PulseRegistrationCompletedEventHandler

        Public Event UpdateOrderSoapCompleted As UpdateOrderSoapCompletedEventHandler

        Public Event PlaceOrderSoapCompleted As PlaceOrderSoapCompletedEventHandler

        Public Event EMailCampaignCompleted As EMailCampaignCompletedEventHandler

        Public Event EMailTemplateCompleted As EMailTemplateCompletedEventHandler

        Public Event ReturnDatasetSharedDBCompleted As ReturnDatasetSharedDBCompletedEventHandler

        Public Event ExecuteNonQuerySharedDBCompleted As ExecuteNonQuerySharedDBCompletedEventHandler

        Public Event ChargeCCManualStrCompleted As ChargeCCManualStrCompletedEventHandler

        Public Event ChargeECheckManualStrCompleted As ChargeECheckManualStrCompletedEventHandler

        Public Event DisconnectAppCompleted As DisconnectAppCompletedEventHandler

        Public Event ConnectAppCompleted As ConnectAppCompletedEventHandler

        Public Event PulseAppCompleted As PulseAppCompletedEventHandler

        Public Event PulseAppV2Completed As PulseAppV2CompletedEventHandler

        Public Event VerifyAppCompleted As VerifyAppCompletedEventHandler

        Public Event SyncCategoryCompleted As SyncCategoryCompletedEventHandler

        Public Event SyncInventoryCompleted As SyncInventoryCompletedEventHandler

        Public Event SyncVendorCompleted As SyncVendorCompletedEventHandler

        Public Event SyncPromocodeCompleted As SyncPromocodeCompletedEventHandler

        Public Event ValidateEMailCompleted As ValidateEMailCompletedEventHandler

        Public Event GetTrackingCompleted As GetTrackingCompletedEventHandler

        Public Event GetTrackingStringCompleted As GetTrackingStringCompletedEventHandler

        ''' <summary>
        ''' GetTracking, GetTrackingString and GetTrackingDataset each have their own completed
        ''' event. A single handler meant to react to all three has to be attached to each event
        ''' separately.
        ''' </summary>
        Public Event GetTrackingDatasetCompleted As GetTrackingDatasetCompletedEventHandler

        Public Event BlobUpdateCompleted As BlobUpdateCompletedEventHandler

        Public Event CreditAmazonPayCompleted As CreditAmazonPayCompletedEventHandler

        Public Event ISCAMattressCompleted As ISCAMattressCompletedEventHandler

        Public Event CreditGiftCardCompleted As CreditGiftCardCompletedEventHandler

        Public Event CalculateDiscountCompleted As CalculateDiscountCompletedEventHandler

        Public Event GetFreeGiftCardCompleted As GetFreeGiftCardCompletedEventHandler

        Public Event SplitShippingDocsCompleted As SplitShippingDocsCompletedEventHandler

        Public Event GetItemQuantitiesCompleted As GetItemQuantitiesCompletedEventHandler

        Public Event ReturnShippingOptionsCompleted As ReturnShippingOptionsCompletedEventHandler

        Public Event ReturnShippingOptionsV2Completed As ReturnShippingOptionsV2CompletedEventHandler

        Public Event RefundBreadFinanceCompleted As RefundBreadFinanceCompletedEventHandler

        Public Event SendMQTTCompleted As SendMQTTCompletedEventHandler

        Public Event AllowIPCompleted As AllowIPCompletedEventHandler

        Public Event ReturnDataSetFromXMLCompleted As ReturnDataSetFromXMLCompletedEventHandler

        Public Event ReadRegCompleted As ReadRegCompletedEventHandler

        ''' <summary>
        ''' Only code inside this class can raise these events with RaiseEvent. Outside code may add
        ''' and remove handlers but cannot fire them, so any completion a handler sees comes from
        ''' the proxy itself.
        ''' </summary>
        Public Event CurrentDateTimeCompleted As CurrentDateTimeCompletedEventHandler

        Public Event GetCompanyCompleted As GetCompanyCompletedEventHandler

        Public Event GetCompanyTableCompleted As GetCompanyTableCompletedEventHandler

        Public Event GetAllCompaniesCompleted As GetAllCompaniesCompletedEventHandler

        Public Event CreatePDF2Completed As CreatePDF2CompletedEventHandler

        Public Event ReturnDatasetCompleted As ReturnDatasetCompletedEventHandler

        Public Event ReturnDatasetStringCompleted As ReturnDatasetStringCompletedEventHandler

        Public Event ExecuteScalarCompleted As ExecuteScalarCompletedEventHandler

        Public Event ReturnSQLCompleted As ReturnSQLCompletedEventHandler

        Public Event ExecuteNonQueryCompleted As ExecuteNonQueryCompletedEventHandler

        ''' <summary>
        ''' Handlers receive exactly the arguments the event's delegate type declares. Changing that
        ''' delegate type's signature forces every attached handler and every Handles clause for the
        ''' event to change with it.
        ''' </summary>
        Public Event ExecuteNonQueryLoginDBCompleted As ExecuteNonQueryLoginDBCompletedEventHandler

        Public Event PasswordHashCompleted As PasswordHashCompletedEventHandler

        Public Event VerifyPasswordHashCompleted As VerifyPasswordHashCompletedEventHandler

        Public Event ReturnUserCompleted As ReturnUserCompletedEventHandler

        Public Event ReturnUsersCompleted As ReturnUsersCompletedEventHandler

        Public Event ReturnSessionDataCompleted As ReturnSessionDataCompletedEventHandler

        Public Event ReturnInventoryPricingCompleted As ReturnInventoryPricingCompletedEventHandler

        Public Event ReturnInventoryPricingV2Completed As ReturnInventoryPricingV2CompletedEventHandler

        Public Event ReturnCurrenciesCompleted As ReturnCurrenciesCompletedEventHandler

        Public Event ReturnCurrenciesAllCompleted As ReturnCurrenciesAllCompletedEventHandler

        Public Event CallExchangeRateAPICompleted As CallExchangeRateAPICompletedEventHandler

        Public Event GetExchangeRateCompleted As GetExchangeRateCompletedEventHandler

        Public Event ReturnCircuitStatusCompleted As ReturnCircuitStatusCompletedEventHandler

        Public Event SetCircuitStatusCompleted As SetCircuitStatusCompletedEventHandler

        Public Event ReturnConferenceStatusCompleted As ReturnConferenceStatusCompletedEventHandler

        ''' <summary>
        ''' Events belong to the proxy object, not to the type: a handler attached to one instance
        ''' hears nothing raised by another. Code that creates a fresh proxy per call must attach
        ''' its handlers to each new object.
        ''' </summary>
        Public Event GetVersionCompleted As GetVersionCompletedEventHandler

        Public Event ReturnLocalTimeCompleted As ReturnLocalTimeCompletedEventHandler

        Public Event EMailStatementCompleted As EMailStatementCompletedEventHandler

        Public Event EMailStatementV2Completed As EMailStatementV2CompletedEventHandler

        Public Event EMailShipmentV2Completed As EMailShipmentV2CompletedEventHandler

        Public Event EMailLateShipmentCompleted As EMailLateShipmentCompletedEventHandler

        Public Event EMailInvoiceCompleted As EMailInvoiceCompletedEventHandler

        Public Event EMailInvoice2Completed As EMailInvoice2CompletedEventHandler

        Public Event EMailQuoteCompleted As EMailQuoteCompletedEventHandler

        ''' <summary>
        ''' EMailQuote and EMailQuote1 are two distinct events whose names differ only by the
        ''' trailing digit. Visual Basic does not allow overloaded events, so each member of this
        ''' list needs a unique name.
        ''' </summary>
        Public Event EMailQuote1Completed As EMailQuote1CompletedEventHandler

        Public Event EMailReceiptCompleted As EMailReceiptCompletedEventHandler

        Public Event EMailReceiptV2Completed As EMailReceiptV2CompletedEventHandler

        Public Event EMailRMAReceiptCompleted As EMailRMAReceiptCompletedEventHandler

        Public Event SendEMailTestCompleted As SendEMailTestCompletedEventHandler

        Public Event SendEMailCompleted As SendEMailCompletedEventHandler

        Public Event SendEMail2Completed As SendEMail2CompletedEventHandler

        Public Event SendEMailWithPDFCompleted As SendEMailWithPDFCompletedEventHandler

        Public Event GetDataDictionaryCompleted As GetDataDictionaryCompletedEventHandler

        Public Event GetCostCompleted As GetCostCompletedEventHandler

        ''' <summary>
        ''' RemoveHandler detaches a handler only when given a delegate equal to the one added,
        ''' meaning the same method on the same target. A lambda attached inline cannot be removed
        ''' later unless it was stored in a variable and that stored delegate is passed back.
        ''' </summary>
        Public Event GetPriceCompleted As GetPriceCompletedEventHandler

        Public Event GetPriceByCurrencyCompleted As GetPriceByCurrencyCompletedEventHandler

        Public Event GetPriceIDCompleted As GetPriceIDCompletedEventHandler

        Public Event GetPriceWithDiscountCompleted As GetPriceWithDiscountCompletedEventHandler

        Public Event PostGLCompleted As PostGLCompletedEventHandler

        Public Event GetSalesTaxCompleted As GetSalesTaxCompletedEventHandler

        Public Event DollarDescriptionCompleted As DollarDescriptionCompletedEventHandler

        Public Event CheckAvailabilityCompleted As CheckAvailabilityCompletedEventHandler

        Public Event RecordErrorCompleted As RecordErrorCompletedEventHandler

        Public Event CopyFileCompleted As CopyFileCompletedEventHandler

        Public Event KillFileCompleted As KillFileCompletedEventHandler

        Public Event CreateVendorReceiptCompleted As CreateVendorReceiptCompletedEventHandler

        Public Event ProcessVendorReceiptCompleted As ProcessVendorReceiptCompletedEventHandler

        Public Event CreateSalesLeadCompleted As CreateSalesLeadCompletedEventHandler

        Public Event CreateVendorASNCompleted As CreateVendorASNCompletedEventHandler

        Public Event CreateVendorInvoiceCompleted As CreateVendorInvoiceCompletedEventHandler

        Public Event CreateInvoiceCompleted As CreateInvoiceCompletedEventHandler

        Public Event CreateUsageCompleted As CreateUsageCompletedEventHandler

        Public Event CreateInvoiceLineCompleted As CreateInvoiceLineCompletedEventHandler

        Public Event CreateSearchDataCompleted As CreateSearchDataCompletedEventHandler

        Public Event TotalInvoiceCompleted As TotalInvoiceCompletedEventHandler

        Public Event DeleteInvoiceCompleted As DeleteInvoiceCompletedEventHandler

        Public Event EpicPayResponseTimeCompleted As EpicPayResponseTimeCompletedEventHandler

        Public Event TaxifyResponseTimeCompleted As TaxifyResponseTimeCompletedEventHandler

        Public Event TotalInvoiceTestCompleted As TotalInvoiceTestCompletedEventHandler

        Public Event PostSalesTaxCompleted As PostSalesTaxCompletedEventHandler

        ''' <summary>
        ''' The list of events closes here. An operation added to the class follows the pattern of
        ''' the rest by pairing a private callback field with a public completed event whose
        ''' delegate type carries the matching name.
        ''' </summary>
        Public Event PostSalesTaxResultsCompleted As PostSalesTaxResultsCompletedEventHandler
    End Class

End Namespace
