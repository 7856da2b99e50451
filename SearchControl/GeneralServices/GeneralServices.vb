' Acts as a client-side proxy for a SOAP web service: the class inherits SoapHttpClientProtocol,
' which carries the HTTP transport, and adds its own handling of the service address and
' credentials. The constructor reads the endpoint from application settings. The shadowing Url and
' UseDefaultCredentials properties share one private flag that records whether the credential
' choice belongs to the caller, and that flag decides whether moving from a local file-system
' address to a remote one turns default credentials off. Completion callback fields and completion
' events are declared with names matching the remote operations. Option Strict and Option Explicit
' require declared variables and explicit narrowing conversions throughout.
Option Strict On
Option Explicit On


Namespace GeneralServices
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GeneralServicesSoap", [Namespace]:="http://www.ralmeno.com/webservices/")>  _
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field holds a SendOrPostCallback, a delegate taking a single
        ''' Object state argument. As reference fields with no initializer, they start as Nothing.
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
        
        Private GetCompanyTableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnReportingDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnDatasetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteNonQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSchemaTablesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSchemaListsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSchemaColumnsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MessageBoxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetItemQuantitiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProductsSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProductsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContactsSearchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewContactsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompaniesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CCMerchantsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CountriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CategoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EbayItemsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewUsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WarehouseBinLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewWarehouseBinLocationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PhysicalCountsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewPhysicalCountsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' When True, the credential choice stands regardless of later Url changes. The
        ''' UseDefaultCredentials setter sets it, and so does the constructor for a non-local
        ''' address. Only the constructor, for a local file-system address, clears it. Like any
        ''' Boolean field, it starts as False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter below, so the local-to-remote
            ' credential check applies even to this first assignment.
            Me.Url = Global.SearchControl.My.MySettings.Default.SearchControl_GeneralServices_GeneralServices
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' A local file-system endpoint starts out using the process's default credentials.
                Me.UseDefaultCredentials = true
                ' The line above went through the shadowing property, which set this flag to True.
                ' This reset must come after it. Otherwise the flag stays True, and a later switch
                ' to a remote Url would never clear the default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote address the credential setting is treated as the caller's own, so
                ' later Url changes leave UseDefaultCredentials untouched.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code holding this object
        ''' through a SoapHttpClientProtocol reference therefore sets the base Url directly and
        ''' skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: an object built with a local file-system address has
                ' UseDefaultCredentials True and the flag False. Setting Url to a remote address
                ' makes all three tests true, so default credentials are turned off. If the caller
                ' had assigned UseDefaultCredentials, the flag is True and the setting is kept.
                ' MyBase.Url still holds the old address here, which is why this test must run
                ' before the assignment below.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the explicit flag stays False.
                    ' Going through Me.UseDefaultCredentials would mark the setting as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, so the comparison above sees the previous address
                ' and the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This shadows the base property so that any assignment made through this class is
        ''' recorded. As with Url, a reference typed as the base class bypasses the recording.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts as explicit, even one that repeats the current value. From
                ' then on the Url setter no longer changes credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event PasswordHashCompleted As PasswordHashCompletedEventHandler
        
        '''<remarks/>
        Public Event VerifyPasswordHashCompleted As VerifyPasswordHashCompletedEventHandler
        
        '''<remarks/>
        Public Event CopyFileCompleted As CopyFileCompletedEventHandler
        
        '''<remarks/>
        Public Event CreditAmazonPayCompleted As CreditAmazonPayCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMagentoProductCompleted As GetMagentoProductCompletedEventHandler
        
    End Class
    
End Namespace
