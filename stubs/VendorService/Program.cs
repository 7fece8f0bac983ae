// Stands in for the vendor's web service (UnikeyService.svc: WCF, basicHttpBinding, SOAP 1.1,
// contract IUnikeyService, namespace http://tempuri.org/) that the program's client
// BelroroServices.UnikeyServiceClient calls from the home page and the lock information window:
// an HttpListener on 127.0.0.1 (port: appSetting VendorService.Port, 8093 by default; or the
// argument --port N). Licence and activation operations always refuse: no support days
// (SupportCheck 0), a full-feature request is answered 101, no lock record is held, and every other
// lock, activation or key operation is a fault. The home page's lists come from its data folder
// (first argument, else "vendordata" beside the program), empty when a file is missing:
// Videos.xml, Blog.xml, Versions.xml and Currency.xml, each a root element holding one element a
// row whose child elements are the fields the program reads (VideoViewModel: ID, Sort, Title,
// Comment, Category, RegisterDate, Link, IsNew; BlogViewModel: ID, Title, Link; UpdateViewModel:
// ID, Version, ShamsiDate, ItemTitle, ItemComment; CurrencyViewModel: ID, Title, Price, OpenPrice,
// LowPrice, HighPrice, ChangePrice, Change, UpdateTime). The last version is the highest Version
// of Versions.xml, VersionList(ver) the rows of a higher version, UpdateFileLink the text of
// UpdateFileLink.txt. Introduced customers (IntroCreate) and support requests
// (GetRequestSupport) are kept there in Intros.xml and SupportRequests.xml.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Net;
using System.Security;
using System.Text;
using System.Xml;
using System.Xml.Linq;

namespace VendorService
{
    internal static class Program
    {
        private const string Tempuri = "http://tempuri.org/";
        private const string Model = "http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.ViewModel";
        private const string Xsi = "http://www.w3.org/2001/XMLSchema-instance";
        private const string Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        private static string folder;
        private static readonly object gate = new object();

        private static int Main(string[] args)
        {
            var port = ConfigurationManager.AppSettings["VendorService.Port"] ?? "8093";
            var rest = args.ToList();
            var p = rest.IndexOf("--port");
            if (p >= 0 && p + 1 < rest.Count) { port = rest[p + 1]; rest.RemoveRange(p, 2); }
            folder = Path.GetFullPath(rest.Count > 0 ? rest[0] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "vendordata"));
            Directory.CreateDirectory(folder);
            var listener = new HttpListener();
            listener.Prefixes.Add($"http://127.0.0.1:{port}/");
            listener.Start();
            Console.WriteLine($"listening on http://127.0.0.1:{port}/, data in {folder}");
            while (true)
            {
                var ctx = listener.GetContext();
                System.Threading.ThreadPool.QueueUserWorkItem(_ =>
                {
                    try { Serve(ctx); }
                    catch (Exception ex) { Console.Error.WriteLine(ex); }
                });
            }
        }

        private static void Serve(HttpListenerContext ctx)
        {
            var resp = ctx.Response;
            resp.KeepAlive = false;
            string body;
            int status = 200;
            if (ctx.Request.HttpMethod == "GET")
            {
                // The service's page, as a WCF service answers a browser.
                var page = Encoding.UTF8.GetBytes("<html><body>UnikeyService</body></html>");
                resp.ContentType = "text/html; charset=utf-8";
                resp.OutputStream.Write(page, 0, page.Length);
                resp.Close();
                return;
            }
            try
            {
                var call = XDocument.Load(ctx.Request.InputStream).Root.Element(XName.Get("Body", Soap)).Elements().First();
                var op = call.Name.LocalName;
                string result;
                lock (gate) result = Dispatch(op, call);
                body = $"<{op}Response xmlns=\"{Tempuri}\">{result}</{op}Response>";
            }
            catch (Exception ex)
            {
                status = 500;
                body = $"<s:Fault><faultcode>s:Server</faultcode><faultstring xml:lang=\"en-US\">{SecurityElement.Escape(ex.Message)}</faultstring></s:Fault>";
            }
            var text = Encoding.UTF8.GetBytes($"<s:Envelope xmlns:s=\"{Soap}\"><s:Body>{body}</s:Body></s:Envelope>");
            resp.StatusCode = status;
            resp.ContentType = "text/xml; charset=utf-8";
            resp.OutputStream.Write(text, 0, text.Length);
            resp.Close();
        }

        private static string Arg(XElement call, string name) =>
            call.Elements().FirstOrDefault(e => e.Name.LocalName == name)?.Value ?? "";

        private static string Dispatch(string op, XElement call)
        {
            switch (op)
            {
                case "SupportCheck": return Value(op, "0");
                case "ActiveFullFeatureRequest": return Value(op, "101");
                case "GetUnikeyLock": return $"<{op}Result i:nil=\"true\" xmlns:i=\"{Xsi}\"/>";
                case "GetVideoTrainingList": return List(op, "Videos.xml", "VideoViewModel");
                case "GetActiveBlogList": return List(op, "Blog.xml", "BlogViewModel");
                case "CurrencyList": return List(op, "Currency.xml", "CurrencyViewModel");
                case "VersionList":
                    {
                        var ver = Arg(call, "ver");
                        return List(op, "Versions.xml", "UpdateViewModel", r => Compare(Field(r, "Version"), ver) > 0);
                    }
                case "LastVersion":
                    return Value(op, SecurityElement.Escape(Rows("Versions.xml").Select(r => Field(r, "Version"))
                        .OrderByDescending(v => v, Comparer<string>.Create(Compare)).FirstOrDefault() ?? ""));
                case "UpdateFileLink":
                    {
                        var file = Path.Combine(folder, "UpdateFileLink.txt");
                        return Value(op, SecurityElement.Escape(File.Exists(file) ? File.ReadAllText(file).Trim() : ""));
                    }
                case "IsExistsIntroMobile":
                    {
                        var mobile = Arg(call, "mobile");
                        return Value(op, Rows("Intros.xml").Any(r => Field(r, "Mobile") == mobile) ? "true" : "false");
                    }
                case "GetIntro":
                    {
                        var mobile = Arg(call, "mobile");
                        var row = Rows("Intros.xml").FirstOrDefault(r => Field(r, "Mobile") == mobile);
                        return row == null ? $"<{op}Result i:nil=\"true\" xmlns:i=\"{Xsi}\"/>" : Item($"{op}Result", row, true);
                    }
                case "IntroCreate":
                    {
                        var intro = call.Elements().First(e => e.Name.LocalName == "intro");
                        Keep("Intros.xml", new XElement("Intro",
                            new XElement("Name", Field(intro, "Name")),
                            new XElement("Mobile", Field(intro, "Mobile")),
                            new XElement("IntroducerHID", Field(intro, "IntroducerHID")),
                            new XElement("Date", DateTime.Now.ToString("s"))));
                        return Value(op, "true");
                    }
                case "GetRequestSupport":
                    Keep("SupportRequests.xml", new XElement("Request",
                        new XElement("HIDEncrypt", Arg(call, "HIDEncrypt")),
                        new XElement("Date", DateTime.Now.ToString("s"))));
                    return Value(op, "Your support request is registered; the support team will call you.");
                default:
                    // Lock, activation, key and purchase operations: refused, as for a key the
                    // vendor does not know.
                    throw new Exception($"{op} is refused: this lock is not known to the vendor.");
            }
        }

        private static string Value(string op, string text) => $"<{op}Result>{text}</{op}Result>";

        // Version numbers compared part by part; other text as text.
        private static int Compare(string a, string b) =>
            Version.TryParse(a, out var x) && Version.TryParse(b, out var y) ? x.CompareTo(y) : string.CompareOrdinal(a, b);

        private static string Field(XElement row, string name) =>
            row.Elements().FirstOrDefault(e => e.Name.LocalName == name)?.Value ?? "";

        private static XElement[] Rows(string file)
        {
            var path = Path.Combine(folder, file);
            return File.Exists(path) ? XDocument.Load(path).Root.Elements().ToArray() : new XElement[0];
        }

        private static void Keep(string file, XElement row)
        {
            var path = Path.Combine(folder, file);
            var doc = File.Exists(path) ? XDocument.Load(path) : new XDocument(new XElement("Rows"));
            doc.Root.Add(row);
            doc.Save(path);
        }

        // A data contract as the serializer reads it: its fields in the contract's namespace, in
        // name order.
        private static string Item(string name, XElement row, bool declare)
        {
            var sb = new StringBuilder($"<{(declare ? name : "a:" + name)}{(declare ? $" xmlns:a=\"{Model}\"" : "")}>");
            foreach (var f in row.Elements().OrderBy(e => e.Name.LocalName, StringComparer.Ordinal))
                sb.Append($"<a:{f.Name.LocalName}>{SecurityElement.Escape(f.Value)}</a:{f.Name.LocalName}>");
            return sb.Append($"</{(declare ? name : "a:" + name)}>").ToString();
        }

        private static string List(string op, string file, string contract, Func<XElement, bool> take = null)
        {
            var sb = new StringBuilder($"<{op}Result xmlns:a=\"{Model}\" xmlns:i=\"{Xsi}\">");
            foreach (var row in Rows(file).Where(take ?? (r => true))) sb.Append(Item(contract, row, false));
            return sb.Append($"</{op}Result>").ToString();
        }
    }
}
