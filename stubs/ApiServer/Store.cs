// Stand-in for the asset server that the program and its proxies talk to: its databases,
// sessions and commands, read from seed.json at start and kept in memory while it runs.
using System.Text;
using System.Xml.Linq;

public class Table
{
    public string Root { get; set; }
    public string Record { get; set; }
    public string Key { get; set; }
    public List<Dictionary<string, string>> Rows { get; set; } = new();
}

public class Query
{
    public int Id { get; set; }
    public string Name { get; set; }
    public string Table { get; set; }
    public string Param { get; set; }
    public string Field { get; set; }
    public string Match { get; set; }
}

public class Database
{
    public Dictionary<string, string> Users { get; set; } = new();
    public List<string> WindowsAccounts { get; set; } = new();
    public Dictionary<string, string> ApiKeys { get; set; } = new();
    public Dictionary<string, string> Fields { get; set; } = new();
    public Dictionary<string, string> NewDefaults { get; set; } = new();
    public Dictionary<string, Table> Tables { get; set; } = new();
    public List<Query> Queries { get; set; } = new();
    public Dictionary<string, string> Forms { get; set; } = new();
    public Dictionary<string, string> Transforms { get; set; } = new();
}

public record Session(string Hash, string Db, string User)
{
    public string Nonce { get; set; }
    public DateTime NonceTime { get; set; }
}

public class Store
{
    public const string ChallengeResponse = "$challengeresponse$";
    public Dictionary<string, Database> Databases { get; }
    public string FilesRoot { get; } = Directory.CreateTempSubdirectory("apiserver").FullName;
    readonly Dictionary<string, Session> sessions = new();

    public Store(Dictionary<string, Database> databases) => Databases = databases;

    public Database Db(string name) =>
        name != null && Databases.TryGetValue(name, out var db) ? db : throw new Exception($"Unknown database '{name}'");

    public Session Logon(string user, string password, string dbName)
    {
        var db = Db(dbName);
        // A Windows account signs on by challenge-response: the stand-in plays the Windows side.
        bool ok = password == ChallengeResponse
            ? db.WindowsAccounts.Contains(user, StringComparer.OrdinalIgnoreCase)
            : db.Users.TryGetValue(user ?? "", out var pw) && pw == password;
        if (!ok) throw new Exception("Invalid user name or password");
        return NewSession(user, dbName);
    }

    public Session ApiLogon(string key, string dbName)
    {
        if (!Db(dbName).ApiKeys.TryGetValue(key ?? "", out var user)) throw new Exception("Unknown API key");
        return NewSession(user, dbName);
    }

    Session NewSession(string user, string db)
    {
        var s = new Session(Guid.NewGuid().ToString("N"), db, user);
        NextNonce(s);
        return sessions[s.Hash] = s;
    }

    public static void NextNonce(Session s)
    {
        s.Nonce = Guid.NewGuid().ToString("N");
        s.NonceTime = DateTime.Now;
    }

    // A call of a session must name its database and carry the session's latest nonce.
    public Session Check(string hash, string db, string nonce, string user)
    {
        if (hash == null || !sessions.TryGetValue(hash, out var s) || !string.Equals(s.Db, db, StringComparison.OrdinalIgnoreCase)
            || user != null && !string.Equals(s.User, user, StringComparison.OrdinalIgnoreCase))
            throw new Exception("Not logged on");
        if (s.Nonce != nonce) throw new Exception("The nonce is out of date");
        return s;
    }

    public string Run(string dbName, string command, string[] args, string xml)
    {
        var db = Db(dbName);
        string Arg(int i) => i < args.Length ? args[i] ?? "" : "";
        switch (command?.ToLowerInvariant())
        {
            case "assetxml":
                return AssetXml(db, Arg(0), Arg(1), Arg(2), Arg(4), args.Skip(2).ToArray());
            case "fieldtag":
                return db.Fields.TryGetValue(Arg(0), out var tag) ? tag : throw new Exception($"Unknown field '{Arg(0)}'");
            case "save":
                return Save(db, xml);
            case "specialbulkdisposal":
                return BulkDisposal(db, xml);
            case "specialdbtransformrun":
                return Transform(db, dbName, Arg(0));
            default:
                throw new Exception($"Unknown command '{command}'");
        }
    }

    static Table Assets(Database db) => db.Tables["assets"];

    static string ToXml(Table t, IEnumerable<Dictionary<string, string>> rows) =>
        new XElement(t.Root, rows.Select(r => new XElement(t.Record, r.Select(f => new XElement(f.Key, f.Value))))).ToString(SaveOptions.DisableFormatting);

    string AssetXml(Database db, string what, string arg1, string arg2, string parameters, string[] pairs)
    {
        var t = Assets(db);
        switch (what.ToUpperInvariant())
        {
            case "NEW":
                var row = NewRow(db);
                row[db.Fields["AssetType"]] = arg1;
                for (int i = 0; i + 1 < pairs.Length; i += 2)
                    if (db.Fields.TryGetValue(pairs[i] ?? "", out var tag)) row[tag] = pairs[i + 1];
                return ToXml(t, new[] { row });
            case "EDIT":
                return ToXml(t, new[] { Find(t, arg1) });
            case "LIST_ALL":
                var ids = arg2.Split(',', StringSplitOptions.TrimEntries);
                return ToXml(t, t.Rows.Where(r => ids.Contains(r[t.Key])));
        }
        var q = db.Queries.FirstOrDefault(q => q.Name.Equals(what, StringComparison.OrdinalIgnoreCase) || q.Id.ToString() == what)
            ?? throw new Exception($"Unknown query '{what}'");
        var qt = db.Tables[q.Table];
        if (q.Param == null) return ToXml(qt, qt.Rows);
        // Parameters come as p?name=value&name=value&
        var values = parameters.StartsWith("p?") ? parameters[2..] : parameters;
        var value = values.Split('&', StringSplitOptions.RemoveEmptyEntries).Select(p => p.Split('=', 2))
            .Where(p => p[0].Equals(q.Param, StringComparison.OrdinalIgnoreCase)).Select(p => p.Length > 1 ? Uri.UnescapeDataString(p[1]) : "")
            .FirstOrDefault() ?? throw new Exception($"Query '{q.Name}' needs the parameter {q.Param}");
        return ToXml(qt, qt.Rows.Where(r =>
        {
            var v = r.GetValueOrDefault(q.Field, "");
            return q.Match switch
            {
                "contains" => v.Contains(value, StringComparison.OrdinalIgnoreCase),
                "in" => value.Split(',', StringSplitOptions.TrimEntries).Contains(v),
                _ => v.Equals(value, StringComparison.OrdinalIgnoreCase),
            };
        }));
    }

    static Dictionary<string, string> NewRow(Database db)
    {
        var row = db.Fields.Values.ToDictionary(tag => tag, _ => "");
        foreach (var d in db.NewDefaults) row[d.Key] = d.Value;
        return row;
    }

    public static Dictionary<string, string> Find(Table t, string id) =>
        t.Rows.FirstOrDefault(r => r[t.Key] == id) ?? throw new Exception($"Asset '{id}' not found");

    // Each record updates the asset it names, or is added when it names none.
    static string Save(Database db, string xml)
    {
        var t = Assets(db);
        string id = "";
        foreach (var rec in XElement.Parse(xml).Elements())
        {
            id = rec.Element(t.Key)?.Value ?? "";
            Dictionary<string, string> row;
            if (id == "")
            {
                row = NewRow(db);
                id = row[t.Key] = (t.Rows.Select(r => int.TryParse(r[t.Key], out var n) ? n : 0).DefaultIfEmpty(0).Max() + 1).ToString();
                t.Rows.Add(row);
            }
            else row = Find(t, id);
            foreach (var f in rec.Elements().Where(f => f.Name.LocalName != t.Key)) row[f.Name.LocalName] = f.Value;
        }
        return "SAVEDID:" + id;
    }

    static string BulkDisposal(Database db, string xml)
    {
        var t = Assets(db);
        int n = 0;
        foreach (var rec in XElement.Parse(xml).Elements("BulkDisposal_R"))
        {
            var row = Find(t, (string)rec.Element("AID") ?? "");
            if ((string)rec.Element("PurgeFlag") == "1") t.Rows.Remove(row);
            else
            {
                row["SID"] = (string)rec.Element("SID") ?? row["SID"];
                row["D39"] = (string)rec.Element("D39") ?? "";
            }
            n++;
        }
        return $"{n} asset(s) disposed";
    }

    // Runs the transformation's query and writes the records as a PDF among the database's files.
    string Transform(Database db, string dbName, string name)
    {
        if (!db.Transforms.TryGetValue(name, out var query)) throw new Exception($"Unknown transformation '{name}'");
        var rows = XElement.Parse(AssetXml(db, query, "", "", "", Array.Empty<string>())).Elements()
            .Select(r => string.Join("  ", r.Elements().Select(f => f.Value)));
        var file = $"transform-{DateTime.Now:yyyyMMddHHmmssfff}.pdf";
        var dir = Path.Combine(FilesRoot, dbName, "transforms");
        Directory.CreateDirectory(dir);
        File.WriteAllBytes(Path.Combine(dir, file), Pdf(name, new[] { string.Join("  ", db.Fields.Keys) }.Concat(rows)));
        return @"SCRIPTS\transforms\" + file;
    }

    static byte[] Pdf(string title, IEnumerable<string> lines)
    {
        static string Esc(string s) => s.Replace(@"\", @"\\").Replace("(", @"\(").Replace(")", @"\)");
        var text = new StringBuilder("BT /F1 9 Tf 30 810 Td 13 TL");
        foreach (var l in lines.Prepend(title)) text.Append($" ({Esc(l)}) '");
        var content = text.Append(" ET").ToString();
        string[] objs =
        {
            "<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>",
            $"<< /Length {Encoding.Latin1.GetByteCount(content)} >>\nstream\n{content}\nendstream",
        };
        var pdf = new StringBuilder("%PDF-1.4\n");
        var offsets = new List<int>();
        for (int i = 0; i < objs.Length; i++)
        {
            offsets.Add(pdf.Length);
            pdf.Append($"{i + 1} 0 obj\n{objs[i]}\nendobj\n");
        }
        int xref = pdf.Length;
        pdf.Append($"xref\n0 {objs.Length + 1}\n0000000000 65535 f \n");
        foreach (var o in offsets) pdf.Append($"{o:D10} 00000 n \n");
        pdf.Append($"trailer\n<< /Size {objs.Length + 1} /Root 1 0 R >>\nstartxref\n{xref}\n%%EOF\n");
        return Encoding.Latin1.GetBytes(pdf.ToString());
    }

    public string SaveFile(string dbName, string fileName, byte[] bytes)
    {
        var path = Path.Combine(FilesRoot, dbName, fileName.Replace('\\', '/').TrimStart('/'));
        Directory.CreateDirectory(Path.GetDirectoryName(path));
        File.WriteAllBytes(path, bytes);
        return null;
    }
}
