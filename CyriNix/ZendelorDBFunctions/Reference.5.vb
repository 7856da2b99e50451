Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZendelorDBFunctions
    
    ''' <summary>
    ''' Declares the callback signatures used when asynchronous calls to the service complete, with
    ''' one delegate for each service operation. Every delegate takes an Object sender and an
    ''' event-arguments object. Eighteen of them use the plain AsyncCompletedEventArgs, and the rest
    ''' use an argument class named after their operation. A handler method is therefore tied at
    ''' compile time to one operation's argument type, so renaming or removing an operation breaks
    ''' the handlers written against it. Each declaration carries the GeneratedCodeAttribute of
    ''' System.Web.Services, so regenerating the service reference rewrites these declarations, and
    ''' hand edits made here do not survive it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub AddDialCampaignCompletedEventHandler(ByVal sender As Object, ByVal e As AddDialCampaignCompletedEventArgs)
    
    ''' <summary>
    ''' Unlike AddDialCampaign, the V2 handler takes AddDialCampaignV2CompletedEventArgs. Moving a
    ''' caller from the unversioned call to V2 therefore also means changing the second parameter
    ''' type of its handler, or the AddHandler line will not compile.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub AddDialCampaignV2CompletedEventHandler(ByVal sender As Object, ByVal e As AddDialCampaignV2CompletedEventArgs)
    
    ''' <summary>
    ''' V3 has its own argument type as well. A handler written for V2 cannot be attached here
    ''' without a signature change, and the compiler rejects the mismatch rather than letting it
    ''' fail at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub AddDialCampaignV3CompletedEventHandler(ByVal sender As Object, ByVal e As AddDialCampaignV3CompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments named after the operation. The sender parameter is declared as Object, so a
    ''' handler that needs the calling instance has to cast it before using it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub AllowIPCompletedEventHandler(ByVal sender As Object, ByVal e As AllowIPCompletedEventArgs)
    
    ''' <summary>
    ''' A separate argument type keeps this completion apart from the BlobUpdate one that follows,
    ''' even though both delegates have the same two-parameter shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub BillTSEditCompletedEventHandler(ByVal sender As Object, ByVal e As BillTSEditCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. The delegate is a Sub, so a handler has no way to hand a value back to
    ''' whoever raised the completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub BlobUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As BlobUpdateCompletedEventArgs)
    
    ''' <summary>
    ''' CalculateDiscount gets only the plain AsyncCompletedEventArgs, unlike GetPriceWithDiscount
    ''' further down. No computed figure can be read from this completion, only Error, Cancelled and
    ''' UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CalculateDiscountCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. The class differs from GetExchangeRate's further down, so a single strongly
    ''' typed handler cannot serve both exchange rate calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CallExchangeRateAPICompletedEventHandler(ByVal sender As Object, ByVal e As CallExchangeRateAPICompletedEventArgs)
    
    ''' <summary>
    ''' ChargeCC, ChargeCCManualStr and ChargeCCToken each take their own argument type. A single
    ''' strongly typed handler method cannot be attached to all three.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ChargeCCCompletedEventHandler(ByVal sender As Object, ByVal e As ChargeCCCompletedEventArgs)
    
    ''' <summary>
    ''' ManualStr variant of the card charge. Its argument type is distinct from ChargeCC's, so
    ''' switching a caller between the two changes the handler signature too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ChargeCCManualStrCompletedEventHandler(ByVal sender As Object, ByVal e As ChargeCCManualStrCompletedEventArgs)
    
    ''' <summary>
    ''' Token variant, again with its own argument type. A handler here sees only what
    ''' ChargeCCTokenCompletedEventArgs exposes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ChargeCCTokenCompletedEventHandler(ByVal sender As Object, ByVal e As ChargeCCTokenCompletedEventArgs)
    
    ''' <summary>
    ''' ChargeECheck and ChargeECheckManualStr mirror the ChargeCC pair above, and each takes its
    ''' own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ChargeECheckCompletedEventHandler(ByVal sender As Object, ByVal e As ChargeECheckCompletedEventArgs)
    
    ''' <summary>
    ''' Manual-string counterpart of ChargeECheck. Its handler must be declared against this
    ''' argument type, not ChargeECheck's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ChargeECheckManualStrCompletedEventHandler(ByVal sender As Object, ByVal e As ChargeECheckManualStrCompletedEventArgs)
    
    ''' <summary>
    ''' The typed argument classes expose the service's return value. Its type comes from the
    ''' service description, so a change in what the service returns reaches this code only after
    ''' the reference is updated.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ChargeInvoice2CompletedEventHandler(ByVal sender As Object, ByVal e As ChargeInvoice2CompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. Delegates in .NET are multicast, so several handlers can be chained on one
    ''' completion. They run in the order they were added, and an exception thrown by one stops the
    ''' later ones from running.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ChargeSubscriptionCompletedEventHandler(ByVal sender As Object, ByVal e As ChargeSubscriptionCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments named after the operation. A handler of this type binds only to
    ''' CheckAvailability's completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CheckAvailabilityCompletedEventHandler(ByVal sender As Object, ByVal e As CheckAvailabilityCompletedEventArgs)
    
    ''' <summary>
    ''' ConnectApp returns nothing. The plain AsyncCompletedEventArgs carries only Error, Cancelled
    ''' and UserState, so the handler can learn only whether the call went through.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ConnectAppCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' No result comes back. Whether the copy happened is known only from the absence of an error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CopyFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Unlike CopyFile just above, this completion has a typed argument class rather than the plain
    ''' one. It pairs by name with PasteLineNbr further down, which is also typed but with a
    ''' different class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CopyLineNbrCompletedEventHandler(ByVal sender As Object, ByVal e As CopyLineNbrCompletedEventArgs)
    
    ''' <summary>
    ''' Only success or failure is reported. No identifier of a created alert reaches the handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateAlertCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' CreateGiftCard, CreditGiftCard, GetFreeGiftCard and GetGiftCard each use separate argument
    ''' types. Code that handles all four needs four handler signatures.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateGiftCardCompletedEventHandler(ByVal sender As Object, ByVal e As CreateGiftCardCompletedEventArgs)
    
    ''' <summary>
    ''' CreateInvoice and CreateInvoiceLine take different argument types, so one handler method
    ''' cannot be attached to both completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As CreateInvoiceCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the line-level call. A handler written for CreateInvoice above is not
    ''' compatible with this delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateInvoiceLineCompletedEventHandler(ByVal sender As Object, ByVal e As CreateInvoiceLineCompletedEventArgs)
    
    ''' <summary>
    ''' No document comes back through this event. A handler gets only the outcome of the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreatePDF2CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Only success, failure or cancellation is reported here. Nothing the service creates is
    ''' returned to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateSalesLeadCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Plain AsyncCompletedEventArgs as well. A handler learns only Error, Cancelled and UserState,
    ''' so nothing produced by the call can be read from e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateSearchDataCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' CreateTroubleTicket is typed, while StartTroubleTicket and SyncTroubleTicket further down
    ''' each have their own separate argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateTroubleTicketCompletedEventHandler(ByVal sender As Object, ByVal e As CreateTroubleTicketCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments named after the operation. Its handler must take
    ''' CreateUsageCompletedEventArgs exactly, not a sibling type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateUsageCompletedEventHandler(ByVal sender As Object, ByVal e As CreateUsageCompletedEventArgs)
    
    ''' <summary>
    ''' CreateUsers is typed and distinct from ReturnUser and ReturnUsers further down, so handlers
    ''' for creating and reading users are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateUsersCompletedEventHandler(ByVal sender As Object, ByVal e As CreateUsersCompletedEventArgs)
    
    ''' <summary>
    ''' CreateVCalendar and RespondVCalendar further down use different argument types, even though
    ''' their names pair them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateVCalendarCompletedEventHandler(ByVal sender As Object, ByVal e As CreateVCalendarCompletedEventArgs)
    
    ''' <summary>
    ''' This and the two vendor delegates that follow carry no result, so callers cannot read
    ''' anything back from the service through them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateVendorASNCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Plain arguments, like CreateVendorASN above. If several vendor invoice calls are outstanding
    ''' at once, the UserState passed at call time is the only member of e that tells a handler
    ''' which one finished.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateVendorInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Also plain. ProcessVendorReceipt further down shares this exact signature, so one method
    ''' could be attached to both, and only UserState would tell the two apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateVendorReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' The credit and refund completions below all report errors the same way as the charges. An
    ''' error does not show that no refund was issued, so retrying blindly after a failure may
    ''' credit twice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditAffirmCompletedEventHandler(ByVal sender As Object, ByVal e As CreditAffirmCompletedEventArgs)
    
    ''' <summary>
    ''' Typed credit completion. Each credit delegate in this group has its own argument class, so
    ''' their handlers cannot be swapped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditAmazonPayCompletedEventHandler(ByVal sender As Object, ByVal e As CreditAmazonPayCompletedEventArgs)
    
    ''' <summary>
    ''' Separate argument type from the credits around it. Switching a caller from one payment
    ''' method to another also switches the handler's signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditApplePayCompletedEventHandler(ByVal sender As Object, ByVal e As CreditApplePayCompletedEventArgs)
    
    ''' <summary>
    ''' Card credit. Its argument type is distinct from ChargeCC's, so a charge handler cannot be
    ''' reused for the credit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditCCCompletedEventHandler(ByVal sender As Object, ByVal e As CreditCCCompletedEventArgs)
    
    ''' <summary>
    ''' Credit counterpart of ChargeECheck, again with its own typed arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditECheckCompletedEventHandler(ByVal sender As Object, ByVal e As CreditECheckCompletedEventArgs)
    
    ''' <summary>
    ''' Gift card credit with its own arguments, distinct from CreateGiftCard and GetGiftCard.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditGiftCardCompletedEventHandler(ByVal sender As Object, ByVal e As CreditGiftCardCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments named after the operation. A handler of this type binds to this credit only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditGooglePayCompletedEventHandler(ByVal sender As Object, ByVal e As CreditGooglePayCompletedEventArgs)
    
    ''' <summary>
    ''' This credit and the V2 delegate that follows are separate declarations with separate
    ''' argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditPayPalCompletedEventHandler(ByVal sender As Object, ByVal e As CreditPayPalCompletedEventArgs)
    
    ''' <summary>
    ''' V2 of the credit above. A caller moving to it must also move its handler to the V2 argument
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditPayPalV2CompletedEventHandler(ByVal sender As Object, ByVal e As CreditPayPalV2CompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments specific to this credit call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditShopifyCompletedEventHandler(ByVal sender As Object, ByVal e As CreditShopifyCompletedEventArgs)
    
    ''' <summary>
    ''' Last of the credit completions, again with its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditSplititCompletedEventHandler(ByVal sender As Object, ByVal e As CreditSplititCompletedEventArgs)
    
    ''' <summary>
    ''' The time comes from the service, not the local clock, so it can differ from the machine's
    ''' own time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CurrentDateTimeCompletedEventHandler(ByVal sender As Object, ByVal e As CurrentDateTimeCompletedEventArgs)
    
    ''' <summary>
    ''' Only the outcome is reported. A handler cannot see from this event what was deleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub DeleteInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' This pairs with ConnectApp and likewise returns nothing beyond the outcome of the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub DisconnectAppCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. The result type a handler can read is fixed by
    ''' DollarDescriptionCompletedEventArgs, not by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub DollarDescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As DollarDescriptionCompletedEventArgs)
    
    ''' <summary>
    ''' Starts the e-mail group. EMailCampaign and the EMail delegates that follow it each declare
    ''' their own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailCampaignCompletedEventHandler(ByVal sender As Object, ByVal e As EMailCampaignCompletedEventArgs)
    
    ''' <summary>
    ''' EMailInvoice2 is declared before EMailInvoice but is a separate operation with a separate
    ''' argument type. The numeric suffix does not make the two handlers interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailInvoice2CompletedEventHandler(ByVal sender As Object, ByVal e As EMailInvoice2CompletedEventArgs)
    
    ''' <summary>
    ''' Unnumbered invoice e-mail completion. Compare EMailInvoice2 just above, whose handler has a
    ''' different signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As EMailInvoiceCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments specific to the late shipment e-mail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailLateShipmentCompletedEventHandler(ByVal sender As Object, ByVal e As EMailLateShipmentCompletedEventArgs)
    
    ''' <summary>
    ''' EMailQuote1 and EMailQuote further down differ in argument type as well as in name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailQuote1CompletedEventHandler(ByVal sender As Object, ByVal e As EMailQuote1CompletedEventArgs)
    
    ''' <summary>
    ''' Unnumbered quote e-mail. Its handler is not compatible with EMailQuote1's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailQuoteCompletedEventHandler(ByVal sender As Object, ByVal e As EMailQuoteCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments, separate from the receipt e-mails that follow.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailRMAReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As EMailRMAReceiptCompletedEventArgs)
    
    ''' <summary>
    ''' EMailReceipt and EMailReceiptV2 each have their own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As EMailReceiptCompletedEventArgs)
    
    ''' <summary>
    ''' V2 of the receipt e-mail. Moving a caller to it also means moving the handler to
    ''' EMailReceiptV2CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailReceiptV2CompletedEventHandler(ByVal sender As Object, ByVal e As EMailReceiptV2CompletedEventArgs)
    
    ''' <summary>
    ''' This is the only shipment e-mail completion here besides EMailLateShipment above, and it is
    ''' a V2 with no unversioned sibling.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailShipmentV2CompletedEventHandler(ByVal sender As Object, ByVal e As EMailShipmentV2CompletedEventArgs)
    
    ''' <summary>
    ''' EMailStatement and its V2 are distinct delegates with distinct argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailStatementCompletedEventHandler(ByVal sender As Object, ByVal e As EMailStatementCompletedEventArgs)
    
    ''' <summary>
    ''' V2 statement e-mail. Moving a caller to it means changing the handler's parameter type as
    ''' well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailStatementV2CompletedEventHandler(ByVal sender As Object, ByVal e As EMailStatementV2CompletedEventArgs)
    
    ''' <summary>
    ''' The four subscription e-mail completions starting here each take their own argument type, so
    ''' one strongly typed handler cannot cover them all.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailSubscriptionCancelCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As EMailSubscriptionCancelCustomerCompletedEventArgs)
    
    ''' <summary>
    ''' Payment-cancel variant, separate from the customer-cancel one just above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailSubscriptionCancelPaymentCompletedEventHandler(ByVal sender As Object, ByVal e As EMailSubscriptionCancelPaymentCompletedEventArgs)
    
    ''' <summary>
    ''' Decline e-mail completion with its own typed arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailSubscriptionDeclineCompletedEventHandler(ByVal sender As Object, ByVal e As EMailSubscriptionDeclineCompletedEventArgs)
    
    ''' <summary>
    ''' Expiring-card e-mail, the last of the subscription group, with its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailSubscriptionExpiringCCCompletedEventHandler(ByVal sender As Object, ByVal e As EMailSubscriptionExpiringCCCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the template e-mail call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EMailTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As EMailTemplateCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. The other response-time delegate near the end has the same shape but a
    ''' different argument class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EpicPayResponseTimeCompletedEventHandler(ByVal sender As Object, ByVal e As EpicPayResponseTimeCompletedEventArgs)
    
    ''' <summary>
    ''' This and the query delegates after it return their value through the typed arguments. A
    ''' failed statement arrives as e.Error rather than as a special result value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ExecuteNonQueryCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteNonQueryCompletedEventArgs)
    
    ''' <summary>
    ''' Login database variant of ExecuteNonQuery with its own argument type. A handler written for
    ''' the main ExecuteNonQuery does not bind here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ExecuteNonQueryLoginDBCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteNonQueryLoginDBCompletedEventArgs)
    
    ''' <summary>
    ''' Shared database variant, again with a separate argument type. The same three-way split
    ''' appears later in the ReturnDataset delegates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ExecuteNonQuerySharedDBCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteNonQuerySharedDBCompletedEventArgs)
    
    ''' <summary>
    ''' Scalar query completion. Its argument type differs from the three non-query ones above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ExecuteScalarCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteScalarCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. It pairs by name with LogGPS and LogGPSDataset further down but shares no
    ''' argument type with them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub FindAccountByGPSCompletedEventHandler(ByVal sender As Object, ByVal e As FindAccountByGPSCompletedEventArgs)
    
    ''' <summary>
    ''' GetAllCompanies, GetCompany and GetCompanyTable use three distinct argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetAllCompaniesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllCompaniesCompletedEventArgs)
    
    ''' <summary>
    ''' Single-company lookup, distinct from the list and table variants around it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetCompanyCompletedEventHandler(ByVal sender As Object, ByVal e As GetCompanyCompletedEventArgs)
    
    ''' <summary>
    ''' Table variant of the company lookup, with its own arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetCompanyTableCompletedEventHandler(ByVal sender As Object, ByVal e As GetCompanyTableCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. GetCost and the price delegates that follow are all separate types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetCostCompletedEventHandler(ByVal sender As Object, ByVal e As GetCostCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the data dictionary call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetDataDictionaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDataDictionaryCompletedEventArgs)
    
    ''' <summary>
    ''' Separate from CallExchangeRateAPI near the top. Both are typed, but not with the same class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetExchangeRateCompletedEventHandler(ByVal sender As Object, ByVal e As GetExchangeRateCompletedEventArgs)
    
    ''' <summary>
    ''' Its argument type is separate from GetGiftCard's, which follows.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetFreeGiftCardCompletedEventHandler(ByVal sender As Object, ByVal e As GetFreeGiftCardCompletedEventArgs)
    
    ''' <summary>
    ''' Gift card lookup with typed arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetGiftCardCompletedEventHandler(ByVal sender As Object, ByVal e As GetGiftCardCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. CurrentDateTime and ReturnLocalTime are separate delegates with their own
    ''' types, so none of these handlers can stand in for another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetISODateCompletedEventHandler(ByVal sender As Object, ByVal e As GetISODateCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the quantities call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetItemQuantitiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetItemQuantitiesCompletedEventArgs)
    
    ''' <summary>
    ''' Four price completions follow: by currency, unqualified, by ID and with discount. Each has
    ''' its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetPriceByCurrencyCompletedEventHandler(ByVal sender As Object, ByVal e As GetPriceByCurrencyCompletedEventArgs)
    
    ''' <summary>
    ''' Unqualified price completion, separate from the by-currency one above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetPriceCompletedEventArgs)
    
    ''' <summary>
    ''' ID variant of the price lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetPriceIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetPriceIDCompletedEventArgs)
    
    ''' <summary>
    ''' Typed, unlike CalculateDiscount near the top, which uses only the plain arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetPriceWithDiscountCompletedEventHandler(ByVal sender As Object, ByVal e As GetPriceWithDiscountCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. PostSalesTax and PostSalesTaxResults further down are separate operations
    ''' with separate signatures.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSalesTaxCompletedEventHandler(ByVal sender As Object, ByVal e As GetSalesTaxCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. GetTimeclockUsers is a separate delegate from ReturnUsers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetTimeclockUsersCompletedEventHandler(ByVal sender As Object, ByVal e As GetTimeclockUsersCompletedEventArgs)
    
    ''' <summary>
    ''' Unlike GetTrackingDataset and GetTrackingString below, this completion carries no result.
    ''' Tracking data cannot be read from it, only whether the call failed or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetTrackingCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Dataset variant of the tracking call, typed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetTrackingDatasetCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrackingDatasetCompletedEventArgs)
    
    ''' <summary>
    ''' String variant, with its own typed arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetTrackingStringCompletedEventHandler(ByVal sender As Object, ByVal e As GetTrackingStringCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the version call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler must take ISCAMattressCompletedEventArgs and no other type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ISCAMattressCompletedEventHandler(ByVal sender As Object, ByVal e As ISCAMattressCompletedEventArgs)
    
    ''' <summary>
    ''' No result is returned. Success is known only from the absence of an error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub KillFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' LogGPS and LogGPSDataset are separate delegates with separate argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub LogGPSCompletedEventHandler(ByVal sender As Object, ByVal e As LogGPSCompletedEventArgs)
    
    ''' <summary>
    ''' Dataset variant of the GPS log completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub LogGPSDatasetCompletedEventHandler(ByVal sender As Object, ByVal e As LogGPSDatasetCompletedEventArgs)
    
    ''' <summary>
    ''' The hashed value comes back in the typed arguments. A failed call yields no value at all,
    ''' not an empty one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PasswordHashCompletedEventHandler(ByVal sender As Object, ByVal e As PasswordHashCompletedEventArgs)
    
    ''' <summary>
    ''' Counterpart of CopyLineNbr. Both are typed, but with different argument classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PasteLineNbrCompletedEventHandler(ByVal sender As Object, ByVal e As PasteLineNbrCompletedEventArgs)
    
    ''' <summary>
    ''' Order placement completion with its own typed arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PlaceOrderSoapCompletedEventHandler(ByVal sender As Object, ByVal e As PlaceOrderSoapCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the posting call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PostGLCompletedEventHandler(ByVal sender As Object, ByVal e As PostGLCompletedEventArgs)
    
    ''' <summary>
    ''' Unlike PostSalesTaxResults below, this carries no result. A caller that needs the outcome of
    ''' the posting has to use the other call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PostSalesTaxCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments named after the call. Its handler is not compatible with PostSalesTax's
    ''' plain signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PostSalesTaxResultsCompletedEventHandler(ByVal sender As Object, ByVal e As PostSalesTaxResultsCompletedEventArgs)
    
    ''' <summary>
    ''' Only the outcome of the call reaches the handler here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ProcessVendorReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' PulseApp and PulseAppV2 both use the plain arguments. Neither returns data, only whether the
    ''' call went through.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PulseAppCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Same plain signature as PulseApp, so one handler method can be attached to both completions.
    ''' Inside that method only UserState tells the two calls apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PulseAppV2CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Unlike the two pulse calls above, PulseRegistration has typed arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PulseRegistrationCompletedEventHandler(ByVal sender As Object, ByVal e As PulseRegistrationCompletedEventArgs)
    
    ''' <summary>
    ''' The time clock delegates from here on each have their own argument type. The result of a
    ''' numbered variant cannot be read through the handler of the unnumbered one, or the reverse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PunchIn2CompletedEventHandler(ByVal sender As Object, ByVal e As PunchIn2CompletedEventArgs)
    
    ''' <summary>
    ''' Unnumbered punch-in completion. It pairs with PunchOut further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PunchInCompletedEventHandler(ByVal sender As Object, ByVal e As PunchInCompletedEventArgs)
    
    ''' <summary>
    ''' Numbered punch-out, which pairs with PunchIn2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PunchOut2CompletedEventHandler(ByVal sender As Object, ByVal e As PunchOut2CompletedEventArgs)
    
    ''' <summary>
    ''' Unnumbered punch-out, which pairs with PunchIn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PunchOutCompletedEventHandler(ByVal sender As Object, ByVal e As PunchOutCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments named after ReadReg.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReadRegCompletedEventHandler(ByVal sender As Object, ByVal e As ReadRegCompletedEventArgs)
    
    ''' <summary>
    ''' A handler for this completion binds to RecordErrorCompletedEventArgs only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RecordErrorCompletedEventHandler(ByVal sender As Object, ByVal e As RecordErrorCompletedEventArgs)
    
    ''' <summary>
    ''' Refund completion with its own typed arguments, separate from the credit delegates above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RefundBreadFinanceCompletedEventHandler(ByVal sender As Object, ByVal e As RefundBreadFinanceCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments. It is the response counterpart, by name, of CreateVCalendar, but the two
    ''' argument types differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RespondVCalendarCompletedEventHandler(ByVal sender As Object, ByVal e As RespondVCalendarCompletedEventArgs)
    
    ''' <summary>
    ''' The Return delegates from here to ReturnUsers all take typed arguments named after their
    ''' operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnCallMetricsCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnCallMetricsCompletedEventArgs)
    
    ''' <summary>
    ''' Read side of circuit status. SetCircuitStatus further down is a separate completion with its
    ''' own type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnCircuitStatusCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnCircuitStatusCompletedEventArgs)
    
    ''' <summary>
    ''' Conference status with its own arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnConferenceStatusCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnConferenceStatusCompletedEventArgs)
    
    ''' <summary>
    ''' ReturnCurrenciesAll and ReturnCurrencies differ in argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnCurrenciesAllCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnCurrenciesAllCompletedEventArgs)
    
    ''' <summary>
    ''' Unqualified currencies completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnCurrenciesCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnCurrenciesCompletedEventArgs)
    
    ''' <summary>
    ''' Typed completion for returning a dataset from XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnDataSetFromXMLCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnDataSetFromXMLCompletedEventArgs)
    
    ''' <summary>
    ''' ReturnDataset, its SharedDB variant and its String variant use three separate argument
    ''' types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnDatasetCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnDatasetCompletedEventArgs)
    
    ''' <summary>
    ''' Shared database variant, matching the split seen in ExecuteNonQuerySharedDB.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnDatasetSharedDBCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnDatasetSharedDBCompletedEventArgs)
    
    ''' <summary>
    ''' String variant of the dataset call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnDatasetStringCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnDatasetStringCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the e-mail rules read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnEMailRulesCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnEMailRulesCompletedEventArgs)
    
    ''' <summary>
    ''' E-mail score read, with a type separate from the rules one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnEMailScoreCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnEMailScoreCompletedEventArgs)
    
    ''' <summary>
    ''' Inventory pricing and its V2 take different argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnInventoryPricingCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnInventoryPricingCompletedEventArgs)
    
    ''' <summary>
    ''' V2 of inventory pricing. Moving a caller to it means retyping the handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnInventoryPricingV2CompletedEventHandler(ByVal sender As Object, ByVal e As ReturnInventoryPricingV2CompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments, separate from CurrentDateTime above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnLocalTimeCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnLocalTimeCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the presence call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnPhonePresenceCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnPhonePresenceCompletedEventArgs)
    
    ''' <summary>
    ''' Punch-in status read, separate from the PunchIn completions above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnPunchinStatusCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnPunchinStatusCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for ReturnSQL.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnSQLCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnSQLCompletedEventArgs)
    
    ''' <summary>
    ''' Session data read with its own arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnSessionDataCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnSessionDataCompletedEventArgs)
    
    ''' <summary>
    ''' Shipping options and its V2 use different argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnShippingOptionsCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnShippingOptionsCompletedEventArgs)
    
    ''' <summary>
    ''' V2 of shipping options.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnShippingOptionsV2CompletedEventHandler(ByVal sender As Object, ByVal e As ReturnShippingOptionsV2CompletedEventArgs)
    
    ''' <summary>
    ''' Single-user read. ReturnUsers, which follows, is a different type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnUserCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnUserCompletedEventArgs)
    
    ''' <summary>
    ''' Multi-user read, the last of the Return group.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnUsersCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnUsersCompletedEventArgs)
    
    ''' <summary>
    ''' Each e-mail sending call has its own argument type, so a handler is bound to exactly one of
    ''' these operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendEMail2CompletedEventHandler(ByVal sender As Object, ByVal e As SendEMail2CompletedEventArgs)
    
    ''' <summary>
    ''' Unnumbered send, separate from SendEMail2 just above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendEMailCompletedEventHandler(ByVal sender As Object, ByVal e As SendEMailCompletedEventArgs)
    
    ''' <summary>
    ''' Test send with its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendEMailTestCompletedEventHandler(ByVal sender As Object, ByVal e As SendEMailTestCompletedEventArgs)
    
    ''' <summary>
    ''' Send-with-PDF completion. It is typed, unlike CreatePDF2, which uses the plain arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendEMailWithPDFCompletedEventHandler(ByVal sender As Object, ByVal e As SendEMailWithPDFCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for SendMQTT.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendMQTTCompletedEventHandler(ByVal sender As Object, ByVal e As SendMQTTCompletedEventArgs)
    
    ''' <summary>
    ''' Write counterpart of ReturnCircuitStatus, with its own type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SetCircuitStatusCompletedEventHandler(ByVal sender As Object, ByVal e As SetCircuitStatusCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the expense call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SetEmployeeExpenseCompletedEventHandler(ByVal sender As Object, ByVal e As SetEmployeeExpenseCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for the mileage call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SetMileageCompletedEventHandler(ByVal sender As Object, ByVal e As SetMileageCompletedEventArgs)
    
    ''' <summary>
    ''' Typed arguments for SplitShippingDocs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SplitShippingDocsCompletedEventHandler(ByVal sender As Object, ByVal e As SplitShippingDocsCompletedEventArgs)
    
    ''' <summary>
    ''' Trouble ticket start, separate from the Create and Sync trouble ticket delegates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub StartTroubleTicketCompletedEventHandler(ByVal sender As Object, ByVal e As StartTroubleTicketCompletedEventArgs)
    
    ''' <summary>
    ''' The five Sync completions starting here each have their own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SyncCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As SyncCategoryCompletedEventArgs)
    
    ''' <summary>
    ''' Inventory sync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SyncInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As SyncInventoryCompletedEventArgs)
    
    ''' <summary>
    ''' Promocode sync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SyncPromocodeCompletedEventHandler(ByVal sender As Object, ByVal e As SyncPromocodeCompletedEventArgs)
    
    ''' <summary>
    ''' Trouble ticket sync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SyncTroubleTicketCompletedEventHandler(ByVal sender As Object, ByVal e As SyncTroubleTicketCompletedEventArgs)
    
    ''' <summary>
    ''' Vendor sync, the last of the Sync group.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SyncVendorCompletedEventHandler(ByVal sender As Object, ByVal e As SyncVendorCompletedEventArgs)
    
    ''' <summary>
    ''' TaskPunchIn and TaskPunchOut are separate from PunchIn and PunchOut and have their own
    ''' argument types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TaskPunchInCompletedEventHandler(ByVal sender As Object, ByVal e As TaskPunchInCompletedEventArgs)
    
    ''' <summary>
    ''' Task punch-out, which pairs with TaskPunchIn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TaskPunchOutCompletedEventHandler(ByVal sender As Object, ByVal e As TaskPunchOutCompletedEventArgs)
    
    ''' <summary>
    ''' Same shape as the other response-time delegate above, but its argument class is different,
    ''' so handlers are not shared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TaxifyResponseTimeCompletedEventHandler(ByVal sender As Object, ByVal e As TaxifyResponseTimeCompletedEventArgs)
    
    ''' <summary>
    ''' The token comes back in the typed arguments. On error or cancel there is no token to read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TokenizeCCCompletedEventHandler(ByVal sender As Object, ByVal e As TokenizeCCCompletedEventArgs)
    
End Namespace
