// Stand-in for the asset server that the program and its proxies talk to: SOAP at
// /webservice.asmx, REST at /api/api.ashx, forms at /xpanel.aspx and each database's files at
// /customerdata/<db>/. Started as `dotnet ApiServer.dll [url]`, by default on http://localhost:58978.
using System.Net;
using System.Text.Json;
using System.Text.Json.Nodes;
using System.Xml;
using System.Xml.Linq;

var store = new Store(JsonSerializer.Deserialize<Dictionary<string, Database>>(
    File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "seed.json")),
    new JsonSerializerOptions { PropertyNameCaseInsensitive = true }));
var builder = WebApplication.CreateBuilder();
builder.Logging.SetMinimumLevel(LogLevel.Warning);
var app = builder.Build();

XNamespace soap = "http://schemas.xmlsoap.org/soap/envelope/";
XNamespace ns = "http://webservices.garredex.net/";
XNamespace xsi = "http://www.w3.org/2001/XMLSchema-instance";

// SOAP 1.1, document/literal, wrapped: the body's element is the operation, its children the parameters.
app.MapPost("/webservice.asmx", async (HttpContext ctx) =>
{
    var op = XDocument.Parse(await new StreamReader(ctx.Request.Body).ReadToEndAsync()).Root.Element(soap + "Body").Elements().First();
    XElement Param(string name) => op.Elements().FirstOrDefault(e => e.Name.LocalName == name);
    string P(string name) => Param(name)?.Value;
    string[] Args() => Param("sArguments")?.Elements().Select(e => (string)e.Attribute(xsi + "nil") == "true" ? null : e.Value).ToArray() ?? Array.Empty<string>();
    var name = op.Name.LocalName;
    XElement reply;
    int status = 200;
    try
    {
        lock (store)
        {
            reply = new XElement(ns + (name + "Response"));
            Session s = null;
            string result = null;
            switch (name)
            {
                case "HelloWorld": result = "Hello World"; break;
                case "WebDatabaseList": result = string.Join(",", store.Databases.Keys); break;
                case "WebLogon":
                case "WebLogonCollectionServer":
                    s = store.Logon(P("sUserName"), P("sPassword"), P("sDatabase"));
                    result = s.Hash;
                    break;
                default:
                    s = store.Check(P("sHash"), P("sDatabase"), P("sNonce"), P("sUserName"));
                    result = name switch
                    {
                        "WebCommandProcessorArray" => store.Run(s.Db, P("sCommand"), Args(), null),
                        "WebSaveXML" => store.Run(s.Db, "save", Array.Empty<string>(), P("sXML")),
                        "WebSaveSpecial" => store.Run(s.Db, P("sCommand"), Args(), P("sXML")),
                        "SaveFile" => store.SaveFile(s.Db, P("sFileName"), Convert.FromBase64String(P("bByteArray") ?? "")),
                        _ => throw new Exception($"Unknown operation '{name}'"),
                    };
                    Store.NextNonce(s);
                    break;
            }
            if (name != "SaveFile") reply.Add(new XElement(ns + (name + "Result"), result));
            if (s != null) reply.Add(new XElement(ns + "sNonce", s.Nonce), new XElement(ns + "datNonce", XmlConvert.ToString(s.NonceTime, XmlDateTimeSerializationMode.RoundtripKind)));
        }
    }
    catch (Exception ex)
    {
        status = 500;
        reply = new XElement(soap + "Fault", new XElement("faultcode", "soap:Server"), new XElement("faultstring", ex.Message));
    }
    var envelope = new XElement(soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", soap), new XElement(soap + "Body", reply));
    return Results.Text(envelope.ToString(SaveOptions.DisableFormatting), "text/xml; charset=utf-8", statusCode: status);
});

// A REST call runs with the logon's bearer hash and Sec header (db|nonce|time|ms), or with an API key.
string RestDb(HttpRequest r)
{
    var auth = r.Headers.Authorization.ToString();
    if (auth.StartsWith("Bearer "))
    {
        var sec = r.Headers["Sec"].ToString().Split('|');
        return store.Check(auth[7..], sec[0], sec.Length > 1 ? sec[1] : null, null).Db;
    }
    string db = r.Query["database"];
    if (!store.Db(db).ApiKeys.ContainsKey(r.Query["apikey"].ToString())) throw new Exception("Unknown API key");
    return db;
}

app.Map("/api/api.ashx", async (HttpContext ctx) =>
{
    var q = ctx.Request.Query;
    var body = await new StreamReader(ctx.Request.Body).ReadToEndAsync();
    // The body is a form: xml=<escaped xml>.
    var xml = Microsoft.AspNetCore.WebUtilities.QueryHelpers.ParseQuery(body).TryGetValue("xml", out var x) ? x.ToString() : body;
    var numbered = q.Keys.Where(k => k.StartsWith("arg") && int.TryParse(k[3..], out _)).ToDictionary(k => int.Parse(k[3..]), k => (string)q[k]);
    var arguments = Enumerable.Range(0, numbered.Keys.DefaultIfEmpty(-1).Max() + 1).Select(i => numbered.GetValueOrDefault(i)).ToArray();
    var items = new JsonArray();
    try
    {
        lock (store)
        {
            string command = q["command"];
            if (command == "apilogon")
            {
                var s = store.ApiLogon(q["apikey"], q["database"]);
                items.Add(new JsonObject { ["type"] = "hash", ["value"] = s.Hash });
                items.Add(new JsonObject { ["type"] = "nonce", ["value"] = s.Nonce });
                items.Add(new JsonObject { ["type"] = "noncetime", ["value"] = s.NonceTime.ToString("yyyy-MM-ddTHH:mm:ss.fff") });
            }
            else
            {
                var db = RestDb(ctx.Request);
                var result = command switch
                {
                    "save" => store.Run(db, "save", arguments, xml),
                    "savespecial" => store.Run(db, q["savespecial"], arguments, xml),
                    _ => store.Run(db, command, arguments, null),
                };
                JsonNode value = result;
                // With format=json, records come as an array of objects, one member per field.
                if (q["format"] == "json" && result.StartsWith("<"))
                    value = new JsonArray(XElement.Parse(result).Elements().Select(r =>
                        (JsonNode)new JsonObject(r.Elements().Select(f => KeyValuePair.Create(f.Name.LocalName, (JsonNode)f.Value)))).ToArray());
                items.Add(new JsonObject { ["type"] = "returncode", ["value"] = value });
            }
        }
    }
    catch (Exception ex)
    {
        items = new JsonArray(new JsonObject { ["type"] = "error", ["value"] = ex.Message });
    }
    return Results.Text(new JsonObject { ["data"] = items }.ToJsonString(), "application/json");
});

// A form's page for one asset: each {tag} of the form is replaced by that field's value.
app.MapGet("/xpanel.aspx", (HttpContext ctx) =>
{
    try
    {
        lock (store)
        {
            var db = store.Db(RestDb(ctx.Request));
            string form = ctx.Request.Query["form"];
            if (!db.Forms.TryGetValue(form, out var page)) throw new Exception($"Unknown form '{form}'");
            foreach (var f in Store.Find(db.Tables["assets"], ctx.Request.Query["assetid"])) page = page.Replace("{" + f.Key + "}", WebUtility.HtmlEncode(f.Value));
            return Results.Text(page, "text/html");
        }
    }
    catch (Exception ex)
    {
        return Results.Text(WebUtility.HtmlEncode(ex.Message), "text/html", statusCode: 400);
    }
});

app.MapGet("/customerdata/{db}/{**path}", (string db, string path) =>
{
    var file = Path.Combine(store.FilesRoot, db, path);
    return File.Exists(file) ? Results.File(file, file.EndsWith(".pdf") ? "application/pdf" : "application/octet-stream") : Results.NotFound();
});

app.Run(args.FirstOrDefault() ?? "http://localhost:58978");
