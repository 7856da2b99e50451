' Declares the callback delegate types for operations that report their completion through events,
' in two namespaces whose every declaration carries a GeneratedCodeAttribute naming the
' System.Web.Services tooling. Every delegate is a Sub that takes a sender typed as Object and an
' args object e, so a handler returns nothing and gets any outcome only through e. Where e is the
' plain System.ComponentModel.AsyncCompletedEventArgs, the handler sees only Error, Cancelled and
' UserState. Elsewhere it receives an args type named after its own operation. The delegates call
' nothing and hold no state; they only fix the signature that a handler must match.
Namespace ZendelorDBFunctions

    ''' <summary>
    ''' TotalInvoice reports completion with the plain args, so there is no result value to read. A
    ''' handler learns of failure from e.Error, of cancellation from e.Cancelled, and which start
    ''' call it answers from e.UserState. One handler type covers both success and failure, so
    ''' branch on e.Error before acting.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TotalInvoiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' Unlike TotalInvoice above, TotalInvoiceTest has its own args type. One method can serve both
    ''' handlers only if its e parameter is widened to Object or dropped entirely, which VB's
    ''' relaxed delegate conversion permits when the method is bound with AddressOf.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TotalInvoiceTestCompletedEventHandler(ByVal sender As Object, ByVal e As TotalInvoiceTestCompletedEventArgs)

    ''' <summary>
    ''' TripleDESDecode and TripleDESEncode are separate delegate types with separate args types.
    ''' Attaching a Decode handler where an Encode handler is expected therefore fails at compile
    ''' time, not at run time.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TripleDESDecodeCompletedEventHandler(ByVal sender As Object, ByVal e As TripleDESDecodeCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TripleDESEncodeCompletedEventHandler(ByVal sender As Object, ByVal e As TripleDESEncodeCompletedEventArgs)

    ''' <summary>
    ''' A method bound to this type with AddressOf must be a Sub whose parameters accept Object and
    ''' UpdateCustomerCompletedEventArgs. VB also accepts a method with wider parameter types or
    ''' with no parameters at all.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCustomerCompletedEventArgs)

    ''' <summary>
    ''' When a lambda is converted to this type, its untyped parameters take their types from this
    ''' declaration. Inside Sub(s, e), the e parameter is therefore already
    ''' UpdateInvoiceLineCompletedEventArgs and needs no cast.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateInvoiceLineCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateInvoiceLineCompletedEventArgs)

    ''' <summary>
    ''' Attaching several handlers combines them into one multicast delegate of this type. Invoking
    ''' it calls each handler in the order it was added and passes every one the same sender and e.
    ''' An exception thrown by one handler stops the handlers after it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateOrderSoapCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateOrderSoapCompletedEventArgs)

    ''' <summary>
    ''' ValidateEMail, like every delegate here, is a type and not an event. It does nothing until
    ''' an event or a variable is declared with it and handlers are attached.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ValidateEMailCompletedEventHandler(ByVal sender As Object, ByVal e As ValidateEMailCompletedEventArgs)

    ''' <summary>
    ''' VendorPriceUpdate and TotalInvoice have identical signatures, yet a delegate of one type
    ''' cannot be assigned to a variable of the other. The same method can still be bound to both,
    ''' each through its own AddressOf.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub VendorPriceUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' RemoveHandler with AddressOf of the same method detaches a handler of this type, because
    ''' delegates to the same method and target compare equal. A lambda written out twice yields two
    ''' unequal delegates, so it cannot be removed that way.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub VerifyAppCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyAppCompletedEventArgs)

    ''' <summary>
    ''' Inside ZendelorDBFunctions, the unqualified args name resolves to this namespace's own
    ''' VerifyPasswordHashCompletedEventArgs before any imported namespace is searched.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub VerifyPasswordHashCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyPasswordHashCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub VoidCCCompletedEventHandler(ByVal sender As Object, ByVal e As VoidCCCompletedEventArgs)

    ''' <summary>
    ''' VB compares names without regard to case. changeTSEdit and createTSEdit can therefore be
    ''' written with any capitalisation, and a new delegate that differs from either only in case
    ''' would clash with it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub changeTSEditCompletedEventHandler(ByVal sender As Object, ByVal e As changeTSEditCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub createTSEditCompletedEventHandler(ByVal sender As Object, ByVal e As createTSEditCompletedEventArgs)

    ''' <summary>
    ''' The declarations in this namespace run in ordinal order, with upper-case names before
    ''' lower-case ones such as this. The order has no effect on compilation or binding.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getTripDistanceCompletedEventHandler(ByVal sender As Object, ByVal e As getTripDistanceCompletedEventArgs)

End Namespace

Namespace GeneralServices

    ''' <summary>
    ''' This namespace is generated separately from ZendelorDBFunctions, so its types are unrelated
    ''' even where names repeat. AddressValidation and CorrectAddress (declared below) each have
    ''' their own args type, so their handlers cannot be swapped.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub AddressValidationCompletedEventHandler(ByVal sender As Object, ByVal e As AddressValidationCompletedEventArgs)

    ''' <summary>
    ''' ApplicationForm takes the plain args. With several calls of one operation in flight,
    ''' e.UserState is the only thing in this signature that tells a handler which call finished, so
    ''' distinct calls need distinct state values to be told apart.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ApplicationFormCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' The Search variants, such as ApplicationFormsSearch and ApplicationsSearch, take the same
    ''' plain args as their partners without Search. A shared handler cannot tell from e which of
    ''' the pair completed, so attach separate handlers or tell them apart by e.UserState.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ApplicationFormsSearchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ApplicationsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ApplicationsSearchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CCMerchantsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CategoriesSearchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' Charts takes the plain args, while GetCharts further down has its own args type. A method
    ''' written for one cannot serve the other unless its e parameter is widened to Object.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ChartsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CompaniesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ContactsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ContactsSearchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' CopyFile and CreatePrintJob use the plain args, so a handler gets no confirmation value from
    ''' them. An empty e.Error is the only success signal that e carries.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CopyFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CorrectAddressCompletedEventHandler(ByVal sender As Object, ByVal e As CorrectAddressCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CountriesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreatePrintJobCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreditAmazonPayCompletedEventHandler(ByVal sender As Object, ByVal e As CreditAmazonPayCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub DeleteSellBriteItemCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' This delegate and the seven after it each pair with an args type of matching name. They
    ''' share no common delegate type, so code that covers all of them needs one handler
    ''' registration per event.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EasyPostConvertLabelToZPLCompletedEventHandler(ByVal sender As Object, ByVal e As EasyPostConvertLabelToZPLCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EasyPostCreateBatchCompletedEventHandler(ByVal sender As Object, ByVal e As EasyPostCreateBatchCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EasyPostCreateManifestCompletedEventHandler(ByVal sender As Object, ByVal e As EasyPostCreateManifestCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EasyPostGetCarriersCompletedEventHandler(ByVal sender As Object, ByVal e As EasyPostGetCarriersCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EasyPostGetManifestCompletedEventHandler(ByVal sender As Object, ByVal e As EasyPostGetManifestCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EasyPostRefundCompletedEventHandler(ByVal sender As Object, ByVal e As EasyPostRefundCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EasyPostShipmentIDCompletedEventHandler(ByVal sender As Object, ByVal e As EasyPostShipmentIDCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EasyPostStartTrackingCompletedEventHandler(ByVal sender As Object, ByVal e As EasyPostStartTrackingCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub EbayItemsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' ExecuteNonQuery and ExecuteScalar have distinct args types even though they sit side by
    ''' side. A handler written for one cannot be attached to the other's event without widening e
    ''' to Object.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ExecuteNonQueryCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteNonQueryCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ExecuteScalarCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteScalarCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetChartsCompletedEventHandler(ByVal sender As Object, ByVal e As GetChartsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetCompanyTableCompletedEventHandler(ByVal sender As Object, ByVal e As GetCompanyTableCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetEasyPostRateEstimateCompletedEventHandler(ByVal sender As Object, ByVal e As GetEasyPostRateEstimateCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetEasyPostShipmentCompletedEventHandler(ByVal sender As Object, ByVal e As GetEasyPostShipmentCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetItemQuantitiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetItemQuantitiesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetMagentoInStockStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMagentoInStockStatusCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetMagentoProductCompletedEventHandler(ByVal sender As Object, ByVal e As GetMagentoProductCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetMagentoProductVisibilityCompletedEventHandler(ByVal sender As Object, ByVal e As GetMagentoProductVisibilityCompletedEventArgs)

    ''' <summary>
    ''' GetSchemaColumns, GetSchemaLists and GetSchemaTables each have their own args type. A single
    ''' handler for all three must take e As Object and test the runtime type, for example with
    ''' TypeOf e Is GetSchemaTablesCompletedEventArgs.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSchemaColumnsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSchemaColumnsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSchemaListsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSchemaListsCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSchemaTablesCompletedEventHandler(ByVal sender As Object, ByVal e As GetSchemaTablesCompletedEventArgs)

    ''' <summary>
    ''' ManualRatesV3 and ManualRatesV8 are unrelated delegate types despite their shared stem.
    ''' Moving a caller from one to the other also means changing the handler's e parameter type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ManualRatesV3CompletedEventHandler(ByVal sender As Object, ByVal e As ManualRatesV3CompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ManualRatesV8CompletedEventHandler(ByVal sender As Object, ByVal e As ManualRatesV8CompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ManualShippingLabelCompletedEventHandler(ByVal sender As Object, ByVal e As ManualShippingLabelCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub MessageBoxCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' NewContacts and the other delegates beginning with New take plain args, exactly as Contacts,
    ''' PhysicalCounts and their other partners do. Each pair is therefore told apart only by the
    ''' event it is attached to.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub NewContactsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub NewPhysicalCountsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub NewShippingDocsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub NewUsersCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub NewWarehouseBinLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' PasswordHash and this namespace's VerifyPasswordHash are separate types with separate args
    ''' types. A handler for one does not bind to the other with a typed e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PasswordHashCompletedEventHandler(ByVal sender As Object, ByVal e As PasswordHashCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub PhysicalCountsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ProductsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ProductsSearchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' ReturnDataset and ReturnReportingDataset each have their own args type. Switching a caller
    ''' between them also changes what its handler's e parameter must accept.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnDatasetCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnDatasetCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnLabelCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnLabelCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReturnReportingDatasetCompletedEventHandler(ByVal sender As Object, ByVal e As ReturnReportingDatasetCompletedEventArgs)

    ''' <summary>
    ''' SKUSKUVaultInventory and SKUVaultInventory below are distinct types with distinct args
    ''' types. The doubled prefix is part of the name and must be written exactly as it stands.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SKUSKUVaultInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As SKUSKUVaultInventoryCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SKUVaultInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As SKUVaultInventoryCompletedEventArgs)

    ''' <summary>
    ''' This delegate and getSKUVaultLocationsCompletedEventHandler near the end share a stem but
    ''' are separate types. Each has its own args type, so neither can be used for the other.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SKUVaultLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As SKUVaultLocationsCompletedEventArgs)

    ''' <summary>
    ''' The names SendEMail and SendPasswordResetEmail capitalise "mail" differently. VB ignores
    ''' case, so callers may spell either name with any capitalisation.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendEMailCompletedEventHandler(ByVal sender As Object, ByVal e As SendEMailCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendPasswordResetEmailCompletedEventHandler(ByVal sender As Object, ByVal e As SendPasswordResetEmailCompletedEventArgs)

    ''' <summary>
    ''' This Set delegate and the three after it each have their own args type, distinct from the
    ''' args of the Get delegates with similar names. A handler written for a Get operation cannot
    ''' be reused for a Set operation unless e is widened to Object.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SetMagentoInStockStatusCompletedEventHandler(ByVal sender As Object, ByVal e As SetMagentoInStockStatusCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SetMagentoMaxSaleCompletedEventHandler(ByVal sender As Object, ByVal e As SetMagentoMaxSaleCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SetMagentoProductVisibilityCompletedEventHandler(ByVal sender As Object, ByVal e As SetMagentoProductVisibilityCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SetMagentoTaxCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SetMagentoTaxCodeCompletedEventArgs)

    ''' <summary>
    ''' SetSKUVaultQuantities and SetSKUVaultQuantity differ by one letter but are separate types
    ''' with separate args types, so a typo between them shows up as a type mismatch.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SetSKUVaultQuantitiesCompletedEventHandler(ByVal sender As Object, ByVal e As SetSKUVaultQuantitiesCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SetSKUVaultQuantityCompletedEventHandler(ByVal sender As Object, ByVal e As SetSKUVaultQuantityCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ShipShopifyCompletedEventHandler(ByVal sender As Object, ByVal e As ShipShopifyCompletedEventArgs)

    ''' <summary>
    ''' ShippingDocs takes the plain args, while ShippingLabel below takes its own args type. Both
    ''' handlers therefore share a method only when e is widened to Object.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ShippingDocsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ShippingDocsSearchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ShippingLabelCompletedEventHandler(ByVal sender As Object, ByVal e As ShippingLabelCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TrackingWavCompletedEventHandler(ByVal sender As Object, ByVal e As TrackingWavCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateFacebookAvailabilityCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFacebookAvailabilityCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateFacebookIDsCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateFacebookIDsCompletedEventArgs)

    ''' <summary>
    ''' UserLogin reports completion with the plain args. Nothing specific to the login reaches the
    ''' handler through e; only failure, cancellation and the caller's state token do.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UserLoginCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UsersCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UsersSearchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' This is a separate type from ZendelorDBFunctions.VerifyPasswordHashCompletedEventHandler, and
    ''' its args type belongs to this namespace. Code that imports both namespaces must qualify the
    ''' name.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub VerifyPasswordHashCompletedEventHandler(ByVal sender As Object, ByVal e As VerifyPasswordHashCompletedEventArgs)

    ''' <summary>
    ''' WarehouseBinLocations, its Search variant and NewWarehouseBinLocations share one signature.
    ''' Each is still its own delegate type, and an instance of one cannot stand in for another.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub WarehouseBinLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub WarehouseBinLocationsSearchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub WarehousesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub WarehousesSearchCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>
    ''' getSKUVaultLocations begins with a lower-case letter, which has no meaning to VB.
    ''' GetSKUVaultLocationsCompletedEventHandler names this same type.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub getSKUVaultLocationsCompletedEventHandler(ByVal sender As Object, ByVal e As getSKUVaultLocationsCompletedEventArgs)

    ''' <summary>
    ''' pickSKUVault ends the namespace. Like the other names that begin with a lower-case letter,
    ''' it comes after every upper-case name in ordinal order, which matches how the rest of the
    ''' file is arranged.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub pickSKUVaultCompletedEventHandler(ByVal sender As Object, ByVal e As pickSKUVaultCompletedEventArgs)

End Namespace
