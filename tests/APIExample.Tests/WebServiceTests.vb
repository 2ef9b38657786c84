Imports System.Threading
Imports System.Web.Services.Protocols
Imports APIExample.garreDex
Imports Settings = APIExample.garreDex.My.MySettings

''' <summary>
''' 002's SOAP proxy, each operation against the stand-in server, the nonce carried on as the
''' proxy hands it back.
''' </summary>
Public Class WebServiceTests
    ''' <summary>
    ''' Field initialisers run in order, so nonce and nonceTime exist before hash logs on through
    ''' this proxy.
    ''' </summary>
    Private ReadOnly w As New WebService With {.Url = "http://localhost:58978/webservice.asmx"}
    ''' <summary>
    ''' Every call passes nonce and nonceTime by reference, and the proxy overwrites them with the
    ''' server's next nonce, which the following call must send.
    ''' </summary>
    Private nonce As String = ""
    Private nonceTime As Date = Now
    ''' <summary>
    ''' Logs on as admin to x7 when the instance is built; the 32-character hash returned
    ''' authenticates every later call in the test.
    ''' </summary>
    Private ReadOnly hash As String = w.WebLogon("", "admin", "secret", "x7", "", "localhost", 58978, "http", nonce, nonceTime)

    ''' <summary>
    ''' Runs a named server command as admin with the current hash, and the reply updates nonce
    ''' through the reference.
    ''' </summary>
    Private Function Command(name As String, ParamArray arguments As String()) As String
        Return w.WebCommandProcessorArray(hash, "admin", "x7", "", name, arguments, "localhost", 58978, "http", nonce, nonceTime)
    End Function

    ' Async completions are posted to the thread pool, not to a form's message loop.
    Private Shared Function Completed(Of T As System.ComponentModel.AsyncCompletedEventArgs)(start As Action(Of Action(Of T))) As T
        SynchronizationContext.SetSynchronizationContext(New SynchronizationContext)
        Dim result As T = Nothing
        Dim done As New ManualResetEventSlim
        ' start must attach a handler that forwards the event args to this callback and then begin
        ' the async call; the callback stores the args and releases the wait.
        start(Sub(e)
                  result = e
                  done.Set()
              End Sub)
        ' Fails if nothing completes within 20 seconds or if the operation reported an error, so
        ' callers always get a finished, successful result.
        Assert.True(done.Wait(20000))
        Assert.Null(result.Error)
        Return result
    End Function

    <Fact>
    Public Sub HelloWorldGreets()
        ' The synchronous call and the HelloWorldAsync completion must both give the same
        ' greeting.
        Assert.Equal("Hello World", w.HelloWorld())
        Assert.Equal("Hello World", Completed(Of HelloWorldCompletedEventArgs)(Sub(done)
                                                                                     AddHandler w.HelloWorldCompleted, Sub(s, e) done(e)
                                                                                     w.HelloWorldAsync()
                                                                                 End Sub).Result)
    End Sub

    <Fact>
    Public Sub WebDatabaseListNamesTheDatabases()
        Assert.Equal("x7,training", w.WebDatabaseList("http://localhost:58978"))
    End Sub

    <Fact>
    Public Sub WebLogonGivesAHashAndANewNonceOrAFault()
        ' Both hash and nonce are 32 characters, and a wrong password surfaces as a SoapException
        ' carrying the server's message.
        Assert.Equal(32, hash.Length)
        Assert.Equal(32, nonce.Length)
        Dim ex = Assert.ThrowsAny(Of SoapException)(Sub() w.WebLogon("", "admin", "wrong", "x7", "", "localhost", 58978, "http", nonce, nonceTime))
        Assert.Contains("Invalid user name or password", ex.Message)
    End Sub

    <Fact>
    Public Sub WebLogonCollectionServerGivesAHashAndANewNonce()
        ' Logging on to the collection server with other credentials yields a different hash and
        ' still advances nonce.
        Dim before = nonce
        Assert.NotEqual(hash, w.WebLogonCollectionServer("viewer", "viewer1", "x7", "", "api", "localhost", 58978, "http", nonce, nonceTime))
        Assert.NotEqual(before, nonce)
    End Sub

    <Fact>
    Public Sub WebCommandProcessorArrayNeedsTheLatestNonce()
        ' This nonce is kept so the final call can show that the server rejects it once newer ones
        ' have been issued.
        Dim stale = nonce
        Assert.Equal("A47", Command("FieldTag", "Notes"))
        Assert.NotEqual(stale, nonce)
        ' The async form does not update the nonce field. It returns the next nonce in sNonce,
        ' which is copied back before the next synchronous command.
        Dim e = Completed(Of WebCommandProcessorArrayCompletedEventArgs)(Sub(done)
                                                                             AddHandler w.WebCommandProcessorArrayCompleted, Sub(s, a) done(a)
                                                                             w.WebCommandProcessorArrayAsync(hash, "admin", "x7", "", "FieldTag", {"Description"}, "localhost", 58978, "http", nonce, nonceTime)
                                                                         End Sub)
        Assert.Equal("A20", e.Result)
        Assert.Equal(32, e.sNonce.Length)
        nonce = e.sNonce
        Assert.Equal("A31", Command("FieldTag", "CustodianID"))
        Dim ex = Assert.ThrowsAny(Of SoapException)(Sub() w.WebCommandProcessorArray(hash, "admin", "x7", "", "FieldTag", {"Notes"}, "localhost", 58978, "http", stale, nonceTime))
        Assert.Contains("The nonce is out of date", ex.Message)
    End Sub

    <Fact>
    Public Sub SaveFileStoresTheFile()
        Dim before = nonce
        ' The file saved as notes\hello.txt must be downloadable from the server's
        ' customerdata/x7/notes path with the content sent. The synchronous save also advances
        ' nonce.
        w.SaveFile(hash, "admin", "x7", "", "notes\hello.txt", {104, 105}, False, "localhost", 58978, "http", nonce, nonceTime)
        Assert.NotEqual(before, nonce)
        Assert.Equal("hi", New Net.WebClient().DownloadString("http://localhost:58978/customerdata/x7/notes/hello.txt"))
        Dim e = Completed(Of SaveFileCompletedEventArgs)(Sub(done)
                                                             AddHandler w.SaveFileCompleted, Sub(s, a) done(a)
                                                             w.SaveFileAsync(hash, "admin", "x7", "", "notes\hello.txt", {104}, False, "localhost", 58978, "http", nonce, nonceTime)
                                                         End Sub)
        ' The async save leaves the nonce field alone, so sNonce must differ from the value sent,
        ' and datNonce carries today's date.
        Assert.NotEqual(nonce, e.sNonce)
        Assert.Equal(Now.Date, e.datNonce.Date)
    End Sub

    <Fact>
    Public Sub WebSaveXMLUpdatesTheAsset()
        ' Saving asset 4 with A47 (the Notes tag from the FieldTag test) returns SAVEDID:4, and
        ' AssetXML EDIT must then show the new value.
        Assert.Equal("SAVEDID:4", w.WebSaveXML(hash, "admin", "x7", "", "<Assets><Asset><AID>4</AID><A47>checked</A47></Asset></Assets>", False, "localhost", 58978, "http", nonce, nonceTime))
        Assert.Contains("<A47>checked</A47>", Command("AssetXML", "EDIT", "4"))
    End Sub

    <Fact>
    Public Sub WebSaveSpecialRunsTheTransformation()
        ' Running the named transformation replies with a path under SCRIPTS\transforms\.
        Assert.StartsWith("SCRIPTS\transforms\", w.WebSaveSpecial(hash, "admin", "x7", "", "<params/>", "specialdbtransformrun", {"API Example Transform - Get All Assets PDF"}, False, "localhost", 58978, "http", nonce, nonceTime))
    End Sub

    <Fact>
    Public Sub DefaultCredentialsOnlyForLocalhostAndDroppedWhenUrlMovesOff()
        ' Settings.Default is shared by all tests, so the configured URL is kept here and restored
        ' in Finally.
        Dim configured = Settings.Default("APIExample_garreDex_WebService")
        Try
            ' With the configured URL a new proxy uses no default credentials. Once the setting
            ' points at localhost a new proxy does use them, and moving its Url to another port
            ' turns them off. Default credentials set explicitly survive a Url change.
            Assert.False(New WebService().UseDefaultCredentials)
            Settings.Default("APIExample_garreDex_WebService") = "http://localhost:58978/webservice.asmx"
            Dim local As New WebService
            Assert.True(local.UseDefaultCredentials)
            local.Url = "http://localhost:80/webservice.asmx"
            Assert.False(local.UseDefaultCredentials)
            Dim chosen As New WebService With {.UseDefaultCredentials = True}
            chosen.Url = "http://apihost.example:58978/webservice.asmx"
            Assert.True(chosen.UseDefaultCredentials)
        Finally
            Settings.Default("APIExample_garreDex_WebService") = configured
        End Try
    End Sub
End Class
