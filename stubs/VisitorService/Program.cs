// Stands in for the visitor Android service (BelroroService.svc, SOAP 1.1, document/literal, namespace
// http://tempuri.org/) that the program's client VisitorAndroidService.BelroroService calls: an
// HttpListener on 127.0.0.1 (port: appSetting VisitorService.Port, 8091 by default) answering the
// operations the program's jobs call. It keeps what the program uploads (code tables, users, goods,
// persons, groups, zones, visit schedule, quotas, promotions, settlement types, company data, visitor
// users) in Store's data folder (first argument, else "visitordata" beside the program) and hands
// back what it holds there: the visitors' invoices, new customers, visits, GPS points, locations,
// shop users and orders. Push notifications are recorded, not pushed (no phone is reachable).
// What the phones made is read from these collections (one XML file each, rows with the company's
// DongleCode, fields as the program reads them): Invoice, InvoiceBody (FK_InvoiceSysCode = the
// invoice's InvoiceID) and Visit (_InvoiceSerialNo) for Invoice_Download; ShopInvoice and
// ShopInvoiceBody; Visits; GPSTracking (AccountSysCode, Date, Hour, Minute, Lat, Long);
// PersonLatLang; TemporaryPerson (Customer fields); ShopUser; ShopActivePerson. Downloaded invoices
// and visits stay until marked read; GPS points and new locations are handed out once.
// DongleCode_Validate and BelroroUser_ManageV2 accept only a dongle code that carries a lock id or
// key number (a demo program, with neither, is refused).
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;
using System.Xml.Serialization;
using QuaneRel.Encryption;

namespace VisitorService
{
    internal static class Program
    {
        internal const string Tempuri = "http://tempuri.org/";
        internal const string Model = "http://schemas.datacontract.org/2004/07/BelroroWebservice.Model";
        private const string Arrays = "http://schemas.microsoft.com/2003/10/Serialization/Arrays";
        private const string Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        private static Store store;
        private static string baseUrl;

        private static int Main(string[] args)
        {
            var port = ConfigurationManager.AppSettings["VisitorService.Port"] ?? "8091";
            var data = args.Length > 0 ? args[0] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "visitordata");
            store = new Store(Path.GetFullPath(data));
            baseUrl = $"http://127.0.0.1:{port}/";
            var listener = new HttpListener();
            listener.Prefixes.Add(baseUrl);
            listener.Start();
            Console.WriteLine($"listening on {baseUrl}, data in {store.Folder}");
            while (true)
            {
                var ctx = listener.GetContext();
                // Each request is served to the end on this thread before the next is accepted, so
                // calls run one at a time. A WCF service on basicHttpBinding would, by default,
                // handle concurrent calls in parallel.
                try { Serve(ctx); }
                catch (Exception ex) { Console.Error.WriteLine(ex); }
            }
        }

        private static void Serve(HttpListenerContext ctx)
        {
            var resp = ctx.Response;
            if (ctx.Request.HttpMethod == "GET")
            {
                // Photos and logos the service keeps, at the addresses it handed out.
                var file = Path.Combine(store.Folder, "files", Path.GetFileName(ctx.Request.Url.AbsolutePath));
                if (ctx.Request.Url.AbsolutePath.StartsWith("/files/") && File.Exists(file))
                {
                    var bytes = File.ReadAllBytes(file);
                    resp.ContentType = "application/octet-stream";
                    resp.OutputStream.Write(bytes, 0, bytes.Length);
                }
                // The service's address itself answers as a WCF service answers a browser (the
                // program's internet check opens it).
                else if (ctx.Request.Url.AbsolutePath.EndsWith(".svc", StringComparison.OrdinalIgnoreCase))
                {
                    // The page is only the service's name. It is not the help page WCF generates
                    // by default for a browser opening a .svc address.
                    var page = Encoding.UTF8.GetBytes("<html><body>BelroroService</body></html>");
                    resp.ContentType = "text/html; charset=utf-8";
                    resp.OutputStream.Write(page, 0, page.Length);
                }
                else resp.StatusCode = 404;
                resp.Close();
                return;
            }
            string body;
            int status = 200;
            try
            {
                // Text the program sends may hold control characters (a password hash read as ASCII).
                XElement call;
                using (var reader = XmlReader.Create(ctx.Request.InputStream, new XmlReaderSettings { CheckCharacters = false }))
                    call = XDocument.Load(reader).Root.Element(XName.Get("Body", Soap)).Elements().First();
                // The operation is chosen by the local name of the body's first element, and the
                // SOAPAction header is never read. WCF dispatches a basicHttpBinding call by its
                // action instead.
                var op = call.Name.LocalName;
                var result = store.Use(() => Dispatch(op, new Args(call)));
                body = $"<{op}Response xmlns=\"{Tempuri}\">{result}</{op}Response>";
            }
            catch (Exception ex)
            {
                status = 500;
                body = $"<s:Fault xmlns:s=\"{Soap}\"><faultcode>s:Server</faultcode><faultstring>{Esc(ex.Message)}</faultstring></s:Fault>";
            }
            var text = Encoding.UTF8.GetBytes($"<?xml version=\"1.0\" encoding=\"utf-8\"?><s:Envelope xmlns:s=\"{Soap}\"><s:Body>{body}</s:Body></s:Envelope>");
            resp.StatusCode = status;
            resp.ContentType = "text/xml; charset=utf-8";
            resp.OutputStream.Write(text, 0, text.Length);
            resp.Close();
        }

        // The parameters of one call, by name.
        private class Args
        {
            private readonly XElement call;
            internal Args(XElement call) { this.call = call; }
            internal XElement El(string name) => call.Elements().FirstOrDefault(e => e.Name.LocalName == name);
            internal string S(string name)
            {
                var e = El(name);
                return e == null || (string)e.Attribute(XName.Get("nil", "http://www.w3.org/2001/XMLSchema-instance")) == "true" ? null : e.Value;
            }
            internal int I(string name) => int.TryParse(S(name), out var v) ? v : 0;
            internal bool B(string name) => S(name) == "true" || S(name) == "1";
            internal string Dongle => S("DongleCode");
            internal DataTable Table(string name = "dt")
            {
                var e = El(name);
                var ser = new XmlSerializer(typeof(DataTable), new XmlRootAttribute(name) { Namespace = Tempuri });
                using (var r = e.CreateReader()) return (DataTable)ser.Deserialize(r);
            }
            // An array of data-contract objects: each item's fields by name.
            internal List<Dictionary<string, string>> Items(string name) =>
                (El(name)?.Elements() ?? Enumerable.Empty<XElement>())
                    .Select(i => i.Elements().ToDictionary(f => f.Name.LocalName, f => f.Value)).ToList();
        }

        private static string Dispatch(string op, Args a)
        {
            var d = a.Dongle;
            switch (op)
            {
                case "DongleCode_Validate":
                    return $"<{op}Result><string xmlns=\"{Arrays}\">{(LockId(d) > 0 ? "1" : "-1")}</string></{op}Result>";

                // Code tables, people and goods the program sends.
                case "CodeMNGDWN_Update":
                case "TemporaryCodeMngDwn_Update":
                    store.Upsert("CodeMNGDWN", d, a.Table(), "AccountSysCode");
                    return Str(op, "ok");
                case "Person_Delete":
                {
                    var codes = a.Table().Rows.Cast<DataRow>().Select(r => Convert.ToString(r["AccountSysCode"])).ToList();
                    store.Remove("CodeMNGDWN", d, "AccountSysCode", codes);
                    store.Remove("Person", d, "FK_AccountSysCode", codes);
                    return Str(op, "ok");
                }
                case "Person_Update_WithoutDeleteV2":
                    store.Upsert("Person", d, a.Table(), "FK_AccountSysCode");
                    return Str(op, "ok");
                case "PersonUpdateRemain":
                    store.Upsert("PersonRemain", d, a.Table(), "AccountSysCode");
                    return Str(op, "ok");
                case "TemporaryPerson_Update":
                    // The customer a visitor made is now the program's person: it leaves the new list.
                    store.Upsert("Person", d, a.Table(), "FK_AccountSysCode");
                    store.Remove("TemporaryPerson", d, "AccountSysCode", new[] { a.S("OldAccountSysCode") });
                    return Str(op, "ok");
                case "ShopUser_Update":
                    store.Upsert("Person", d, a.Table(), "FK_AccountSysCode");
                    store.Remove("ShopUser", d, "ShopUserId", new[] { a.S("OldAccountSysCode") });
                    return Str(op, "ok");
                case "Stock_Update_WithoutDeleteV3":
                {
                    var dt = a.Table();
                    if (dt.Rows.Count != a.I("RowsCount")) return Str(op, "0");
                    store.Upsert("Stock", d, dt, "GoodSysCode");
                    return Str(op, "1");
                }
                case "StockUpdateRemain":
                    store.Upsert("StockRemain", d, a.Table(), "GoodSysCode");
                    return Str(op, "ok");
                case "Stock_Delete":
                {
                    var codes = a.Table().Rows.Cast<DataRow>().Select(r => Convert.ToString(r["GoodSysCode"])).ToList();
                    store.Remove("Stock", d, "GoodSysCode", codes);
                    store.Remove("StockRemain", d, "GoodSysCode", codes);
                    return Str(op, "ok");
                }
                case "PersonDocDetail_Update":
                    store.Upsert("LastDocDetail", d, a.Table(), "SysCode");
                    return Str(op, "ok");
                case "PersonDocDetail_Delete":
                    store.Remove("LastDocDetail", d, "Fk_AccountSyscode", a.Items("lstPDD").Select(i => i.TryGetValue("Fk_AccountSyscode", out var v) ? v : null));
                    return Str(op, "ok");
                case "InvoiceHistoryUpdate":
                    store.Upsert("LastInvoice", d, a.Table(), "InvoiceSerialNo");
                    return Str(op, "ok");
                case "InvoiceHistory_Delete":
                    store.Remove("LastInvoice", d, "InvoiceSerialNo", a.Items("lstIH").Select(i => i.TryGetValue("InvoiceSerialNo", out var v) ? v : null));
                    return Str(op, "ok");
                case "GoodsCategoryPhoto_Manage":
                {
                    var name = $"category-{Key(d)}-{a.I("CategoryId")}.jpg";
                    SaveFile(name, Convert.FromBase64String(a.S("byteArrayIn") ?? ""));
                    return Str(op, baseUrl + "files/" + name);
                }
                case "CodeMNGUP_Update": case "Policys_Update": case "GroupPolicys_Update": case "Users_Update":
                case "stockGroup1_Update": case "stockGroup2_Update": case "stockGroup3_Update": case "GoodsCategory_Update":
                case "PersonGroup1_Update": case "PersonGroup2_Update": case "VisitScadule_Update": case "Zone_Update":
                case "PersonCommercial_Update": case "GoodColor_Update": case "GoodSize_Update": case "WareHouse_Update":
                case "StockDetailRemain_Update": case "TypeOfSettlement_Update": case "GoodsQuota_Update":
                case "GoodsGroup1PersonAccount_Update": case "GoodsGroup2PersonAccount_Update": case "Promotion_Update":
                case "VisitsCategory_Update": case "ShopWareHouse":
                    store.Replace(op.Replace("_Update", ""), d, a.Table());
                    return Str(op, "ok");

                // The company and its visitors' users.
                case "Company_GetData":
                {
                    var row = store.Rows(store.Load("Company"), d).FirstOrDefault();
                    var fields = new[] { "WareHouseId", "VisitorLimit", "ExpireDate", "Title", "Manager", "Tel", "ShopComment", "ShopAddress",
                                         "ShopWorkTime", "ShopLat", "ShopLong", "GuestRegistration", "GuestAccountSysCode", "LogoURL" };
                    var ints = new[] { "VisitorLimit", "GuestRegistration", "GuestAccountSysCode" };
                    var sb = new StringBuilder($"<{op}Result xmlns:a=\"{Model}\">");
                    foreach (var f in fields)
                    {
                        var v = row != null && row.Table.Columns.Contains(f) ? Convert.ToString(row[f]) : "";
                        if (ints.Contains(f) && v == "") v = "0";
                        sb.Append($"<a:{f}>{Esc(v)}</a:{f}>");
                    }
                    return sb.Append($"</{op}Result>").ToString();
                }
                case "Company_SetData":
                {
                    var c = a.El("C").Elements().ToDictionary(e => e.Name.LocalName, e => e.Value);
                    d = c.TryGetValue("DongleCode", out var dc) ? dc : null;
                    var t = new DataTable("Company");
                    foreach (var f in c.Keys.Where(k => k != "DongleCode" && k != "ImgbyteArray")) t.Columns.Add(f);
                    t.Columns.Add("LogoURL");
                    var r = t.NewRow();
                    foreach (var f in c.Keys.Where(k => k != "DongleCode" && k != "ImgbyteArray")) r[f] = c[f];
                    if (c.TryGetValue("ImgbyteArray", out var img) && img != "")
                    {
                        var name = $"logo-{Key(d)}.png";
                        SaveFile(name, Convert.FromBase64String(img));
                        r["LogoURL"] = baseUrl + "files/" + name;
                    }
                    else r["LogoURL"] = store.Rows(store.Load("Company"), d).Select(x => x.Table.Columns.Contains("LogoURL") ? Convert.ToString(x["LogoURL"]) : "").FirstOrDefault() ?? "";
                    t.Rows.Add(r);
                    store.Replace("Company", d, t);
                    return "";
                }
                case "BelroroUser_ManageV2":
                    return Str(op, ManageUser(a));
                case "BelroroUser_Delete":
                    return Str(op, store.Remove("BelroroUser", d, "PhoneNo", new[] { a.S("PhoneNo") }) > 0 ? "1" : "0");
                case "BelroroUser_GetAll":
                    return Items(op, "BelroroUser", store.Rows(store.Load("BelroroUser"), d).Select(r =>
                    {
                        var f = Fields(r);
                        f["BelroroUID"] = DESencryptor.EncryptString(f["BelroroUID"], KeyBytes(), KeyBytes());
                        f.Remove("Password");
                        return f;
                    }));
                case "SendNotification":
                case "Shop_SendNotification":
                {
                    var t = new DataTable("Notification");
                    t.Columns.Add("Kind"); t.Columns.Add("AndroidTokens"); t.Columns.Add("Title"); t.Columns.Add("Content"); t.Columns.Add("SentAt");
                    t.Rows.Add(op, a.S("AndroidTokens"), a.S("Title"), a.S("Content"), DateTime.Now.ToString("s"));
                    store.Upsert("Notification", "", t, "-");
                    return Str(op, "ok");
                }

                // What the visitors' phones made, handed to the program.
                case "Invoice_Download":
                    return Set(op, ("Invoice", Unread("Invoice", d)), ("InvoiceBody", Unread("InvoiceBody", d, "FK_InvoiceSysCode", "Invoice", "InvoiceID")),
                        ("Visit", store.Rows(store.Load("Visit"), d)));
                case "ShopInvoice_Download":
                    return Set(op, ("ShopInvoice", Unread("ShopInvoice", d)), ("ShopInvoiceBody", Unread("ShopInvoiceBody", d, "FK_InvoiceSysCode", "ShopInvoice", "InvoiceID")));
                case "Invoice_MarkAsRead":
                {
                    // The serials come encrypted, comma separated, as the program lists them.
                    var serials = DESencryptor.DecryptString(a.S("InvoiceId"), KeyBytes(), KeyBytes()).Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries);
                    MarkRead("Invoice", d, "InvoiceSerialNo", serials);
                    MarkRead("ShopInvoice", d, "InvoiceSerialNo", serials);
                    return Str(op, "ok");
                }
                case "Visits_GetAllV2":
                    return Items(op, "Visits", store.Rows(store.Load("Visits"), d).Where(r => IsRead(r) == a.B("Status")).Select(Fields));
                case "Visit_MarkAsRead":
                    MarkRead("Visits", d, "Visits_ID", new[] { a.S("VisitId") });
                    return Str(op, "ok");
                case "GPSTracking_GetAll":
                    return Items(op, "GPSTracking", Deliver("GPSTracking", d, true));
                case "Person_GetLatLang":
                    return Items(op, "PersonLatLang", Deliver("PersonLatLang", d, a.B("OnlyUpdated")));
                case "BelroroUser_LastGPSTracking":
                    return Items(op, "LastLatLong", store.Rows(store.Load("GPSTracking"), d)
                        .GroupBy(r => Convert.ToString(r["AccountSysCode"]))
                        .Select(g => g.OrderByDescending(r => Convert.ToString(r["Date"]))
                                      .ThenByDescending(r => Convert.ToInt32(r["Hour"])).ThenByDescending(r => Convert.ToInt32(r["Minute"])).First())
                        .Select(r => new Dictionary<string, string> {
                            ["AccountSysCode"] = Convert.ToString(r["AccountSysCode"]), ["Lat"] = Convert.ToString(r["Lat"]), ["Long"] = Convert.ToString(r["Long"]),
                            ["TrackingDate"] = Convert.ToString(r["Date"]), ["TrackingHour"] = Convert.ToString(r["Hour"]), ["TrackingMinute"] = Convert.ToString(r["Minute"]) }));
                case "TemporaryPerson_GetAll":
                    return Items(op, "Customer", store.Rows(store.Load("TemporaryPerson"), d).Select(Fields));
                case "ShopUser_GetAll":
                    return Items(op, "ShopUser", store.Rows(store.Load("ShopUser"), d).Select(Fields));
                case "Shop_ActivePersons":
                    return Items(op, "ShopActivePerson", store.Rows(store.Load("ShopActivePerson"), d).Select(Fields));
                case "Shop_Invoice_ChangeStatus":
                {
                    var t = store.Load("ShopInvoice");
                    var rows = store.Rows(t, d).Where(r => Convert.ToString(r["InvoiceID"]) == a.S("InvoiceId")).ToList();
                    if (!t.Columns.Contains("StatusId")) t.Columns.Add("StatusId");
                    foreach (var r in rows) r["StatusId"] = a.S("StatusId");
                    store.Save(t);
                    return Str(op, rows.Count > 0 ? "ok" : "0");
                }
            }
            // An operation this stub does not handle gets an s:Server fault carrying this message.
            // WCF, given an action its contract lacks, answers instead with an ActionNotSupported
            // fault.
            throw new InvalidOperationException("Unknown operation " + op);
        }

        // Adds or edits a visitor's user: "1" done, "-1" the dongle code names no lock, "-2" more
        // visitors than the company's limit, "-3" a new user with a phone number already registered.
        private static string ManageUser(Args a)
        {
            var d = a.Dongle;
            if (LockId(d) <= 0) return "-1";
            var t = store.Load("BelroroUser");
            foreach (var c in new[] { "BelroroUID", "UID", "GID", "SecureLevel", "AccountSysCode", "GPSTrackingMinutes", "GPSTrackingMeters" })
                if (!t.Columns.Contains(c)) t.Columns.Add(c, typeof(int));
            foreach (var c in new[] { "UName", "PhoneNo", "Password", "StartWorkingTime", "EndWorkingTime", "AndroidToken", "IsActive" })
                if (!t.Columns.Contains(c)) t.Columns.Add(c, typeof(string));
            var mine = store.Rows(t, d).ToList();
            var uid = a.I("BelroroUID");
            var row = uid > 0 ? mine.FirstOrDefault(r => (int)r["BelroroUID"] == uid) : null;
            if (uid <= 0)
            {
                if (mine.Any(r => (string)r["PhoneNo"] == a.S("PhoneNo"))) return "-3";
                var company = store.Rows(store.Load("Company"), d).FirstOrDefault();
                var limit = company != null && company.Table.Columns.Contains("VisitorLimit") && int.TryParse(Convert.ToString(company["VisitorLimit"]), out var l) ? l : 0;
                if (limit > 0 && mine.Count >= limit) return "-2";
                row = t.NewRow();
                row["BelroroUID"] = t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted).Select(r => (int)r["BelroroUID"]).DefaultIfEmpty(0).Max() + 1;
                row[Store.Company] = d;
                row["IsActive"] = "true";
                row["AndroidToken"] = "";
                t.Rows.Add(row);
            }
            if (row == null) return "0";
            row["UName"] = a.S("UName"); row["UID"] = a.I("UID"); row["GID"] = a.I("GID"); row["SecureLevel"] = a.I("SecureLevel");
            row["AccountSysCode"] = a.I("AccountSysCode"); row["PhoneNo"] = a.S("PhoneNo");
            if (!string.IsNullOrEmpty(a.S("Password"))) row["Password"] = a.S("Password");
            row["StartWorkingTime"] = a.S("StartWorkingTime"); row["EndWorkingTime"] = a.S("EndWorkingTime");
            row["GPSTrackingMinutes"] = a.I("GPSTrackingMinutes"); row["GPSTrackingMeters"] = a.I("GPSTrackingMeters");
            store.Save(t);
            return "1";
        }

        // The lock id or key number the dongle code carries (0 when it carries none).
        private static long LockId(string dongle)
        {
            try { return long.TryParse(DESencryptor.DecryptString(dongle ?? "", KeyBytes(), KeyBytes()), out var id) ? id : 0; }
            catch { return 0; }
        }

        private static byte[] KeyBytes()
        {
            var raw = Encoding.UTF8.GetBytes(ConfigurationManager.AppSettings["VisitorService.EncryptionKey"] ?? "LocalKey");
            var bytes = new byte[8];
            Array.Copy(raw, bytes, Math.Min(raw.Length, 8));
            return bytes;
        }

        private static string Key(string dongle) =>
            BitConverter.ToString(System.Security.Cryptography.SHA1.Create().ComputeHash(Encoding.UTF8.GetBytes(dongle ?? ""))).Replace("-", "").Substring(0, 12);

        private static void SaveFile(string name, byte[] bytes)
        {
            Directory.CreateDirectory(Path.Combine(store.Folder, "files"));
            File.WriteAllBytes(Path.Combine(store.Folder, "files", name), bytes);
        }

        private static bool IsRead(DataRow r) => r.Table.Columns.Contains("IsRead") && Convert.ToString(r["IsRead"]).ToLowerInvariant() is string s && (s == "true" || s == "1");

        private static void MarkRead(string name, string dongle, string key, IEnumerable<string> values)
        {
            var t = store.Load(name);
            if (!t.Columns.Contains(key)) return;
            if (!t.Columns.Contains("IsRead")) t.Columns.Add("IsRead", typeof(bool));
            var set = new HashSet<string>(values);
            foreach (var r in store.Rows(t, dongle).Where(r => set.Contains(Convert.ToString(r[key])))) r["IsRead"] = true;
            store.Save(t);
        }

        private static IEnumerable<DataRow> Unread(string name, string dongle) => store.Rows(store.Load(name), dongle).Where(r => !IsRead(r)).ToList();

        // Rows of a body table whose head is still unread.
        private static IEnumerable<DataRow> Unread(string name, string dongle, string fk, string head, string headKey)
        {
            var heads = new HashSet<string>(Unread(head, dongle).Select(r => Convert.ToString(r[headKey])));
            return store.Rows(store.Load(name), dongle).Where(r => heads.Contains(Convert.ToString(r[fk]))).ToList();
        }

        // Rows handed out once: marked delivered; all of them when onlyNew is false.
        private static IEnumerable<Dictionary<string, string>> Deliver(string name, string dongle, bool onlyNew)
        {
            var t = store.Load(name);
            if (!t.Columns.Contains("Delivered")) t.Columns.Add("Delivered", typeof(bool));
            var rows = store.Rows(t, dongle).Where(r => !onlyNew || !(r["Delivered"] is bool b && b)).ToList();
            var items = rows.Select(Fields).ToList();
            foreach (var r in rows) r["Delivered"] = true;
            store.Save(t);
            return items;
        }

        private static Dictionary<string, string> Fields(DataRow r) =>
            r.Table.Columns.Cast<DataColumn>().Where(c => c.ColumnName != Store.Company && c.ColumnName != "IsRead" && c.ColumnName != "Delivered" && !(r[c] is DBNull))
                .ToDictionary(c => c.ColumnName, c => r[c] is DateTime t ? t.ToString("s") : r[c] is bool b ? (b ? "true" : "false") : Convert.ToString(r[c], CultureInfo.InvariantCulture));

        private static string Str(string op, string v) => $"<{op}Result>{Esc(v)}</{op}Result>";

        private static string Items(string op, string type, IEnumerable<Dictionary<string, string>> items)
        {
            var sb = new StringBuilder($"<{op}Result xmlns:a=\"{Model}\">");
            foreach (var i in items)
            {
                sb.Append($"<a:{type}>");
                foreach (var f in i) sb.Append($"<a:{f.Key}>{Esc(f.Value)}</a:{f.Key}>");
                sb.Append($"</a:{type}>");
            }
            return sb.Append($"</{op}Result>").ToString();
        }

        // The columns the program reads of each downloaded collection by name (VisitorAppSetting's
        // downloads), which an answer without rows still carries.
        private static readonly Dictionary<string, string[]> ReadColumns = new Dictionary<string, string[]>
        {
            ["Invoice"] = new[] { "InvoiceID", "InvoiceSerialNo", "Type", "FK_AccountSysCode", "CustomerName", "InvoiceDate", "UserNo", "VisitorSysCode",
                "SysDate", "VisitorSyScode2", "Comment", "SettlementSysCode", "FromVisitor", "CustomerSignature" },
            ["InvoiceBody"] = new[] { "FK_InvoiceSysCode", "RowNo" },
            ["Visit"] = new[] { "_InvoiceSerialNo" },
            ["ShopInvoice"] = new[] { "InvoiceID", "InvoiceSerialNo", "Type", "FK_AccountSysCode", "CustomerName", "InvoiceDate", "UserNo", "VisitorSysCode",
                "SysDate", "VisitorSyScode2", "Comment", "SettlementSysCode", "FromVisitor", "CustomerSignature", "TelNo", "AddressText", "PostalCode", "Fullname", "ShopUID" },
            ["ShopInvoiceBody"] = new[] { "FK_InvoiceSysCode" },
        };

        // A DataSet result (schema and diffgram), one table per collection's row list, without the
        // company column; a list without rows keeps the collection's columns and those the program reads.
        private static string Set(string op, params (string Name, IEnumerable<DataRow> Rows)[] tables)
        {
            var ds = new DataSet("NewDataSet");
            var names = new[] { "Table", "Table1", "Table2" };
            for (var i = 0; i < tables.Length; i++)
            {
                var rows = tables[i].Rows.ToList();
                DataTable t = rows.Count > 0 ? rows.CopyToDataTable() : store.Load(tables[i].Name).Clone();
                foreach (var c in ReadColumns[tables[i].Name]) if (rows.Count == 0 && !t.Columns.Contains(c)) t.Columns.Add(c);
                t.TableName = names[i];
                foreach (var c in new[] { Store.Company, "IsRead", "Delivered" }) if (t.Columns.Contains(c)) t.Columns.Remove(c);
                ds.Tables.Add(t);
            }
            var ser = new XmlSerializer(typeof(DataSet), new XmlRootAttribute(op + "Result") { Namespace = Tempuri });
            var sw = new StringWriter();
            using (var w = XmlWriter.Create(sw, new XmlWriterSettings { OmitXmlDeclaration = true, CheckCharacters = false })) ser.Serialize(w, ds);
            return sw.ToString();
        }

        private static string Esc(string s) => System.Security.SecurityElement.Escape(s ?? "");
    }
}
