Option Strict Off
Option Explicit On
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GeneralServices
    
    Partial Public Class GeneralServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event ManualRatesV8Completed As ManualRatesV8CompletedEventHandler
        
        '''<remarks/>
        Public Event GetEasyPostRateEstimateCompleted As GetEasyPostRateEstimateCompletedEventHandler
        
        '''<remarks/>
        Public Event EasyPostConvertLabelToZPLCompleted As EasyPostConvertLabelToZPLCompletedEventHandler
        
        '''<remarks/>
        Public Event ShippingLabelCompleted As ShippingLabelCompletedEventHandler
        
        '''<remarks/>
        Public Event ManualShippingLabelCompleted As ManualShippingLabelCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteSellBriteItemCompleted As DeleteSellBriteItemCompletedEventHandler
        
        '''<remarks/>
        Public Event SKUVaultInventoryCompleted As SKUVaultInventoryCompletedEventHandler
        
        '''<remarks/>
        Public Event SKUSKUVaultInventoryCompleted As SKUSKUVaultInventoryCompletedEventHandler
        
        '''<remarks/>
        Public Event SKUVaultLocationsCompleted As SKUVaultLocationsCompletedEventHandler
        
        '''<remarks/>
        Public Event SetSKUVaultQuantitiesCompleted As SetSKUVaultQuantitiesCompletedEventHandler
        
        '''<remarks/>
        Public Event SetSKUVaultQuantityCompleted As SetSKUVaultQuantityCompletedEventHandler
        
        '''<remarks/>
        Public Event getSKUVaultLocationsCompleted As getSKUVaultLocationsCompletedEventHandler
        
        '''<remarks/>
        Public Event pickSKUVaultCompleted As pickSKUVaultCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateFacebookIDsCompleted As UpdateFacebookIDsCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateFacebookAvailabilityCompleted As UpdateFacebookAvailabilityCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCompanyTableCompleted As GetCompanyTableCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnReportingDatasetCompleted As ReturnReportingDatasetCompletedEventHandler
        
        '''<remarks/>
        Public Event ReturnDatasetCompleted As ReturnDatasetCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteNonQueryCompleted As ExecuteNonQueryCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSchemaTablesCompleted As GetSchemaTablesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSchemaListsCompleted As GetSchemaListsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSchemaColumnsCompleted As GetSchemaColumnsCompletedEventHandler
        
        '''<remarks/>
        Public Event MessageBoxCompleted As MessageBoxCompletedEventHandler
        
        '''<remarks/>
        Public Event GetItemQuantitiesCompleted As GetItemQuantitiesCompletedEventHandler
        
        '''<remarks/>
        Public Event ProductsSearchCompleted As ProductsSearchCompletedEventHandler
        
        '''<remarks/>
        Public Event ProductsCompleted As ProductsCompletedEventHandler
        
        '''<remarks/>
        Public Event ContactsSearchCompleted As ContactsSearchCompletedEventHandler
        
        '''<remarks/>
        Public Event ContactsCompleted As ContactsCompletedEventHandler
        
        '''<remarks/>
        Public Event NewContactsCompleted As NewContactsCompletedEventHandler
        
        '''<remarks/>
        Public Event CompaniesCompleted As CompaniesCompletedEventHandler
        
        '''<remarks/>
        Public Event CCMerchantsCompleted As CCMerchantsCompletedEventHandler
        
        '''<remarks/>
        Public Event CountriesCompleted As CountriesCompletedEventHandler
        
        '''<remarks/>
        Public Event CategoriesCompleted As CategoriesCompletedEventHandler
        
        '''<remarks/>
        Public Event EbayItemsCompleted As EbayItemsCompletedEventHandler
        
        '''<remarks/>
        Public Event UserLoginCompleted As UserLoginCompletedEventHandler
        
        '''<remarks/>
        Public Event UsersCompleted As UsersCompletedEventHandler
        
        '''<remarks/>
        Public Event NewUsersCompleted As NewUsersCompletedEventHandler
        
        '''<remarks/>
        Public Event WarehouseBinLocationsCompleted As WarehouseBinLocationsCompletedEventHandler
        
        '''<remarks/>
        Public Event NewWarehouseBinLocationsCompleted As NewWarehouseBinLocationsCompletedEventHandler
        
        '''<remarks/>
        Public Event PhysicalCountsCompleted As PhysicalCountsCompletedEventHandler
        
        '''<remarks/>
        Public Event NewPhysicalCountsCompleted As NewPhysicalCountsCompletedEventHandler
        
    End Class
    
End Namespace
