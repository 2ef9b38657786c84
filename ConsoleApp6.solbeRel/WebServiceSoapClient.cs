namespace ConsoleApp6.solbeRel {
    using System.Runtime.Serialization;

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.Runtime.Serialization.DataContractAttribute()]
    public class HelloWorldRequestBody {
        
        public HelloWorldRequestBody() {
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class HelloWorldResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string HelloWorldResult;
        
        public HelloWorldResponseBody() {
        }
        
        public HelloWorldResponseBody(string HelloWorldResult) {
            this.HelloWorldResult = HelloWorldResult;
        }
    }

}

namespace ConsoleApp6.solbeRel {
    using System.Runtime.Serialization;

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class HelloWorldResponse {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="HelloWorldResponse", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.HelloWorldResponseBody Body;
        
        public HelloWorldResponse() {
        }
        
        public HelloWorldResponse(ConsoleApp6.solbeRel.HelloWorldResponseBody Body) {
            this.Body = Body;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class HelloWorldRequest {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="HelloWorld", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.HelloWorldRequestBody Body;
        
        public HelloWorldRequest() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebLogonRequest {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebLogon", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebLogonRequestBody Body;
        
        public WebLogonRequest() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebLogonResponse {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebLogonResponse", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebLogonResponseBody Body;
        
        public WebLogonResponse() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebLogonCollectionServerRequest {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebLogonCollectionServer", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebLogonCollectionServerRequestBody Body;
        
        public WebLogonCollectionServerRequest() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebLogonCollectionServerResponse {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebLogonCollectionServerResponse", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebLogonCollectionServerResponseBody Body;
        
        public WebLogonCollectionServerResponse() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebCommandProcessorArrayRequest {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebCommandProcessorArray", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebCommandProcessorArrayRequestBody Body;
        
        public WebCommandProcessorArrayRequest() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebCommandProcessorArrayResponse {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebCommandProcessorArrayResponse", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebCommandProcessorArrayResponseBody Body;
        
        public WebCommandProcessorArrayResponse() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebDatabaseListRequest {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebDatabaseList", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebDatabaseListRequestBody Body;
        
        public WebDatabaseListRequest() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebDatabaseListResponse {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebDatabaseListResponse", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebDatabaseListResponseBody Body;
        
        public WebDatabaseListResponse() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class SaveFileRequest {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="SaveFile", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.SaveFileRequestBody Body;
        
        public SaveFileRequest() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class SaveFileResponse {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="SaveFileResponse", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.SaveFileResponseBody Body;
        
        public SaveFileResponse() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebSaveXMLRequest {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebSaveXML", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebSaveXMLRequestBody Body;
        
        public WebSaveXMLRequest() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebSaveXMLResponse {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebSaveXMLResponse", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebSaveXMLResponseBody Body;
        
        public WebSaveXMLResponse() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebSaveSpecialRequest {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebSaveSpecial", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebSaveSpecialRequestBody Body;
        
        public WebSaveSpecialRequest() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public class WebSaveSpecialResponse {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="WebSaveSpecialResponse", Namespace="http://webservices.garredex.net/", Order=0)]
        public ConsoleApp6.solbeRel.WebSaveSpecialResponseBody Body;
        
        public WebSaveSpecialResponse() {
        }
    }
}

namespace ConsoleApp6.solbeRel {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://webservices.garredex.net/", ConfigurationName="solbeRel.WebServiceSoap")]
    public interface WebServiceSoap {
        
        // CODEGEN: Generating message contract since the wrapper name (WebLogonRequestBody) of message WebLogonRequestBody does not match the default value (WebLogon)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebLogon", ReplyAction="*")]
        ConsoleApp6.solbeRel.WebLogonResponse WebLogon(ConsoleApp6.solbeRel.WebLogonRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebLogonRequestBody) of message WebLogonRequestBody does not match the default value (WebLogon)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebLogon", ReplyAction="*")]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebLogonResponse> WebLogonAsync(ConsoleApp6.solbeRel.WebLogonRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebLogonCollectionServerRequestBody) of message WebLogonCollectionServerRequestBody does not match the default value (WebLogonCollectionServer)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebLogonCollectionServer", ReplyAction="*")]
        ConsoleApp6.solbeRel.WebLogonCollectionServerResponse WebLogonCollectionServer(ConsoleApp6.solbeRel.WebLogonCollectionServerRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebLogonCollectionServerRequestBody) of message WebLogonCollectionServerRequestBody does not match the default value (WebLogonCollectionServer)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebLogonCollectionServer", ReplyAction="*")]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebLogonCollectionServerResponse> WebLogonCollectionServerAsync(ConsoleApp6.solbeRel.WebLogonCollectionServerRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebCommandProcessorArrayRequestBody) of message WebCommandProcessorArrayRequestBody does not match the default value (WebCommandProcessorArray)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebCommandProcessorArray", ReplyAction="*")]
        ConsoleApp6.solbeRel.WebCommandProcessorArrayResponse WebCommandProcessorArray(ConsoleApp6.solbeRel.WebCommandProcessorArrayRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebCommandProcessorArrayRequestBody) of message WebCommandProcessorArrayRequestBody does not match the default value (WebCommandProcessorArray)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebCommandProcessorArray", ReplyAction="*")]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebCommandProcessorArrayResponse> WebCommandProcessorArrayAsync(ConsoleApp6.solbeRel.WebCommandProcessorArrayRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebDatabaseListRequestBody) of message WebDatabaseListRequestBody does not match the default value (WebDatabaseList)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebDatabaseList", ReplyAction="*")]
        ConsoleApp6.solbeRel.WebDatabaseListResponse WebDatabaseList(ConsoleApp6.solbeRel.WebDatabaseListRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebDatabaseListRequestBody) of message WebDatabaseListRequestBody does not match the default value (WebDatabaseList)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebDatabaseList", ReplyAction="*")]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebDatabaseListResponse> WebDatabaseListAsync(ConsoleApp6.solbeRel.WebDatabaseListRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (SaveFileRequestBody) of message SaveFileRequestBody does not match the default value (SaveFile)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/SaveFile", ReplyAction="*")]
        ConsoleApp6.solbeRel.SaveFileResponse SaveFile(ConsoleApp6.solbeRel.SaveFileRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (SaveFileRequestBody) of message SaveFileRequestBody does not match the default value (SaveFile)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/SaveFile", ReplyAction="*")]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.SaveFileResponse> SaveFileAsync(ConsoleApp6.solbeRel.SaveFileRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebSaveXMLRequestBody) of message WebSaveXMLRequestBody does not match the default value (WebSaveXML)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebSaveXML", ReplyAction="*")]
        ConsoleApp6.solbeRel.WebSaveXMLResponse WebSaveXML(ConsoleApp6.solbeRel.WebSaveXMLRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebSaveXMLRequestBody) of message WebSaveXMLRequestBody does not match the default value (WebSaveXML)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebSaveXML", ReplyAction="*")]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebSaveXMLResponse> WebSaveXMLAsync(ConsoleApp6.solbeRel.WebSaveXMLRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebSaveSpecialRequestBody) of message WebSaveSpecialRequestBody does not match the default value (WebSaveSpecial)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebSaveSpecial", ReplyAction="*")]
        ConsoleApp6.solbeRel.WebSaveSpecialResponse WebSaveSpecial(ConsoleApp6.solbeRel.WebSaveSpecialRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (WebSaveSpecialRequestBody) of message WebSaveSpecialRequestBody does not match the default value (WebSaveSpecial)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/WebSaveSpecial", ReplyAction="*")]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebSaveSpecialResponse> WebSaveSpecialAsync(ConsoleApp6.solbeRel.WebSaveSpecialRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (HelloWorldRequestBody) of message HelloWorldRequestBody does not match the default value (HelloWorld)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/HelloWorld", ReplyAction="*")]
        ConsoleApp6.solbeRel.HelloWorldResponse HelloWorld(ConsoleApp6.solbeRel.HelloWorldRequest request);
        
        // CODEGEN: Generating message contract since the wrapper name (HelloWorldRequestBody) of message HelloWorldRequestBody does not match the default value (HelloWorld)
        [System.ServiceModel.OperationContractAttribute(Action="http://webservices.garredex.net/HelloWorld", ReplyAction="*")]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.HelloWorldResponse> HelloWorldAsync(ConsoleApp6.solbeRel.HelloWorldRequest request);
    }
}

namespace ConsoleApp6.solbeRel {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    public class WebServiceSoapClient : System.ServiceModel.ClientBase<ConsoleApp6.solbeRel.WebServiceSoap>, ConsoleApp6.solbeRel.WebServiceSoap {
        
        // The Task forms run the blocking operation on the thread pool: Mono's WCF looks for a Task
        // operation's reply under the element {Operation}AsyncResponse, which the service never sends.
        
        public WebServiceSoapClient() {
        }
        
        public WebServiceSoapClient(string endpointConfigurationName) : 
                base(endpointConfigurationName) {
        }
        
        public WebServiceSoapClient(string endpointConfigurationName, string remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public WebServiceSoapClient(string endpointConfigurationName, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(endpointConfigurationName, remoteAddress) {
        }
        
        public WebServiceSoapClient(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
                base(binding, remoteAddress) {
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        ConsoleApp6.solbeRel.WebLogonResponse ConsoleApp6.solbeRel.WebServiceSoap.WebLogon(ConsoleApp6.solbeRel.WebLogonRequest request) {
            return base.Channel.WebLogon(request);
        }
        
        public string WebLogon(string sLogonIdentity, string sUserName, string sPassword, string sDatabase, string sIP, string sDNS, int lPort, string sScheme, ref string sNonce, ref System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebLogonRequest inValue = new ConsoleApp6.solbeRel.WebLogonRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebLogonRequestBody();
            inValue.Body.sLogonIdentity = sLogonIdentity;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sPassword = sPassword;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            ConsoleApp6.solbeRel.WebLogonResponse retVal = ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebLogon(inValue);
            sNonce = retVal.Body.sNonce;
            datNonce = retVal.Body.datNonce;
            return retVal.Body.WebLogonResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebLogonResponse> ConsoleApp6.solbeRel.WebServiceSoap.WebLogonAsync(ConsoleApp6.solbeRel.WebLogonRequest request) {
            return System.Threading.Tasks.Task.Run(() => this.Channel.WebLogon(request));
        }
        
        public System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebLogonResponse> WebLogonAsync(string sLogonIdentity, string sUserName, string sPassword, string sDatabase, string sIP, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebLogonRequest inValue = new ConsoleApp6.solbeRel.WebLogonRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebLogonRequestBody();
            inValue.Body.sLogonIdentity = sLogonIdentity;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sPassword = sPassword;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            return ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebLogonAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        ConsoleApp6.solbeRel.WebLogonCollectionServerResponse ConsoleApp6.solbeRel.WebServiceSoap.WebLogonCollectionServer(ConsoleApp6.solbeRel.WebLogonCollectionServerRequest request) {
            return base.Channel.WebLogonCollectionServer(request);
        }
        
        public string WebLogonCollectionServer(string sUserName, string sPassword, string sDatabase, string sIP, string sCollectionServerName, string sDNS, int lPort, string sScheme, ref string sNonce, ref System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebLogonCollectionServerRequest inValue = new ConsoleApp6.solbeRel.WebLogonCollectionServerRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebLogonCollectionServerRequestBody();
            inValue.Body.sUserName = sUserName;
            inValue.Body.sPassword = sPassword;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sCollectionServerName = sCollectionServerName;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            ConsoleApp6.solbeRel.WebLogonCollectionServerResponse retVal = ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebLogonCollectionServer(inValue);
            sNonce = retVal.Body.sNonce;
            datNonce = retVal.Body.datNonce;
            return retVal.Body.WebLogonCollectionServerResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebLogonCollectionServerResponse> ConsoleApp6.solbeRel.WebServiceSoap.WebLogonCollectionServerAsync(ConsoleApp6.solbeRel.WebLogonCollectionServerRequest request) {
            return System.Threading.Tasks.Task.Run(() => this.Channel.WebLogonCollectionServer(request));
        }
        
        public System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebLogonCollectionServerResponse> WebLogonCollectionServerAsync(string sUserName, string sPassword, string sDatabase, string sIP, string sCollectionServerName, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebLogonCollectionServerRequest inValue = new ConsoleApp6.solbeRel.WebLogonCollectionServerRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebLogonCollectionServerRequestBody();
            inValue.Body.sUserName = sUserName;
            inValue.Body.sPassword = sPassword;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sCollectionServerName = sCollectionServerName;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            return ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebLogonCollectionServerAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        ConsoleApp6.solbeRel.WebCommandProcessorArrayResponse ConsoleApp6.solbeRel.WebServiceSoap.WebCommandProcessorArray(ConsoleApp6.solbeRel.WebCommandProcessorArrayRequest request) {
            return base.Channel.WebCommandProcessorArray(request);
        }
        
        public string WebCommandProcessorArray(string sHash, string sUserName, string sDatabase, string sIP, string sCommand, ConsoleApp6.solbeRel.ArrayOfString sArguments, string sDNS, int lPort, string sScheme, ref string sNonce, ref System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebCommandProcessorArrayRequest inValue = new ConsoleApp6.solbeRel.WebCommandProcessorArrayRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebCommandProcessorArrayRequestBody();
            inValue.Body.sHash = sHash;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sCommand = sCommand;
            inValue.Body.sArguments = sArguments;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            ConsoleApp6.solbeRel.WebCommandProcessorArrayResponse retVal = ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebCommandProcessorArray(inValue);
            sNonce = retVal.Body.sNonce;
            datNonce = retVal.Body.datNonce;
            return retVal.Body.WebCommandProcessorArrayResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebCommandProcessorArrayResponse> ConsoleApp6.solbeRel.WebServiceSoap.WebCommandProcessorArrayAsync(ConsoleApp6.solbeRel.WebCommandProcessorArrayRequest request) {
            return System.Threading.Tasks.Task.Run(() => this.Channel.WebCommandProcessorArray(request));
        }
        
        public System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebCommandProcessorArrayResponse> WebCommandProcessorArrayAsync(string sHash, string sUserName, string sDatabase, string sIP, string sCommand, ConsoleApp6.solbeRel.ArrayOfString sArguments, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebCommandProcessorArrayRequest inValue = new ConsoleApp6.solbeRel.WebCommandProcessorArrayRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebCommandProcessorArrayRequestBody();
            inValue.Body.sHash = sHash;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sCommand = sCommand;
            inValue.Body.sArguments = sArguments;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            return ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebCommandProcessorArrayAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        ConsoleApp6.solbeRel.WebDatabaseListResponse ConsoleApp6.solbeRel.WebServiceSoap.WebDatabaseList(ConsoleApp6.solbeRel.WebDatabaseListRequest request) {
            return base.Channel.WebDatabaseList(request);
        }
        
        public string WebDatabaseList(string sURL) {
            ConsoleApp6.solbeRel.WebDatabaseListRequest inValue = new ConsoleApp6.solbeRel.WebDatabaseListRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebDatabaseListRequestBody();
            inValue.Body.sURL = sURL;
            ConsoleApp6.solbeRel.WebDatabaseListResponse retVal = ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebDatabaseList(inValue);
            return retVal.Body.WebDatabaseListResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebDatabaseListResponse> ConsoleApp6.solbeRel.WebServiceSoap.WebDatabaseListAsync(ConsoleApp6.solbeRel.WebDatabaseListRequest request) {
            return System.Threading.Tasks.Task.Run(() => this.Channel.WebDatabaseList(request));
        }
        
        public System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebDatabaseListResponse> WebDatabaseListAsync(string sURL) {
            ConsoleApp6.solbeRel.WebDatabaseListRequest inValue = new ConsoleApp6.solbeRel.WebDatabaseListRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebDatabaseListRequestBody();
            inValue.Body.sURL = sURL;
            return ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebDatabaseListAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        ConsoleApp6.solbeRel.SaveFileResponse ConsoleApp6.solbeRel.WebServiceSoap.SaveFile(ConsoleApp6.solbeRel.SaveFileRequest request) {
            return base.Channel.SaveFile(request);
        }
        
        public void SaveFile(string sHash, string sUserName, string sDatabase, string sIP, string sFileName, byte[] bByteArray, bool bPCAnalyser, string sDNS, int lPort, string sScheme, ref string sNonce, ref System.DateTime datNonce) {
            ConsoleApp6.solbeRel.SaveFileRequest inValue = new ConsoleApp6.solbeRel.SaveFileRequest();
            inValue.Body = new ConsoleApp6.solbeRel.SaveFileRequestBody();
            inValue.Body.sHash = sHash;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sFileName = sFileName;
            inValue.Body.bByteArray = bByteArray;
            inValue.Body.bPCAnalyser = bPCAnalyser;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            ConsoleApp6.solbeRel.SaveFileResponse retVal = ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).SaveFile(inValue);
            sNonce = retVal.Body.sNonce;
            datNonce = retVal.Body.datNonce;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.SaveFileResponse> ConsoleApp6.solbeRel.WebServiceSoap.SaveFileAsync(ConsoleApp6.solbeRel.SaveFileRequest request) {
            return System.Threading.Tasks.Task.Run(() => this.Channel.SaveFile(request));
        }
        
        public System.Threading.Tasks.Task<ConsoleApp6.solbeRel.SaveFileResponse> SaveFileAsync(string sHash, string sUserName, string sDatabase, string sIP, string sFileName, byte[] bByteArray, bool bPCAnalyser, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            ConsoleApp6.solbeRel.SaveFileRequest inValue = new ConsoleApp6.solbeRel.SaveFileRequest();
            inValue.Body = new ConsoleApp6.solbeRel.SaveFileRequestBody();
            inValue.Body.sHash = sHash;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sFileName = sFileName;
            inValue.Body.bByteArray = bByteArray;
            inValue.Body.bPCAnalyser = bPCAnalyser;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            return ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).SaveFileAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        ConsoleApp6.solbeRel.WebSaveXMLResponse ConsoleApp6.solbeRel.WebServiceSoap.WebSaveXML(ConsoleApp6.solbeRel.WebSaveXMLRequest request) {
            return base.Channel.WebSaveXML(request);
        }
        
        public string WebSaveXML(string sHash, string sUserName, string sDatabase, string sIP, string sXML, bool bIgnoreWarnings, string sDNS, int lPort, string sScheme, ref string sNonce, ref System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebSaveXMLRequest inValue = new ConsoleApp6.solbeRel.WebSaveXMLRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebSaveXMLRequestBody();
            inValue.Body.sHash = sHash;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sXML = sXML;
            inValue.Body.bIgnoreWarnings = bIgnoreWarnings;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            ConsoleApp6.solbeRel.WebSaveXMLResponse retVal = ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebSaveXML(inValue);
            sNonce = retVal.Body.sNonce;
            datNonce = retVal.Body.datNonce;
            return retVal.Body.WebSaveXMLResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebSaveXMLResponse> ConsoleApp6.solbeRel.WebServiceSoap.WebSaveXMLAsync(ConsoleApp6.solbeRel.WebSaveXMLRequest request) {
            return System.Threading.Tasks.Task.Run(() => this.Channel.WebSaveXML(request));
        }
        
        public System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebSaveXMLResponse> WebSaveXMLAsync(string sHash, string sUserName, string sDatabase, string sIP, string sXML, bool bIgnoreWarnings, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebSaveXMLRequest inValue = new ConsoleApp6.solbeRel.WebSaveXMLRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebSaveXMLRequestBody();
            inValue.Body.sHash = sHash;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sXML = sXML;
            inValue.Body.bIgnoreWarnings = bIgnoreWarnings;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            return ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebSaveXMLAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        ConsoleApp6.solbeRel.WebSaveSpecialResponse ConsoleApp6.solbeRel.WebServiceSoap.WebSaveSpecial(ConsoleApp6.solbeRel.WebSaveSpecialRequest request) {
            return base.Channel.WebSaveSpecial(request);
        }
        
        public string WebSaveSpecial(string sHash, string sUserName, string sDatabase, string sIP, string sXML, string sCommand, ConsoleApp6.solbeRel.ArrayOfString sArguments, bool bIgnoreWarnings, string sDNS, int lPort, string sScheme, ref string sNonce, ref System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebSaveSpecialRequest inValue = new ConsoleApp6.solbeRel.WebSaveSpecialRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebSaveSpecialRequestBody();
            inValue.Body.sHash = sHash;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sXML = sXML;
            inValue.Body.sCommand = sCommand;
            inValue.Body.sArguments = sArguments;
            inValue.Body.bIgnoreWarnings = bIgnoreWarnings;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            ConsoleApp6.solbeRel.WebSaveSpecialResponse retVal = ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebSaveSpecial(inValue);
            sNonce = retVal.Body.sNonce;
            datNonce = retVal.Body.datNonce;
            return retVal.Body.WebSaveSpecialResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebSaveSpecialResponse> ConsoleApp6.solbeRel.WebServiceSoap.WebSaveSpecialAsync(ConsoleApp6.solbeRel.WebSaveSpecialRequest request) {
            return System.Threading.Tasks.Task.Run(() => this.Channel.WebSaveSpecial(request));
        }
        
        public System.Threading.Tasks.Task<ConsoleApp6.solbeRel.WebSaveSpecialResponse> WebSaveSpecialAsync(string sHash, string sUserName, string sDatabase, string sIP, string sXML, string sCommand, ConsoleApp6.solbeRel.ArrayOfString sArguments, bool bIgnoreWarnings, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            ConsoleApp6.solbeRel.WebSaveSpecialRequest inValue = new ConsoleApp6.solbeRel.WebSaveSpecialRequest();
            inValue.Body = new ConsoleApp6.solbeRel.WebSaveSpecialRequestBody();
            inValue.Body.sHash = sHash;
            inValue.Body.sUserName = sUserName;
            inValue.Body.sDatabase = sDatabase;
            inValue.Body.sIP = sIP;
            inValue.Body.sXML = sXML;
            inValue.Body.sCommand = sCommand;
            inValue.Body.sArguments = sArguments;
            inValue.Body.bIgnoreWarnings = bIgnoreWarnings;
            inValue.Body.sDNS = sDNS;
            inValue.Body.lPort = lPort;
            inValue.Body.sScheme = sScheme;
            inValue.Body.sNonce = sNonce;
            inValue.Body.datNonce = datNonce;
            return ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).WebSaveSpecialAsync(inValue);
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        ConsoleApp6.solbeRel.HelloWorldResponse ConsoleApp6.solbeRel.WebServiceSoap.HelloWorld(ConsoleApp6.solbeRel.HelloWorldRequest request) {
            return base.Channel.HelloWorld(request);
        }
        
        public string HelloWorld() {
            ConsoleApp6.solbeRel.HelloWorldRequest inValue = new ConsoleApp6.solbeRel.HelloWorldRequest();
            inValue.Body = new ConsoleApp6.solbeRel.HelloWorldRequestBody();
            ConsoleApp6.solbeRel.HelloWorldResponse retVal = ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).HelloWorld(inValue);
            return retVal.Body.HelloWorldResult;
        }
        
        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        System.Threading.Tasks.Task<ConsoleApp6.solbeRel.HelloWorldResponse> ConsoleApp6.solbeRel.WebServiceSoap.HelloWorldAsync(ConsoleApp6.solbeRel.HelloWorldRequest request) {
            return System.Threading.Tasks.Task.Run(() => this.Channel.HelloWorld(request));
        }
        
        public System.Threading.Tasks.Task<ConsoleApp6.solbeRel.HelloWorldResponse> HelloWorldAsync() {
            ConsoleApp6.solbeRel.HelloWorldRequest inValue = new ConsoleApp6.solbeRel.HelloWorldRequest();
            inValue.Body = new ConsoleApp6.solbeRel.HelloWorldRequestBody();
            return ((ConsoleApp6.solbeRel.WebServiceSoap)(this)).HelloWorldAsync(inValue);
        }
    }
}
