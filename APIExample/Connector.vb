' Wraps a remote database service behind two access modes, chosen by AccessType: calls made
' through w, or JSON calls over HTTP to api.ashx. Connect must run first; Logon stores the hash,
' nonce and nonce time, and every later call sends them back. Public methods never throw; they
' clear ErrorMessage, catch any failure, store its message there and return an empty string.
' Option Compare Text makes every = and <> on strings here case-insensitive, so "rest" and "REST"
' match, as do JSON type names.
Option Compare Text
Imports System.Net
Imports System.IO
Imports System.Net.Sockets
Imports Newtonsoft.Json.Linq

Class Connector
    Private w As New garreDex.WebService

    Private _hash As String = "" ' the logged on hash
    Private _username As String ' logon username
    Private _password As System.Security.SecureString ' logon password
    ''' <summary>
    ''' Takes the first IPv4 address of the local host; if there is none, FirstOrDefault yields
    ''' Nothing and ToString throws while the object is being built.
    ''' </summary>
    Private ReadOnly Property _ip As String = Dns.GetHostEntry(String.Empty).AddressList.Where(Function(a As IPAddress) a.AddressFamily = AddressFamily.InterNetwork).FirstOrDefault.ToString
    Private _db As String = "x7"
    Private _dns As String = "x7"
    Private _port As Integer = 58978
    Private _scheme As String = "https"
    Private _subdir As String = ""
    Private _nonce As String = ""
    Private _noncedate As DateTime = Now
    Private _apikey As String = ""
    Private _addapikey As Boolean = False

    Public ErrorMessage As String = ""
    Public AccessType As String = "WSDL" ' can be WSDL or REST
    Public ReadOnly Property Loggedon As Boolean
        Get
            If AccessType = "WSDL" Then
                Return _hash <> ""
            Else
                Return _hash <> ""
            End If
        End Get
    End Property
    Private ReadOnly Property Path As String
        Get
            Dim sPath = _scheme & "://" & _dns
            If _port > 0 Then
                sPath += ":" & _port
            End If
            If _subdir <> "" Then
                sPath += "/" & _subdir
            End If
            Return sPath
        End Get
    End Property
    Public ReadOnly Property DataPath As String
        Get
            Return Path & "/customerdata/" & _db
        End Get
    End Property
    ''' <summary>
    ''' In REST mode the username is sent as the apikey query value and the password is not kept;
    ''' failures show only in ErrorMessage, so callers should check it or Loggedon.
    ''' </summary>
    Public Sub Connect(username As String, password As System.Security.SecureString)
        Try
            ErrorMessage = ""
            If AccessType = "REST" Then
                _username = username
                _password = Nothing
                w.Url = Path() & "/api/api.ashx?apikey=" & username & "&database=" & _db & "&command=apilogon"
                Logon(Nothing)
            Else
                _username = username
                _password = password
                w.Url = Path() & "/webservice.asmx"
                Logon(password)
            End If
        Catch ex As Exception
            ErrorMessage = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Sets _hash, _nonce and _noncedate, which PrepareRestfulCall and the w calls send on every
    ''' later request.
    ''' </summary>
    Private Sub Logon(password As System.Security.SecureString)

        If AccessType.ToLower = "rest" Then

            Dim client As WebClient = New WebClient()
            client.Headers.Add("User-Agent", "Mozilla/5.0 (Windows NT 6.1; Win64; x64; rv:25.0) Gecko/20100101 Firefox/25.0")
            Dim sRes As String
            Dim o As JObject
            Dim sError As String

            Try
                sRes = client.DownloadString(w.Url)
            Catch ex As System.Net.WebException

                ' A server error body is saved to lasterror.htm beside the program; a failed write
                ' is ignored so the original exception is still rethrown.
                Dim resp As System.Net.WebResponse = ex.Response
                If resp IsNot Nothing Then
                    Dim msg As String
                    Using sr As StreamReader = New StreamReader(resp.GetResponseStream(), System.Text.Encoding.UTF8)
                        msg = sr.ReadToEnd()
                    End Using
                    Try
                        File.WriteAllText(My.Application.Info.DirectoryPath & "\lasterror.htm", ex.Message & " " & msg)
                    Catch

                    End Try
                End If
                ' Throw the error further up
                Throw ex
            End Try

            ' A reply that is not JSON is raised with the raw body as the message.
            Try
                o = JObject.Parse(sRes)
            Catch ex As Exception
                Throw New Exception(sRes)
            End Try
            sError = GetResultFromJson(o, "error")
            If sError <> "" Then
                Throw New Exception(sError)
            Else

                _hash = GetResultFromJson(o, "hash")
                _nonce = GetResultFromJson(o, "nonce")
                ' The nonce time text is converted with the current culture's date rules.
                _noncedate = CType(GetResultFromJson(o, "noncetime"), DateTime)
                If _hash = "" Then Throw New Exception("Unexpected error - a hash was not returned from the API logon process")

            End If
        Else
            Dim sPassword As String = GetPassword(password)
            _hash = w.WebLogonCollectionServer(_username, sPassword, _db, _ip, "api", _dns, _port, _scheme, _nonce, _noncedate)
        End If
    End Sub

    Private Function GetPassword(ByVal password As System.Security.SecureString) As String
        Return (New System.Net.NetworkCredential(String.Empty, password)).Password
    End Function
    ''' <summary>
    ''' The query goes in slot 0 and parameters in slot 4; Restful skips empty slots, so the REST
    ''' URL carries only arg0 and arg4.
    ''' </summary>
    Public Function QueryXML(query As String, parameters As String) As String
        Try
            ErrorMessage = ""
            Dim arguments As String() = {query, "", "", "", parameters}
            If AccessType.ToLower = "rest" Then
                Return Restful("", "XML", "commandprocessor", "AssetXML", "", arguments)
            Else
                Return CommandXML("AssetXML", arguments)
            End If
        Catch ex As Exception
            ErrorMessage = ex.Message
            Return ""
        End Try
    End Function

    Public Function CommandXML(command As String, ParamArray arguments As String()) As String
        Try
            ErrorMessage = ""
            If AccessType.ToLower = "rest" Then
                Return Restful("", "XML", "commandprocessor", command, "", arguments)
            End If
            Return w.WebCommandProcessorArray(_hash, _username, _db, _ip, command, arguments, _dns, _port, _scheme, _nonce, _noncedate)
        Catch ex As Exception
            ErrorMessage = ex.Message
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' With no arguments, the REST save URL carries only the command, and the XML goes in the POST
    ''' body.
    ''' </summary>
    Public Function Save(xml As String) As String
        Try
            ErrorMessage = ""
            If AccessType.ToLower = "rest" Then
                Return Restful("", "XML", "save", "save", xml)
            End If

            Return w.WebSaveXML(_hash, _username, _db, _ip, xml, False, _dns, _port, _scheme, _nonce, _noncedate)
        Catch ex As Exception
            ErrorMessage = ex.Message
            Return ""
        End Try
    End Function

    Public Function SaveSpecial(command As String, ByVal xml As String, ParamArray arguments As String()) As String
        Try
            ErrorMessage = ""
            If AccessType.ToLower = "rest" Then
                Return Restful("", "XML", "savespecial", command, xml, arguments)
            Else
                Return w.WebSaveSpecial(_hash, _username, _db, _ip, xml, command, arguments, False, _dns, _port, _scheme, _nonce, _noncedate)
            End If
        Catch ex As Exception
            ErrorMessage = ex.Message
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the data value whose type equals output, "returncode" by default, or the whole reply
    ''' when output is "all"; an "error" entry in the reply becomes ErrorMessage instead.
    ''' </summary>
    Public Function Restful(output As String, fmt As String, command As String, subcommand As String, xml As String, ParamArray arguments As String()) As String
        Try

            If output = "" Then output = "returncode"

            Select Case command

                Case "save", "savespecial"
                    Dim sb As New System.Text.StringBuilder(Path)
                    sb.Append("/api/api.ashx?command=" & command & "&savespecial=" & Uri.EscapeDataString(subcommand))
                    ' Arguments keep their array position in the name, so {"a", "", "c"} becomes
                    ' arg0=a&arg2=c.
                    For i As Integer = 0 To arguments.Length - 1
                        Dim arg As String = arguments(i)
                        If arg <> "" Then
                            sb.Append("&arg" & i & "=" & Uri.EscapeDataString(arg))
                        End If
                    Next
                    ' PrepareRestfulCall must run before the _addapikey test, because it is where
                    ' that flag is set when there is no logon.
                    Dim webClient As WebClient = PrepareRestfulCall()
                    If _addapikey = True Then AddAPIKey(sb)
                    ' The XML is form-encoded in the body rather than the URL, so large documents
                    ' are not limited by URL length.
                    Dim s As String = "xml=" + Uri.EscapeDataString(xml)
                    Dim result As String = webClient.UploadString(sb.ToString(), "POST", s)
                    Dim res As String = GetResultFromJson(result, "error")
                    If res <> "" Then
                        Throw New Exception(res)
                    Else
                        Return GetResultFromJson(result, output)
                    End If

                ' Returns the page text as is, with no JSON parsing; arguments(0) is added
                ' unescaped and must be present.
                Case "form"
                    Dim sb As New System.Text.StringBuilder(Path)
                    sb.Append("/xpanel.aspx?" & arguments(0) & "&apikey=" & _username & "&database=" & _db)
                    Dim webClient As WebClient = PrepareRestfulCall()
                    Return webClient.DownloadString(sb.ToString())

                ' Any other command value is ignored; subcommand becomes the API command, sent as
                ' a GET.
                Case Else
                    Dim sb As New System.Text.StringBuilder(Path)
                    sb.Append("/api/api.ashx?command=" & Uri.EscapeDataString(subcommand))
                    For i As Integer = 0 To arguments.Length - 1
                        Dim arg As String = arguments(i)
                        If arg <> "" Then
                            sb.Append("&arg" & i & "=" & Uri.EscapeDataString(arg))
                        End If
                    Next
                    If fmt <> "" Then
                        sb.Append("&format=" & fmt)
                    End If
                    Dim webClient As WebClient = PrepareRestfulCall()
                    If _addapikey = True Then AddAPIKey(sb)
                    Dim result As String = webClient.DownloadString(sb.ToString())
                    Dim res = GetResultFromJson(result, "error")
                    If res <> "" Then
                        Throw New Exception(res)
                    Else
                        Return GetResultFromJson(result, output)
                    End If

            End Select

        Catch ex As Exception
            ErrorMessage = ex.Message
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' With a logon, the hash goes in a bearer header and the Sec header packs database, nonce,
    ''' nonce time to the second and its milliseconds, split by "|". Without one, REST falls back to
    ''' the API key, and WSDL mode refuses.
    ''' </summary>
    Private Function PrepareRestfulCall() As WebClient
        Dim wc As New WebClient
        If Loggedon Then
            wc.Headers.Add("Authorization", "Bearer " & _hash)
            wc.Headers.Add("Sec", _db & "|" & _nonce & "|" & Format(_noncedate, "dd-MMM-yyyy HH:mm:ss") & "|" & Format(_noncedate, "fff"))
        Else
            If AccessType = "REST" Then
                If _apikey = "" Then
                    Throw New Exception("Either logon first or provide an API key")
                Else
                    ' Once set, the flag is never cleared, so later calls keep adding the key even
                    ' after a logon.
                    _addapikey = True
                End If
            Else
                Throw New Exception("Logon first for WSDL operations")
            End If

        End If
        Return wc
    End Function

    Private Function GetResultFromJson(o As String, sFind As String) As String
        Dim obj As JObject = JObject.Parse(o)
        Return GetResultFromJson(obj, sFind)
    End Function

    ''' <summary>
    ''' Scans the data array for an entry whose type equals sFind and returns the text of its value;
    ''' {"data":[{"type":"hash","value":"abc"}]} with "hash" gives "abc". It returns "" when nothing
    ''' matches, which callers read as no error or no hash.
    ''' </summary>
    Private Function GetResultFromJson(ByVal o As JObject, sFind As String) As String
        If sFind = "all" Then Return o.ToString
        For Each obj As JObject In o.SelectTokens("data[*]")
            Dim sThis As String = obj("type").Value(Of String)()
            If sThis = sFind Then Return obj("value").ToString()
        Next
        Return ""
    End Function

    Private Sub AddAPIKey(url As Text.StringBuilder)
        url.Append("&apikey=" & _apikey & "&database=" & _db)
    End Sub
    ''' <summary>
    ''' The arguments replace the field defaults; the API key allows REST calls without a logon.
    ''' </summary>
    Public Sub New(db As String, port As Integer, dns As String, scheme As String, subdir As String, apikey As String)
        _db = db
        _port = port
        _dns = dns
        _scheme = scheme
        ' Leading and trailing slashes are removed so Path adds exactly one, for example "/api/"
        ' becomes "api".
        _subdir = subdir.Trim("/")
        _apikey = apikey
    End Sub
End Class
