namespace ConsoleApp6.solbeRel {
    using System.Runtime.Serialization;


    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebLogonRequestBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string sLogonIdentity;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sUserName;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=2)]
        public string sPassword;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public string sDatabase;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public string sIP;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=5)]
        public string sDNS;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=6)]
        public int lPort;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=7)]
        public string sScheme;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=8)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=9)]
        public System.DateTime datNonce;
        
        public WebLogonRequestBody() {
        }
        
        public WebLogonRequestBody(string sLogonIdentity, string sUserName, string sPassword, string sDatabase, string sIP, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            this.sLogonIdentity = sLogonIdentity;
            this.sUserName = sUserName;
            this.sPassword = sPassword;
            this.sDatabase = sDatabase;
            this.sIP = sIP;
            this.sDNS = sDNS;
            this.lPort = lPort;
            this.sScheme = sScheme;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebLogonResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string WebLogonResult;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=2)]
        public System.DateTime datNonce;
        
        public WebLogonResponseBody() {
        }
        
        public WebLogonResponseBody(string WebLogonResult, string sNonce, System.DateTime datNonce) {
            this.WebLogonResult = WebLogonResult;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebLogonCollectionServerRequestBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string sUserName;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sPassword;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=2)]
        public string sDatabase;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public string sIP;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public string sCollectionServerName;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=5)]
        public string sDNS;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=6)]
        public int lPort;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=7)]
        public string sScheme;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=8)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=9)]
        public System.DateTime datNonce;
        
        public WebLogonCollectionServerRequestBody() {
        }
        
        public WebLogonCollectionServerRequestBody(string sUserName, string sPassword, string sDatabase, string sIP, string sCollectionServerName, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            this.sUserName = sUserName;
            this.sPassword = sPassword;
            this.sDatabase = sDatabase;
            this.sIP = sIP;
            this.sCollectionServerName = sCollectionServerName;
            this.sDNS = sDNS;
            this.lPort = lPort;
            this.sScheme = sScheme;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebLogonCollectionServerResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string WebLogonCollectionServerResult;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=2)]
        public System.DateTime datNonce;
        
        public WebLogonCollectionServerResponseBody() {
        }
        
        public WebLogonCollectionServerResponseBody(string WebLogonCollectionServerResult, string sNonce, System.DateTime datNonce) {
            this.WebLogonCollectionServerResult = WebLogonCollectionServerResult;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebCommandProcessorArrayRequestBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string sHash;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sUserName;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=2)]
        public string sDatabase;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public string sIP;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public string sCommand;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=5)]
        public ArrayOfString sArguments;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=6)]
        public string sDNS;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=7)]
        public int lPort;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=8)]
        public string sScheme;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=9)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=10)]
        public System.DateTime datNonce;
        
        public WebCommandProcessorArrayRequestBody() {
        }
        
        public WebCommandProcessorArrayRequestBody(string sHash, string sUserName, string sDatabase, string sIP, string sCommand, ArrayOfString sArguments, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            this.sHash = sHash;
            this.sUserName = sUserName;
            this.sDatabase = sDatabase;
            this.sIP = sIP;
            this.sCommand = sCommand;
            this.sArguments = sArguments;
            this.sDNS = sDNS;
            this.lPort = lPort;
            this.sScheme = sScheme;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebCommandProcessorArrayResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string WebCommandProcessorArrayResult;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=2)]
        public System.DateTime datNonce;
        
        public WebCommandProcessorArrayResponseBody() {
        }
        
        public WebCommandProcessorArrayResponseBody(string WebCommandProcessorArrayResult, string sNonce, System.DateTime datNonce) {
            this.WebCommandProcessorArrayResult = WebCommandProcessorArrayResult;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class SaveFileRequestBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string sHash;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sUserName;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=2)]
        public string sDatabase;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public string sIP;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public string sFileName;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=5)]
        public byte[] bByteArray;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=6)]
        public bool bPCAnalyser;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=7)]
        public string sDNS;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=8)]
        public int lPort;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=9)]
        public string sScheme;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=10)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=11)]
        public System.DateTime datNonce;
        
        public SaveFileRequestBody() {
        }
        
        public SaveFileRequestBody(string sHash, string sUserName, string sDatabase, string sIP, string sFileName, byte[] bByteArray, bool bPCAnalyser, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            this.sHash = sHash;
            this.sUserName = sUserName;
            this.sDatabase = sDatabase;
            this.sIP = sIP;
            this.sFileName = sFileName;
            this.bByteArray = bByteArray;
            this.bPCAnalyser = bPCAnalyser;
            this.sDNS = sDNS;
            this.lPort = lPort;
            this.sScheme = sScheme;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebSaveXMLRequestBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string sHash;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sUserName;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=2)]
        public string sDatabase;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public string sIP;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public string sXML;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=5)]
        public bool bIgnoreWarnings;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=6)]
        public string sDNS;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=7)]
        public int lPort;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=8)]
        public string sScheme;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=9)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=10)]
        public System.DateTime datNonce;
        
        public WebSaveXMLRequestBody() {
        }
        
        public WebSaveXMLRequestBody(string sHash, string sUserName, string sDatabase, string sIP, string sXML, bool bIgnoreWarnings, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            this.sHash = sHash;
            this.sUserName = sUserName;
            this.sDatabase = sDatabase;
            this.sIP = sIP;
            this.sXML = sXML;
            this.bIgnoreWarnings = bIgnoreWarnings;
            this.sDNS = sDNS;
            this.lPort = lPort;
            this.sScheme = sScheme;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebSaveXMLResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string WebSaveXMLResult;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=2)]
        public System.DateTime datNonce;
        
        public WebSaveXMLResponseBody() {
        }
        
        public WebSaveXMLResponseBody(string WebSaveXMLResult, string sNonce, System.DateTime datNonce) {
            this.WebSaveXMLResult = WebSaveXMLResult;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebSaveSpecialRequestBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string sHash;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sUserName;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=2)]
        public string sDatabase;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=3)]
        public string sIP;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=4)]
        public string sXML;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=5)]
        public string sCommand;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=6)]
        public ArrayOfString sArguments;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=7)]
        public bool bIgnoreWarnings;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=8)]
        public string sDNS;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=9)]
        public int lPort;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=10)]
        public string sScheme;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=11)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=12)]
        public System.DateTime datNonce;
        
        public WebSaveSpecialRequestBody() {
        }
        
        public WebSaveSpecialRequestBody(string sHash, string sUserName, string sDatabase, string sIP, string sXML, string sCommand, ArrayOfString sArguments, bool bIgnoreWarnings, string sDNS, int lPort, string sScheme, string sNonce, System.DateTime datNonce) {
            this.sHash = sHash;
            this.sUserName = sUserName;
            this.sDatabase = sDatabase;
            this.sIP = sIP;
            this.sXML = sXML;
            this.sCommand = sCommand;
            this.sArguments = sArguments;
            this.bIgnoreWarnings = bIgnoreWarnings;
            this.sDNS = sDNS;
            this.lPort = lPort;
            this.sScheme = sScheme;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebSaveSpecialResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string WebSaveSpecialResult;
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=1)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=2)]
        public System.DateTime datNonce;
        
        public WebSaveSpecialResponseBody() {
        }
        
        public WebSaveSpecialResponseBody(string WebSaveSpecialResult, string sNonce, System.DateTime datNonce) {
            this.WebSaveSpecialResult = WebSaveSpecialResult;
            this.sNonce = sNonce;
            this.datNonce = datNonce;
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.CollectionDataContractAttribute(Name="ArrayOfString", Namespace="http://webservices.garredex.net/", ItemName="string")]
    public class ArrayOfString : System.Collections.Generic.List<string> {
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebDatabaseListRequestBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string sURL;
        
        public WebDatabaseListRequestBody() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class WebDatabaseListResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string WebDatabaseListResult;
        
        public WebDatabaseListResponseBody() {
        }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Namespace="http://webservices.garredex.net/")]
    public class SaveFileResponseBody {
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false, Order=0)]
        public string sNonce;
        
        [System.Runtime.Serialization.DataMemberAttribute(Order=1)]
        public System.DateTime datNonce;
        
        public SaveFileResponseBody() {
        }
    }
}
