/*
 * Logs on to the service, then passes the returned hash and the nonce pair to later calls. Each
 * call with ref nonce arguments overwrites them from its reply, so those calls depend on running
 * in this order.
 */
using System;
using System.ServiceModel;
using System.Text;
using ConsoleApp6.solbeRel;

// Calls each operation of the service at the address given and prints what comes back.
// Usage: ConsoleApp6.Example.exe ADDRESS USER PASSWORD DATABASE
class Program
{
    static void Main(string[] args)
    {
        // At least four arguments are needed, or indexing throws. The nonce starts empty until
        // WebLogon fills it.
        string user = args[1], db = args[3], nonce = "";
        var nonceTime = DateTime.Now;
        var client = new WebServiceSoapClient(new BasicHttpBinding(), new EndpointAddress(args[0]));
        Console.WriteLine("HelloWorld: " + client.HelloWorld());
        Console.WriteLine("WebDatabaseList: " + client.WebDatabaseList(args[0]));
        var hash = client.WebLogon("", user, args[2], db, "", "localhost", 0, "http", ref nonce, ref nonceTime);
        Console.WriteLine("WebLogon: " + hash + ", nonce " + nonce);
        // The text this command returns is sent back unchanged as the XML to save on the next
        // call.
        var asset = client.WebCommandProcessorArray(hash, user, db, "", "AssetXML", new ArrayOfString { "EDIT", "1" }, "localhost", 0, "http", ref nonce, ref nonceTime);
        Console.WriteLine("WebCommandProcessorArray: " + asset);
        Console.WriteLine("WebSaveXML: " + client.WebSaveXML(hash, user, db, "", asset, false, "localhost", 0, "http", ref nonce, ref nonceTime));
        Console.WriteLine("WebSaveSpecial: " + client.WebSaveSpecial(hash, user, db, "", "<params/>", "specialdbtransformrun",
            new ArrayOfString { "API Example Transform - Get All Assets PDF" }, false, "localhost", 0, "http", ref nonce, ref nonceTime));
        // SaveFile returns nothing, so only the updated nonce shows its reply.
        client.SaveFile(hash, user, db, "", "example.txt", Encoding.UTF8.GetBytes("Saved by the example"), false, "localhost", 0, "http", ref nonce, ref nonceTime);
        Console.WriteLine("SaveFile: saved example.txt, nonce " + nonce);
        // This logon sends the password again instead of the hash.
        Console.WriteLine("WebLogonCollectionServer: " + client.WebLogonCollectionServer(user, args[2], db, "", "api", "localhost", 0, "http", ref nonce, ref nonceTime));
    }
}
