' Acts as a SOAP client for a remote general-services web service, relying on
' SoapHttpClientProtocol for request building, XML serialization and HTTP transport. The
' constructor reads the endpoint from application settings and sets the first credential policy.
' The shadowed Url and UseDefaultCredentials properties then share the
' useDefaultCredentialsSetExplicitly flag, so default credentials that were switched on
' automatically for a local file-system endpoint are withdrawn when the client moves to a remote
' one, while a value the caller chose is kept. Each remote operation has a private
' SendOrPostCallback field and a public Completed event with the same base name, for asynchronous
' use.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GeneralServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GeneralServicesSoap", [Namespace]:="http://www.ralmeno.com/webservices/")>  _
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback slot for the PasswordHash operation. SendOrPostCallback is the
        ''' delegate type that SoapHttpClientProtocol.InvokeAsync and SynchronizationContext.Post
        ''' accept, so a completion delivered through it runs on the context captured when the call
        ''' began; on a UI thread that lets handlers touch controls directly. The fields that follow
        ''' repeat this pattern, one per operation, in the same order as the events declared further
        ''' down.
        ''' </summary>
        Private PasswordHashOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VerifyPasswordHashOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreditAmazonPayOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMagentoProductOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMagentoProductVisibilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetMagentoProductVisibilityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMagentoInStockStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetMagentoInStockStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetMagentoMaxSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetMagentoTaxCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShipShopifyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendPasswordResetEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEMailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EasyPostStartTrackingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EasyPostShipmentIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TrackingWavOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreatePrintJobOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddressValidationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CorrectAddressOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEasyPostShipmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLabelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EasyPostGetManifestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EasyPostGetCarriersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EasyPostRefundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EasyPostCreateBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EasyPostCreateManifestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManualRatesV3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManualRatesV8OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEasyPostRateEstimateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EasyPostConvertLabelToZPLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShippingLabelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManualShippingLabelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteSellBriteItemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SKUVaultInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SKUSKUVaultInventoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SKUVaultLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetSKUVaultQuantitiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetSKUVaultQuantityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSKUVaultLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pickSKUVaultOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFacebookIDsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFacebookAvailabilityOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' These are ordinary instance fields, so two client objects never share a callback slot,
        ''' and asynchronous calls made on separate instances keep separate callbacks.
        ''' </summary>
        Private GetCompanyTableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnReportingDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteNonQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteScalarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSchemaTablesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSchemaListsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSchemaColumnsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MessageBoxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplicationsSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplicationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplicationFormsSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplicationFormOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetItemQuantitiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProductsSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContactsSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompaniesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CCMerchantsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CountriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CategoriesSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CategoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EbayItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UsersSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewUsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WarehouseBinLocationsSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WarehouseBinLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewWarehouseBinLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PhysicalCountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewPhysicalCountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WarehousesSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WarehousesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetChartsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChartsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShippingDocsSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShippingDocsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Last of the per-operation callback slots. An operation added to this client needs both a
        ''' field here and an event below with the same base name, to keep the one-to-one pairing
        ''' the rest of the class follows.
        ''' </summary>
        Private NewShippingDocsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Is True once the credential setting counts as a deliberate choice: the
        ''' UseDefaultCredentials setter sets it, and so does the constructor for a non-local URL.
        ''' While it is False, the Url setter may turn default credentials off again. Once it is
        ''' True, changing the URL leaves credentials as they are.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Works in a fixed order: base construction, then the URL, then the credential policy,
        ''' because the credential decision depends on the URL that was just read.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below while the flag still holds
            ' its default False, so the setter's credential test sees the object's initial state.
            ' Changing this setting affects every instance created afterwards.
            Me.Url = My.MySettings.Default.CyriNix_GeneralServices_GeneralServices
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which also sets the flag to True. The next
                ' line must follow it and put the flag back to False, recording that this True was
                ' automatic and not the caller's choice. If the two lines were swapped, the flag
                ' would stay True and the Url setter would never withdraw these credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the base default credentials stay in place, and the
                ' flag makes every later URL change leave them alone. For example, moving from a
                ' remote URL to a local one and back never alters UseDefaultCredentials, because
                ' the first change starts from a non-local URL and the second finds the flag True.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, rather than Overrides, hides the base property only for references typed as
        ''' this class. Code that holds the object as SoapHttpClientProtocol reaches the base Url
        ''' directly and skips the credential check below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three conditions hold: the current
                ' URL is local, the credentials were switched on automatically, and the new URL is
                ' not local. Example: a client built with a local URL has UseDefaultCredentials
                ' True and the flag False, so setting a remote URL makes the test true and
                ' credentials become False. A client built the same way whose caller then set
                ' UseDefaultCredentials has the flag True, so the same URL change keeps the
                ' caller's value.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would record this automatic change as if the caller
                    ' had made it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Comes after the test because the test must read the old URL from MyBase.Url.
                ' Reversing the order would compare the new URL with itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any caller assignment, True or False, is recorded as explicit. As with
        ''' Url, a base-typed reference bypasses this setter and leaves the flag unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' The constructor finishes before any caller can reach this setter, so a caller's
                ' choice recorded here is never undone by the constructor's False assignment.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completed event for the PasswordHash operation; attach handlers with AddHandler or
        ''' through a WithEvents field. In Visual Basic, RaiseEvent on an event with no handlers
        ''' attached does nothing, so an unsubscribed completion passes silently.
        ''' </summary>
        Public Event PasswordHashCompleted As PasswordHashCompletedEventHandler
        
        Public Event VerifyPasswordHashCompleted As VerifyPasswordHashCompletedEventHandler
        
        Public Event CopyFileCompleted As CopyFileCompletedEventHandler
        
        Public Event CreditAmazonPayCompleted As CreditAmazonPayCompletedEventHandler
        
        Public Event GetMagentoProductCompleted As GetMagentoProductCompletedEventHandler
        
        Public Event GetMagentoProductVisibilityCompleted As GetMagentoProductVisibilityCompletedEventHandler
        
        Public Event SetMagentoProductVisibilityCompleted As SetMagentoProductVisibilityCompletedEventHandler
        
        Public Event GetMagentoInStockStatusCompleted As GetMagentoInStockStatusCompletedEventHandler
        
        Public Event SetMagentoInStockStatusCompleted As SetMagentoInStockStatusCompletedEventHandler
        
        Public Event SetMagentoMaxSaleCompleted As SetMagentoMaxSaleCompletedEventHandler
        
        Public Event SetMagentoTaxCodeCompleted As SetMagentoTaxCodeCompletedEventHandler
        
        Public Event ShipShopifyCompleted As ShipShopifyCompletedEventHandler
        
        Public Event SendPasswordResetEmailCompleted As SendPasswordResetEmailCompletedEventHandler
        
        Public Event SendEMailCompleted As SendEMailCompletedEventHandler
        
        Public Event EasyPostStartTrackingCompleted As EasyPostStartTrackingCompletedEventHandler
        
        Public Event EasyPostShipmentIDCompleted As EasyPostShipmentIDCompletedEventHandler
        
        Public Event TrackingWavCompleted As TrackingWavCompletedEventHandler
        
        Public Event CreatePrintJobCompleted As CreatePrintJobCompletedEventHandler
        
        Public Event AddressValidationCompleted As AddressValidationCompletedEventHandler
        
        Public Event CorrectAddressCompleted As CorrectAddressCompletedEventHandler
        
        Public Event GetEasyPostShipmentCompleted As GetEasyPostShipmentCompletedEventHandler
        
        Public Event ReturnLabelCompleted As ReturnLabelCompletedEventHandler
        
        Public Event EasyPostGetManifestCompleted As EasyPostGetManifestCompletedEventHandler
        
        Public Event EasyPostGetCarriersCompleted As EasyPostGetCarriersCompletedEventHandler
        
        Public Event EasyPostRefundCompleted As EasyPostRefundCompletedEventHandler
        
        Public Event EasyPostCreateBatchCompleted As EasyPostCreateBatchCompletedEventHandler
        
        Public Event EasyPostCreateManifestCompleted As EasyPostCreateManifestCompletedEventHandler
        
        Public Event ManualRatesV3Completed As ManualRatesV3CompletedEventHandler
        
        Public Event ManualRatesV8Completed As ManualRatesV8CompletedEventHandler
        
        Public Event GetEasyPostRateEstimateCompleted As GetEasyPostRateEstimateCompletedEventHandler
        
        Public Event EasyPostConvertLabelToZPLCompleted As EasyPostConvertLabelToZPLCompletedEventHandler
        
        Public Event ShippingLabelCompleted As ShippingLabelCompletedEventHandler
        
        Public Event ManualShippingLabelCompleted As ManualShippingLabelCompletedEventHandler
        
        Public Event DeleteSellBriteItemCompleted As DeleteSellBriteItemCompletedEventHandler
        
        Public Event SKUVaultInventoryCompleted As SKUVaultInventoryCompletedEventHandler
        
        Public Event SKUSKUVaultInventoryCompleted As SKUSKUVaultInventoryCompletedEventHandler
        
        Public Event SKUVaultLocationsCompleted As SKUVaultLocationsCompletedEventHandler
        
        Public Event SetSKUVaultQuantitiesCompleted As SetSKUVaultQuantitiesCompletedEventHandler
        
        Public Event SetSKUVaultQuantityCompleted As SetSKUVaultQuantityCompletedEventHandler
        
        Public Event getSKUVaultLocationsCompleted As getSKUVaultLocationsCompletedEventHandler
        
        Public Event pickSKUVaultCompleted As pickSKUVaultCompletedEventHandler
        
        Public Event UpdateFacebookIDsCompleted As UpdateFacebookIDsCompletedEventHandler
        
        Public Event UpdateFacebookAvailabilityCompleted As UpdateFacebookAvailabilityCompletedEventHandler
        
        Public Event GetCompanyTableCompleted As GetCompanyTableCompletedEventHandler
        
        ''' <summary>
        ''' Like the other events, this one holds references to its subscribers' delegates, so a
        ''' subscribed object stays reachable for as long as this client does unless RemoveHandler
        ''' detaches it.
        ''' </summary>
        Public Event ReturnReportingDatasetCompleted As ReturnReportingDatasetCompletedEventHandler
        
        Public Event ReturnDatasetCompleted As ReturnDatasetCompletedEventHandler
        
        Public Event ExecuteNonQueryCompleted As ExecuteNonQueryCompletedEventHandler
        
        Public Event ExecuteScalarCompleted As ExecuteScalarCompletedEventHandler
        
        Public Event GetSchemaTablesCompleted As GetSchemaTablesCompletedEventHandler
        
        Public Event GetSchemaListsCompleted As GetSchemaListsCompletedEventHandler
        
        Public Event GetSchemaColumnsCompleted As GetSchemaColumnsCompletedEventHandler
        
        Public Event MessageBoxCompleted As MessageBoxCompletedEventHandler
        
        Public Event ApplicationsSearchCompleted As ApplicationsSearchCompletedEventHandler
        
        Public Event ApplicationsCompleted As ApplicationsCompletedEventHandler
        
        Public Event ApplicationFormsSearchCompleted As ApplicationFormsSearchCompletedEventHandler
        
        Public Event ApplicationFormCompleted As ApplicationFormCompletedEventHandler
        
        Public Event GetItemQuantitiesCompleted As GetItemQuantitiesCompletedEventHandler
        
        Public Event ProductsSearchCompleted As ProductsSearchCompletedEventHandler
        
        Public Event ProductsCompleted As ProductsCompletedEventHandler
        
        Public Event ContactsSearchCompleted As ContactsSearchCompletedEventHandler
        
        Public Event ContactsCompleted As ContactsCompletedEventHandler
        
        Public Event NewContactsCompleted As NewContactsCompletedEventHandler
        
        Public Event CompaniesCompleted As CompaniesCompletedEventHandler
        
        Public Event CCMerchantsCompleted As CCMerchantsCompletedEventHandler
        
        Public Event CountriesCompleted As CountriesCompletedEventHandler
        
        Public Event CategoriesSearchCompleted As CategoriesSearchCompletedEventHandler
        
        Public Event CategoriesCompleted As CategoriesCompletedEventHandler
        
        Public Event EbayItemsCompleted As EbayItemsCompletedEventHandler
        
        Public Event UserLoginCompleted As UserLoginCompletedEventHandler
        
        Public Event UsersSearchCompleted As UsersSearchCompletedEventHandler
        
        Public Event UsersCompleted As UsersCompletedEventHandler
        
        Public Event NewUsersCompleted As NewUsersCompletedEventHandler
        
        Public Event WarehouseBinLocationsSearchCompleted As WarehouseBinLocationsSearchCompletedEventHandler
        
        Public Event WarehouseBinLocationsCompleted As WarehouseBinLocationsCompletedEventHandler
        
        Public Event NewWarehouseBinLocationsCompleted As NewWarehouseBinLocationsCompletedEventHandler
        
        Public Event PhysicalCountsCompleted As PhysicalCountsCompletedEventHandler
        
        Public Event NewPhysicalCountsCompleted As NewPhysicalCountsCompletedEventHandler
        
        Public Event WarehousesSearchCompleted As WarehousesSearchCompletedEventHandler
        
        Public Event WarehousesCompleted As WarehousesCompletedEventHandler
        
        Public Event GetChartsCompleted As GetChartsCompletedEventHandler
        
        Public Event ChartsCompleted As ChartsCompletedEventHandler
        
        Public Event ShippingDocsSearchCompleted As ShippingDocsSearchCompletedEventHandler
        
        Public Event ShippingDocsCompleted As ShippingDocsCompletedEventHandler
        
        ''' <summary>
        ''' Last of the per-operation events. Each is a separate event, so a handler attached to one
        ''' is invoked only when that event is raised, never when a different operation completes.
        ''' </summary>
        Public Event NewShippingDocsCompleted As NewShippingDocsCompletedEventHandler
        
    End Class
    
End Namespace
