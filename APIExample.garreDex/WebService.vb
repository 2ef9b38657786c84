' Client proxy for a SOAP web service called over HTTP. Each remote operation is exposed as a
' blocking call and as a pair of asynchronous overloads that report back through an event.
' Blocking calls pass their arguments to the base Invoke in declaration order and unpack the
' returned object array; the method result, when there is one, comes first, followed by the
' replacement nonce string and nonce date. Async calls pass the same array to InvokeAsync with a
' cached callback, which wraps the outcome in an operation-specific args object and raises the
' matching Completed event. The endpoint address and the default-credential flag are kept in step,
' so credentials switched on automatically for a localhost endpoint are dropped when the proxy
' moves elsewhere, unless the caller set them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding attribute ties the class to the service's SOAP binding name and namespace, which
''' must match what the server expects. DebuggerStepThrough makes the debugger step over these
''' members, and DesignerCategory "code" opens the class in code view rather than a designer.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://webservices.garredex.net/")>  _
Public Class WebService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each operation has one callback field like this one. It is filled on the first async call,
    ''' reused on every later call, and routes the base class's completion notice to the matching
    ''' On...OperationCompleted handler.
    ''' </summary>
    Private WebLogonOperationCompleted As System.Threading.SendOrPostCallback
    
    Private WebLogonCollectionServerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private WebCommandProcessorArrayOperationCompleted As System.Threading.SendOrPostCallback
    
    Private WebDatabaseListOperationCompleted As System.Threading.SendOrPostCallback
    
    Private SaveFileOperationCompleted As System.Threading.SendOrPostCallback
    
    Private WebSaveXMLOperationCompleted As System.Threading.SendOrPostCallback
    
    Private WebSaveSpecialOperationCompleted As System.Threading.SendOrPostCallback
    
    Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the credential setting counts as deliberately chosen, either by a caller assigning
    ''' UseDefaultCredentials or by the constructor for a non-local endpoint. The Url setter clears
    ''' default credentials only while this is False.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Reads the endpoint from application settings and turns on default credentials only when that
    ''' endpoint is a localhost address with a high port.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Assigns through the shadowed Url setter rather than the base property, so the setter's
        ' credential check runs for this first address too.
        Me.Url = My.MySettings.Default.APIExample_garreDex_WebService
        ' Assigning through the shadowed UseDefaultCredentials setter marks the choice as
        ' explicit. The next statement therefore has to come after it, to mark the choice as
        ' automatic so that moving to a non-local Url can undo it.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a non-local starting endpoint, the current credential setting is treated as
            ' explicit, so later Url changes leave it untouched.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that changing the address can also drop default credentials that
    ''' were switched on automatically.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold. For example, a proxy built with a localhost:8080
            ' address gets default credentials automatically, and setting Url to a remote host
            ' then clears them. If the caller had assigned UseDefaultCredentials, or the new
            ' address is also local, nothing changes. The old address is read from the base before
            ' it is overwritten.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes the base property directly rather than the shadowed one, so the explicit
                ' flag stays False.
                MyBase.UseDefaultCredentials = false
            End If
            ' Assigned only after the check, because the check has to see the old address.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Any assignment, even of the current value, counts as an explicit choice and disables the
    ''' automatic reset in the Url setter.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Each Completed event fires once its matching Async call finishes, whether it succeeded,
    ''' failed or was cancelled. Handlers receive the raw results, any error, the cancelled flag and
    ''' the caller's userState.
    ''' </summary>
    Public Event WebLogonCompleted As WebLogonCompletedEventHandler
    
    Public Event WebLogonCollectionServerCompleted As WebLogonCollectionServerCompletedEventHandler
    
    Public Event WebCommandProcessorArrayCompleted As WebCommandProcessorArrayCompletedEventHandler
    
    Public Event WebDatabaseListCompleted As WebDatabaseListCompletedEventHandler
    
    Public Event SaveFileCompleted As SaveFileCompletedEventHandler
    
    Public Event WebSaveXMLCompleted As WebSaveXMLCompletedEventHandler
    
    Public Event WebSaveSpecialCompleted As WebSaveSpecialCompletedEventHandler
    
    Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
    
    ''' <summary>
    ''' Sent as a document-literal, wrapped SOAP message: the parameters become child elements of a
    ''' wrapper named after the operation. sNonce and datNonce go out with their current values and
    ''' are overwritten from the response. results(0) is the returned string, and results(1) and
    ''' results(2) are the new nonce pair, so the caller must pass the updated pair into the next
    ''' call.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.garredex.net/WebLogon", RequestNamespace:="http://webservices.garredex.net/", ResponseNamespace:="http://webservices.garredex.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function WebLogon(ByVal sLogonIdentity As String, ByVal sUserName As String, ByVal sPassword As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByRef sNonce As String, ByRef datNonce As Date) As String
        Dim results() As Object = Me.Invoke("WebLogon", New Object() {sLogonIdentity, sUserName, sPassword, sDatabase, sIP, sDNS, lPort, sScheme, sNonce, datNonce})
        sNonce = CType(results(1),String)
        datNonce = CType(results(2),Date)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' The nonce arguments are ByVal here. The updated pair does not come back in the caller's
    ''' variables, only inside the results carried by the Completed event.
    ''' </summary>
    Public Overloads Sub WebLogonAsync(ByVal sLogonIdentity As String, ByVal sUserName As String, ByVal sPassword As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date)
        Me.WebLogonAsync(sLogonIdentity, sUserName, sPassword, sDatabase, sIP, sDNS, lPort, sScheme, sNonce, datNonce, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState travels with the request and is handed back in the Completed event and to
    ''' CancelAsync, so concurrent calls can be told apart.
    ''' </summary>
    Public Overloads Sub WebLogonAsync(ByVal sLogonIdentity As String, ByVal sUserName As String, ByVal sPassword As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date, ByVal userState As Object)
        ' The delegate is created once and cached, so repeated async calls do not allocate a new
        ' callback.
        If (Me.WebLogonOperationCompleted Is Nothing) Then
            Me.WebLogonOperationCompleted = AddressOf Me.OnWebLogonOperationCompleted
        End If
        ' The array order must match the operation's parameter order, because values are mapped to
        ' message elements by position.
        Me.InvokeAsync("WebLogon", New Object() {sLogonIdentity, sUserName, sPassword, sDatabase, sIP, sDNS, lPort, sScheme, sNonce, datNonce}, Me.WebLogonOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Called by the base class when the request ends. If nobody has subscribed, the outcome,
    ''' including any error, is discarded silently.
    ''' </summary>
    Private Sub OnWebLogonOperationCompleted(ByVal arg As Object)
        ' WebLogonCompletedEvent is the hidden delegate field that Visual Basic creates for the
        ' event; Nothing means no handlers are attached.
        If (Not (Me.WebLogonCompletedEvent) Is Nothing) Then
            ' The base class delivers its InvokeCompletedEventArgs as a plain Object, so it is
            ' cast back before its parts are copied into the event-specific args.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent WebLogonCompleted(Me, New WebLogonCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same shape as WebLogon, but takes a collection server name in place of a logon identity. The
    ''' response is unpacked the same way: the result at index 0, then the nonce string and date.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.garredex.net/WebLogonCollectionServer", RequestNamespace:="http://webservices.garredex.net/", ResponseNamespace:="http://webservices.garredex.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function WebLogonCollectionServer(ByVal sUserName As String, ByVal sPassword As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sCollectionServerName As String, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByRef sNonce As String, ByRef datNonce As Date) As String
        Dim results() As Object = Me.Invoke("WebLogonCollectionServer", New Object() {sUserName, sPassword, sDatabase, sIP, sCollectionServerName, sDNS, lPort, sScheme, sNonce, datNonce})
        sNonce = CType(results(1),String)
        datNonce = CType(results(2),Date)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Convenience overload with no userState; it delegates with Nothing.
    ''' </summary>
    Public Overloads Sub WebLogonCollectionServerAsync(ByVal sUserName As String, ByVal sPassword As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sCollectionServerName As String, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date)
        Me.WebLogonCollectionServerAsync(sUserName, sPassword, sDatabase, sIP, sCollectionServerName, sDNS, lPort, sScheme, sNonce, datNonce, Nothing)
    End Sub
    
    ''' <summary>
    ''' Follows the same lazy-callback and InvokeAsync pattern as the logon call, with its own
    ''' callback field and event.
    ''' </summary>
    Public Overloads Sub WebLogonCollectionServerAsync(ByVal sUserName As String, ByVal sPassword As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sCollectionServerName As String, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date, ByVal userState As Object)
        If (Me.WebLogonCollectionServerOperationCompleted Is Nothing) Then
            Me.WebLogonCollectionServerOperationCompleted = AddressOf Me.OnWebLogonCollectionServerOperationCompleted
        End If
        Me.InvokeAsync("WebLogonCollectionServer", New Object() {sUserName, sPassword, sDatabase, sIP, sCollectionServerName, sDNS, lPort, sScheme, sNonce, datNonce}, Me.WebLogonCollectionServerOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises WebLogonCollectionServerCompleted only when handlers exist, after casting the base
    ''' completion args.
    ''' </summary>
    Private Sub OnWebLogonCollectionServerOperationCompleted(ByVal arg As Object)
        If (Not (Me.WebLogonCollectionServerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent WebLogonCollectionServerCompleted(Me, New WebLogonCollectionServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Authenticates with sHash instead of a password and sends a command name plus an array of
    ''' string arguments, serialized as one element holding its strings. The result and nonce pair
    ''' are unpacked at indexes 0, 1 and 2, as in WebLogon.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.garredex.net/WebCommandProcessorArray", RequestNamespace:="http://webservices.garredex.net/", ResponseNamespace:="http://webservices.garredex.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function WebCommandProcessorArray(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sCommand As String, ByVal sArguments() As String, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByRef sNonce As String, ByRef datNonce As Date) As String
        Dim results() As Object = Me.Invoke("WebCommandProcessorArray", New Object() {sHash, sUserName, sDatabase, sIP, sCommand, sArguments, sDNS, lPort, sScheme, sNonce, datNonce})
        sNonce = CType(results(1),String)
        datNonce = CType(results(2),Date)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Delegates with a Nothing userState; the nonce values are sent but not written back.
    ''' </summary>
    Public Overloads Sub WebCommandProcessorArrayAsync(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sCommand As String, ByVal sArguments() As String, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date)
        Me.WebCommandProcessorArrayAsync(sHash, sUserName, sDatabase, sIP, sCommand, sArguments, sDNS, lPort, sScheme, sNonce, datNonce, Nothing)
    End Sub
    
    ''' <summary>
    ''' The argument array passed to InvokeAsync matches the blocking call's order, including
    ''' sArguments in sixth place.
    ''' </summary>
    Public Overloads Sub WebCommandProcessorArrayAsync(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sCommand As String, ByVal sArguments() As String, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date, ByVal userState As Object)
        If (Me.WebCommandProcessorArrayOperationCompleted Is Nothing) Then
            Me.WebCommandProcessorArrayOperationCompleted = AddressOf Me.OnWebCommandProcessorArrayOperationCompleted
        End If
        Me.InvokeAsync("WebCommandProcessorArray", New Object() {sHash, sUserName, sDatabase, sIP, sCommand, sArguments, sDNS, lPort, sScheme, sNonce, datNonce}, Me.WebCommandProcessorArrayOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Forwards the completion to WebCommandProcessorArrayCompleted subscribers, if any.
    ''' </summary>
    Private Sub OnWebCommandProcessorArrayOperationCompleted(ByVal arg As Object)
        If (Not (Me.WebCommandProcessorArrayCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent WebCommandProcessorArrayCompleted(Me, New WebCommandProcessorArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The only call here that takes neither credentials nor a nonce: one string goes in, and one
    ''' string comes out at results(0).
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.garredex.net/WebDatabaseList", RequestNamespace:="http://webservices.garredex.net/", ResponseNamespace:="http://webservices.garredex.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function WebDatabaseList(ByVal sURL As String) As String
        Dim results() As Object = Me.Invoke("WebDatabaseList", New Object() {sURL})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Delegates with a Nothing userState.
    ''' </summary>
    Public Overloads Sub WebDatabaseListAsync(ByVal sURL As String)
        Me.WebDatabaseListAsync(sURL, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses its own cached callback, so its completions never reach another operation's handlers.
    ''' </summary>
    Public Overloads Sub WebDatabaseListAsync(ByVal sURL As String, ByVal userState As Object)
        If (Me.WebDatabaseListOperationCompleted Is Nothing) Then
            Me.WebDatabaseListOperationCompleted = AddressOf Me.OnWebDatabaseListOperationCompleted
        End If
        Me.InvokeAsync("WebDatabaseList", New Object() {sURL}, Me.WebDatabaseListOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises WebDatabaseListCompleted when subscribed; otherwise the result is dropped.
    ''' </summary>
    Private Sub OnWebDatabaseListOperationCompleted(ByVal arg As Object)
        If (Not (Me.WebDatabaseListCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent WebDatabaseListCompleted(Me, New WebDatabaseListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' There is no return value, so the response array holds only the nonce pair, at indexes 0 and
    ''' 1 rather than 1 and 2. The byte array is marked base64Binary, so its bytes travel as base64
    ''' text; for example, a 3-byte file becomes 4 characters in the request. bPCAnalyser is passed
    ''' through as a plain boolean element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.garredex.net/SaveFile", RequestNamespace:="http://webservices.garredex.net/", ResponseNamespace:="http://webservices.garredex.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub SaveFile(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sFileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bByteArray() As Byte, ByVal bPCAnalyser As Boolean, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByRef sNonce As String, ByRef datNonce As Date)
        Dim results() As Object = Me.Invoke("SaveFile", New Object() {sHash, sUserName, sDatabase, sIP, sFileName, bByteArray, bPCAnalyser, sDNS, lPort, sScheme, sNonce, datNonce})
        sNonce = CType(results(0),String)
        datNonce = CType(results(1),Date)
    End Sub
    
    ''' <summary>
    ''' Delegates with a Nothing userState; the byte array is handed on unchanged.
    ''' </summary>
    Public Overloads Sub SaveFileAsync(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sFileName As String, ByVal bByteArray() As Byte, ByVal bPCAnalyser As Boolean, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date)
        Me.SaveFileAsync(sHash, sUserName, sDatabase, sIP, sFileName, bByteArray, bPCAnalyser, sDNS, lPort, sScheme, sNonce, datNonce, Nothing)
    End Sub
    
    ''' <summary>
    ''' Builds the same twelve-element argument array as SaveFile before starting the call.
    ''' </summary>
    Public Overloads Sub SaveFileAsync(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sFileName As String, ByVal bByteArray() As Byte, ByVal bPCAnalyser As Boolean, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date, ByVal userState As Object)
        If (Me.SaveFileOperationCompleted Is Nothing) Then
            Me.SaveFileOperationCompleted = AddressOf Me.OnSaveFileOperationCompleted
        End If
        Me.InvokeAsync("SaveFile", New Object() {sHash, sUserName, sDatabase, sIP, sFileName, bByteArray, bPCAnalyser, sDNS, lPort, sScheme, sNonce, datNonce}, Me.SaveFileOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' SaveFileCompleted subscribers receive the nonce pair as the only results, because the
    ''' operation returns nothing.
    ''' </summary>
    Private Sub OnSaveFileOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveFileCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveFileCompleted(Me, New SaveFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' sXML is sent as an ordinary string, so any markup inside it is escaped as text within its
    ''' element rather than embedded as XML. bIgnoreWarnings is passed as a boolean element. The
    ''' result and nonce unpack at indexes 0, 1 and 2.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.garredex.net/WebSaveXML", RequestNamespace:="http://webservices.garredex.net/", ResponseNamespace:="http://webservices.garredex.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function WebSaveXML(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sXML As String, ByVal bIgnoreWarnings As Boolean, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByRef sNonce As String, ByRef datNonce As Date) As String
        Dim results() As Object = Me.Invoke("WebSaveXML", New Object() {sHash, sUserName, sDatabase, sIP, sXML, bIgnoreWarnings, sDNS, lPort, sScheme, sNonce, datNonce})
        sNonce = CType(results(1),String)
        datNonce = CType(results(2),Date)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Delegates with a Nothing userState.
    ''' </summary>
    Public Overloads Sub WebSaveXMLAsync(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sXML As String, ByVal bIgnoreWarnings As Boolean, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date)
        Me.WebSaveXMLAsync(sHash, sUserName, sDatabase, sIP, sXML, bIgnoreWarnings, sDNS, lPort, sScheme, sNonce, datNonce, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts the call with the cached WebSaveXML callback.
    ''' </summary>
    Public Overloads Sub WebSaveXMLAsync(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sXML As String, ByVal bIgnoreWarnings As Boolean, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date, ByVal userState As Object)
        If (Me.WebSaveXMLOperationCompleted Is Nothing) Then
            Me.WebSaveXMLOperationCompleted = AddressOf Me.OnWebSaveXMLOperationCompleted
        End If
        Me.InvokeAsync("WebSaveXML", New Object() {sHash, sUserName, sDatabase, sIP, sXML, bIgnoreWarnings, sDNS, lPort, sScheme, sNonce, datNonce}, Me.WebSaveXMLOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises WebSaveXMLCompleted only when handlers are attached.
    ''' </summary>
    Private Sub OnWebSaveXMLOperationCompleted(ByVal arg As Object)
        If (Not (Me.WebSaveXMLCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent WebSaveXMLCompleted(Me, New WebSaveXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Combines an XML payload with a command name and a string-argument array in one call of
    ''' thirteen parameters, which must keep this order. The response unpacks like the other
    ''' result-returning calls: the string first, then the nonce string and date.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.garredex.net/WebSaveSpecial", RequestNamespace:="http://webservices.garredex.net/", ResponseNamespace:="http://webservices.garredex.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function WebSaveSpecial(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sXML As String, ByVal sCommand As String, ByVal sArguments() As String, ByVal bIgnoreWarnings As Boolean, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByRef sNonce As String, ByRef datNonce As Date) As String
        Dim results() As Object = Me.Invoke("WebSaveSpecial", New Object() {sHash, sUserName, sDatabase, sIP, sXML, sCommand, sArguments, bIgnoreWarnings, sDNS, lPort, sScheme, sNonce, datNonce})
        sNonce = CType(results(1),String)
        datNonce = CType(results(2),Date)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Delegates with a Nothing userState.
    ''' </summary>
    Public Overloads Sub WebSaveSpecialAsync(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sXML As String, ByVal sCommand As String, ByVal sArguments() As String, ByVal bIgnoreWarnings As Boolean, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date)
        Me.WebSaveSpecialAsync(sHash, sUserName, sDatabase, sIP, sXML, sCommand, sArguments, bIgnoreWarnings, sDNS, lPort, sScheme, sNonce, datNonce, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses the same thirteen-element argument order as the blocking call.
    ''' </summary>
    Public Overloads Sub WebSaveSpecialAsync(ByVal sHash As String, ByVal sUserName As String, ByVal sDatabase As String, ByVal sIP As String, ByVal sXML As String, ByVal sCommand As String, ByVal sArguments() As String, ByVal bIgnoreWarnings As Boolean, ByVal sDNS As String, ByVal lPort As Integer, ByVal sScheme As String, ByVal sNonce As String, ByVal datNonce As Date, ByVal userState As Object)
        If (Me.WebSaveSpecialOperationCompleted Is Nothing) Then
            Me.WebSaveSpecialOperationCompleted = AddressOf Me.OnWebSaveSpecialOperationCompleted
        End If
        Me.InvokeAsync("WebSaveSpecial", New Object() {sHash, sUserName, sDatabase, sIP, sXML, sCommand, sArguments, bIgnoreWarnings, sDNS, lPort, sScheme, sNonce, datNonce}, Me.WebSaveSpecialOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Forwards the completion to WebSaveSpecialCompleted subscribers, if any.
    ''' </summary>
    Private Sub OnWebSaveSpecialOperationCompleted(ByVal arg As Object)
        If (Not (Me.WebSaveSpecialCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent WebSaveSpecialCompleted(Me, New WebSaveSpecialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes no arguments and returns a single string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservices.garredex.net/HelloWorld", RequestNamespace:="http://webservices.garredex.net/", ResponseNamespace:="http://webservices.garredex.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function HelloWorld() As String
        ' An upper bound of -1 gives a zero-length array, so the request carries no parameters.
        Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Delegates with a Nothing userState.
    ''' </summary>
    Public Overloads Sub HelloWorldAsync()
        Me.HelloWorldAsync(Nothing)
    End Sub
    
    Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
        If (Me.HelloWorldOperationCompleted Is Nothing) Then
            Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
        End If
        ' Sends the same empty argument array asynchronously.
        Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises HelloWorldCompleted only when handlers exist.
    ''' </summary>
    Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
        If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Passes straight to the base class, which cancels the pending call started with this same
    ''' userState object.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Counts an address as local only when it is a well-formed URI whose host name is localhost,
    ''' in any letter case, and whose port is 1024 or above.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' Nothing or an empty address returns False before parsing, so an unset Url never reaches
        ' the Uri constructor.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A relative or malformed address makes the Uri constructor throw, and the exception
        ' propagates out of the constructor or the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
