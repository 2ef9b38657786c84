/*
 * Runs each operation of the WCF proxy against the server at localhost:58978, which must already
 * be running with database x7 and the admin user. The constructor logs on and keeps the session
 * hash. The nonce and its time live in fields that every synchronous call passes by ref and gets
 * back renewed, so each call must send the value left by the one before it. The Command helper
 * wraps WebCommandProcessorArray with that hash and nonce.
 */
using System;
using System.Net;
using System.ServiceModel;
using System.Threading.Tasks;
using ConsoleApp6.solbeRel;
using Xunit;

// 001's WCF proxy, each operation against the stand-in server, the nonce carried on as the
// proxy hands it back.
public class WebServiceSoapClientTests
{
    readonly WebServiceSoapClient client = new WebServiceSoapClient(new BasicHttpBinding(), new EndpointAddress("http://localhost:58978/webservice.asmx"));
    /// <summary>
    /// Starts empty. The logon in the constructor fills it, and from then on it holds whatever the
    /// last ref call handed back.
    /// </summary>
    string nonce = "";
    DateTime nonceTime = DateTime.Now;
    readonly string hash;

    /// <summary>
    /// xUnit builds a new instance for each test, so every test logs on by itself and starts from a
    /// fresh hash and nonce.
    /// </summary>
    public WebServiceSoapClientTests() =>
        hash = client.WebLogon("", "admin", "secret", "x7", "", "localhost", 58978, "http", ref nonce, ref nonceTime);

    string Command(string name, params string[] arguments)
    {
        var args = new ArrayOfString();
        args.AddRange(arguments);
        return client.WebCommandProcessorArray(hash, "admin", "x7", "", name, args, "localhost", 58978, "http", ref nonce, ref nonceTime);
    }

    [Fact]
    public async Task HelloWorldGreetsInBothForms()
    {
        Assert.Equal("Hello World", client.HelloWorld());
        Assert.Equal("Hello World", (await client.HelloWorldAsync()).Body.HelloWorldResult);
    }

    [Fact]
    public void WebDatabaseListNamesTheDatabases() =>
        Assert.Equal("x7,training", client.WebDatabaseList("http://localhost:58978"));

    [Fact]
    public void WebLogonGivesAHashAndANewNonceOrAFault()
    {
        Assert.Equal(32, hash.Length);
        Assert.Equal(32, nonce.Length);
        var ex = Assert.ThrowsAny<FaultException>(() => client.WebLogon("", "admin", "wrong", "x7", "", "localhost", 58978, "http", ref nonce, ref nonceTime));
        Assert.Contains("Invalid user name or password", ex.Message);
    }

    [Fact]
    public void WebLogonCollectionServerGivesAHashAndANewNonce()
    {
        var before = nonce;
        // Logs on as another user, which opens a separate session. The ref arguments now hold that
        // session's nonce, not the admin session's.
        Assert.NotEqual(hash, client.WebLogonCollectionServer("viewer", "viewer1", "x7", "", "api", "localhost", 58978, "http", ref nonce, ref nonceTime));
        Assert.NotEqual(before, nonce);
    }

    [Fact]
    public async Task WebCommandProcessorArrayCarriesTheArgumentsAndTheNonce()
    {
        var before = nonce;
        Assert.StartsWith("<Assets><Asset><AID>1</AID>", Command("AssetXML", "LIST_ALL", "FIXEDLIST", "1"));
        Assert.NotEqual(before, nonce);
        Assert.Equal("A47", Command("FieldTag", "Notes"));
        // The async form takes the nonce and its time by value, so these fields are not renewed by
        // it. That is why it is the last call in this test.
        var reply = await client.WebCommandProcessorArrayAsync(hash, "admin", "x7", "", "FieldTag", new ArrayOfString { "Description" }, "localhost", 58978, "http", nonce, nonceTime);
        Assert.Equal("A20", reply.Body.WebCommandProcessorArrayResult);
    }

    [Fact]
    public void SaveFileStoresTheFile()
    {
        var before = nonce;
        client.SaveFile(hash, "admin", "x7", "", "wcf.txt", new byte[] { 111, 107 }, false, "localhost", 58978, "http", ref nonce, ref nonceTime);
        Assert.NotEqual(before, nonce);
        // The download must return exactly the two bytes sent, read back as text.
        Assert.Equal("ok", new WebClient().DownloadString("http://localhost:58978/customerdata/x7/wcf.txt"));
    }

    [Fact]
    public void WebSaveXMLAddsANewAsset()
    {
        // The empty AID asks for a new asset. Substring(8) drops the eight-character prefix in
        // front of the saved id in the reply.
        var id = client.WebSaveXML(hash, "admin", "x7", "", "<Assets><Asset><AID></AID><A20>Added by WCF</A20></Asset></Assets>", false, "localhost", 58978, "http", ref nonce, ref nonceTime).Substring(8);
        Assert.Contains("<A20>Added by WCF</A20>", Command("AssetXML", "EDIT", id));
    }

    [Fact]
    public void WebSaveSpecialDisposesOfAnAsset()
    {
        // PurgeFlag 0 keeps asset 6 and only updates it, so the EDIT that follows still finds it
        // and shows the new SID.
        var disposal = "<BulkDisposal_T><BulkDisposal_R><AID>6</AID><SID>7</SID><D39>01-Jan-2026 00:00:00</D39><PurgeFlag>0</PurgeFlag></BulkDisposal_R></BulkDisposal_T>";
        Assert.Equal("1 asset(s) disposed", client.WebSaveSpecial(hash, "admin", "x7", "", disposal, "specialbulkdisposal", new ArrayOfString(), false, "localhost", 58978, "http", ref nonce, ref nonceTime));
        Assert.Contains("<SID>7</SID>", Command("AssetXML", "EDIT", "6"));
    }
}
