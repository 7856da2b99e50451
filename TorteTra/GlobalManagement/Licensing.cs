namespace TorteTra.GlobalManagement {
    using System.Diagnostics;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System;
    using System.Xml.Serialization;
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="LicensingSoap", Namespace="http://www.licensing.example/webservices/")]
    public partial class Licensing : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback CheckSiteIDOperationCompleted;
        
        private System.Threading.SendOrPostCallback ReturnConnectionOperationCompleted;
        
        private System.Threading.SendOrPostCallback GetClientDataOperationCompleted;
        
        private bool useDefaultCredentialsSetExplicitly;
        
        /// <remarks/>
        public Licensing() {
            this.Url = global::TorteTra.Properties.Settings.Default.LicenseVerification_GlobalManagement_Service1;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        /// <remarks/>
        public new string Url {
            get {
                return base.Url;
            }
            set {
                if ((((this.IsLocalFileSystemWebService(base.Url) == true) 
                            && (this.useDefaultCredentialsSetExplicitly == false)) 
                            && (this.IsLocalFileSystemWebService(value) == false))) {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }
        
        /// <remarks/>
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        /// <remarks/>
        public event CheckSiteIDCompletedEventHandler CheckSiteIDCompleted;
        
        /// <remarks/>
        public event ReturnConnectionCompletedEventHandler ReturnConnectionCompleted;
        
        /// <remarks/>
        public event GetClientDataCompletedEventHandler GetClientDataCompleted;
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/webservices/CheckSiteID", RequestNamespace="http://www.licensing.example/webservices/", ResponseNamespace="http://www.licensing.example/webservices/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public bool CheckSiteID(string SiteID) {
            object[] results = this.Invoke("CheckSiteID", new object[] {
                        SiteID});
            return ((bool)(results[0]));
        }
        
        /// <remarks/>
        public void CheckSiteIDAsync(string SiteID) {
            this.CheckSiteIDAsync(SiteID, null);
        }
        
        /// <remarks/>
        public void CheckSiteIDAsync(string SiteID, object userState) {
            if ((this.CheckSiteIDOperationCompleted == null)) {
                this.CheckSiteIDOperationCompleted = new System.Threading.SendOrPostCallback(this.OnCheckSiteIDOperationCompleted);
            }
            this.InvokeAsync("CheckSiteID", new object[] {
                        SiteID}, this.CheckSiteIDOperationCompleted, userState);
        }
        
        private void OnCheckSiteIDOperationCompleted(object arg) {
            if ((this.CheckSiteIDCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.CheckSiteIDCompleted(this, new CheckSiteIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/webservices/ReturnConnection", RequestNamespace="http://www.licensing.example/webservices/", ResponseNamespace="http://www.licensing.example/webservices/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string ReturnConnection(string SiteID, string loginDB) {
            object[] results = this.Invoke("ReturnConnection", new object[] {
                        SiteID,
                        loginDB});
            return ((string)(results[0]));
        }
        
        /// <remarks/>
        public void ReturnConnectionAsync(string SiteID, string loginDB) {
            this.ReturnConnectionAsync(SiteID, loginDB, null);
        }
        
        /// <remarks/>
        public void ReturnConnectionAsync(string SiteID, string loginDB, object userState) {
            if ((this.ReturnConnectionOperationCompleted == null)) {
                this.ReturnConnectionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnReturnConnectionOperationCompleted);
            }
            this.InvokeAsync("ReturnConnection", new object[] {
                        SiteID,
                        loginDB}, this.ReturnConnectionOperationCompleted, userState);
        }
        
        private void OnReturnConnectionOperationCompleted(object arg) {
            if ((this.ReturnConnectionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ReturnConnectionCompleted(this, new ReturnConnectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.licensing.example/webservices/GetClientData", RequestNamespace="http://www.licensing.example/webservices/", ResponseNamespace="http://www.licensing.example/webservices/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public string GetClientData(string SiteID) {
            object[] results = this.Invoke("GetClientData", new object[] {
                        SiteID});
            return ((string)(results[0]));
        }
        
        /// <remarks/>
        public void GetClientDataAsync(string SiteID) {
            this.GetClientDataAsync(SiteID, null);
        }
        
        /// <remarks/>
        public void GetClientDataAsync(string SiteID, object userState) {
            if ((this.GetClientDataOperationCompleted == null)) {
                this.GetClientDataOperationCompleted = new System.Threading.SendOrPostCallback(this.OnGetClientDataOperationCompleted);
            }
            this.InvokeAsync("GetClientData", new object[] {
                        SiteID}, this.GetClientDataOperationCompleted, userState);
        }
        
        private void OnGetClientDataOperationCompleted(object arg) {
            if ((this.GetClientDataCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.GetClientDataCompleted(this, new GetClientDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        public new void CancelAsync(object userState) {
            base.CancelAsync(userState);
        }
        
        private bool IsLocalFileSystemWebService(string url) {
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            return false;
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")]
    public delegate void CheckSiteIDCompletedEventHandler(object sender, CheckSiteIDCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class CheckSiteIDCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal CheckSiteIDCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        /// <remarks/>
        public bool Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((bool)(this.results[0]));
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")]
    public delegate void ReturnConnectionCompletedEventHandler(object sender, ReturnConnectionCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class ReturnConnectionCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal ReturnConnectionCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        /// <remarks/>
        public string Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((string)(this.results[0]));
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")]
    public delegate void GetClientDataCompletedEventHandler(object sender, GetClientDataCompletedEventArgs e);
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class GetClientDataCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal GetClientDataCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        /// <remarks/>
        public string Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((string)(this.results[0]));
            }
        }
    }
}
