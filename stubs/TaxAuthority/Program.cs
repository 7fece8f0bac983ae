// Stands in for the tax authority's (Moadian) server: an HttpListener on 127.0.0.1 (port: argument
// --port, else TAXAUTHORITY_PORT, else 8094) answering the calls of the Movadian client library
// (stubs/Movadian/Services.cs) in JSON:
//   GET  server-information            -> {serverTime, version}
//   POST token {username, ...}         -> {token, expiresIn}; username is the taxpayer's memory id
//   POST invoices [{uid, packetType, fiscalId, data}] (Bearer token)
//        -> {timestamp, result: [{uid, packetType, referenceNumber}], errors}; each invoice is
//           checked when it arrives (Check) and kept with its result
//   POST inquiry-by-uid [{uid, fiscalId}] / inquiry-by-reference-number [ref ...] (Bearer token)
//        -> [{referenceNumber, uid, status, data: {error, warning}, packetType, fiscalId}];
//           status SUCCESS or FAILED, or NOT_FOUND with no data for a packet it never got
//   GET  economic-code-information?economicCode=... -> the taxpayer of that economic code that
//        has sent invoices here, else 404
// What it is sent lives as long as it runs.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace TaxAuthority
{
    internal static class Program
    {
        private sealed class Packet
        {
            public string Uid, PacketType, FiscalId, ReferenceNumber, TaxId;
            public JObject Invoice;
            public List<JObject> Errors = new List<JObject>(), Warnings = new List<JObject>();
        }

        private static readonly object Gate = new object();
        private static readonly Dictionary<string, string> Tokens = new Dictionary<string, string>();
        private static readonly List<Packet> Packets = new List<Packet>();

        private static int Main(string[] args)
        {
            int at = Array.IndexOf(args, "--port");
            string port = at >= 0 && at + 1 < args.Length ? args[at + 1] : Environment.GetEnvironmentVariable("TAXAUTHORITY_PORT") ?? "8094";
            var listener = new HttpListener();
            listener.Prefixes.Add($"http://127.0.0.1:{port}/");
            listener.Start();
            Console.WriteLine($"tax authority stand-in listening on 127.0.0.1:{port}");
            while (true)
            {
                var ctx = listener.GetContext();
                try { Serve(ctx); }
                catch (Exception ex) { Console.Error.WriteLine(ex); try { ctx.Response.StatusCode = 500; ctx.Response.Close(); } catch { } }
            }
        }

        private static void Serve(HttpListenerContext ctx)
        {
            var req = ctx.Request;
            string path = req.Url.AbsolutePath.Trim('/');
            string body;
            using (var reader = new StreamReader(req.InputStream, Encoding.UTF8)) body = reader.ReadToEnd();
            object answer;
            int status = 200;
            lock (Gate)
            {
                string fiscalId = null;
                var auth = req.Headers["Authorization"] ?? "";
                if (auth.StartsWith("Bearer ")) Tokens.TryGetValue(auth.Substring(7), out fiscalId);
                if (path == "server-information" && req.HttpMethod == "GET")
                    answer = new { serverTime = DateTimeOffset.UtcNow.ToUnixTimeMilliseconds(), version = "stand-in" };
                else if (path == "token" && req.HttpMethod == "POST")
                {
                    var user = (string)JObject.Parse(body)["username"];
                    if (string.IsNullOrWhiteSpace(user)) { status = 401; answer = new { message = "username is empty" }; }
                    else
                    {
                        var token = Guid.NewGuid().ToString("N");
                        Tokens[token] = user;
                        // Tokens are never removed, so a token keeps working after the expiresIn
                        // it announces, unlike on the authority's server, where it stops working
                        // once it expires.
                        answer = new { token, expiresIn = 3600 };
                    }
                }
                else if (fiscalId == null) { status = 401; answer = new { message = "no valid token" }; }
                else if (path == "invoices" && req.HttpMethod == "POST") answer = Receive(JArray.Parse(body), fiscalId);
                else if (path == "inquiry-by-uid" && req.HttpMethod == "POST")
                    answer = JArray.Parse(body).Select(x => Answer(Packets.LastOrDefault(p => p.Uid == (string)x["uid"] && p.FiscalId == ((string)x["fiscalId"] ?? fiscalId)), (string)x["uid"], null)).ToList();
                else if (path == "inquiry-by-reference-number" && req.HttpMethod == "POST")
                    answer = JArray.Parse(body).Select(x => Answer(Packets.FirstOrDefault(p => p.ReferenceNumber == (string)x && p.FiscalId == fiscalId), null, (string)x)).ToList();
                else if (path == "economic-code-information" && req.HttpMethod == "GET")
                {
                    var code = req.QueryString["economicCode"];
                    // The code is looked up only among invoices sent to this process, and the
                    // sender's memory id is returned as nameTrade, where the authority answers
                    // from its register of taxpayers.
                    var seller = Packets.LastOrDefault(p => (string)p.Invoice?["header"]?["tins"] == code);
                    if (seller == null) { status = 404; answer = new { message = "economic code not found" }; }
                    else answer = new { economicCode = code, nameTrade = seller.FiscalId, taxpayerStatus = "ACTIVE" };
                }
                else { status = 404; answer = new { message = "no such call" }; }
            }
            var bytes = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(answer));
            ctx.Response.StatusCode = status;
            ctx.Response.ContentType = "application/json; charset=utf-8";
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        private static object Receive(JArray packets, string fiscalId)
        {
            var result = new List<object>();
            var errors = new List<object>();
            foreach (JObject p in packets)
            {
                var packet = new Packet
                {
                    Uid = (string)p["uid"], PacketType = (string)p["packetType"], FiscalId = (string)p["fiscalId"],
                    Invoice = p["data"] as JObject, ReferenceNumber = Guid.NewGuid().ToString()
                };
                if (packet.FiscalId != fiscalId || packet.Invoice == null || string.IsNullOrEmpty(packet.Uid))
                {
                    errors.Add(new { code = "packet", message = $"packet {packet.Uid} has no invoice, or is not of this taxpayer" });
                    continue;
                }
                packet.TaxId = (string)packet.Invoice["header"]?["taxid"];
                Check(packet);
                Packets.Add(packet);
                result.Add(new { uid = packet.Uid, packetType = packet.PacketType, referenceNumber = packet.ReferenceNumber });
            }
            return new { timestamp = DateTimeOffset.UtcNow.ToUnixTimeMilliseconds(), result, errors };
        }

        // The authority's checks of an invoice: the tax id is the taxpayer's, the totals add up, and a
        // correction, cancellation or return names an accepted invoice of the same taxpayer.
        private static void Check(Packet packet)
        {
            var h = packet.Invoice["header"] as JObject ?? new JObject();
            var body = (packet.Invoice["body"] as JArray ?? new JArray()).OfType<JObject>().ToList();
            void Error(string code, string message) => packet.Errors.Add(new JObject { ["code"] = code, ["message"] = message });
            decimal D(JToken t) => t == null || t.Type == JTokenType.Null ? 0 : (decimal)t;

            if (packet.TaxId == null || packet.TaxId.Length != 22 || !packet.TaxId.StartsWith(packet.FiscalId ?? "", StringComparison.OrdinalIgnoreCase))
                Error("taxid", "the tax id is not one of this memory id");
            if (Packets.Any(x => x.TaxId == packet.TaxId && x.Errors.Count == 0))
                Error("taxid-repeated", "an invoice with this tax id was already accepted");
            if (body.Count == 0) Error("body", "the invoice has no lines");
            if (D(h["tprdis"]) - D(h["tdis"]) != D(h["tadis"]))
                Error("tadis", "the amount after discount is not the amount before discount less the discount");
            if (body.Sum(b => D(b["adis"])) != D(h["tadis"]))
                Error("tadis-lines", "the amount after discount is not the sum of the lines");
            if (body.Sum(b => D(b["vam"])) != D(h["tvam"]))
                Error("tvam", "the value added tax is not the sum of the lines");
            if (body.Sum(b => D(b["tsstam"])) != D(h["tbill"]))
                Error("tbill", "the invoice total is not the sum of the lines");
            if ((int?)h["setm"] == 3 && D(h["cap"]) + D(h["insp"]) != D(h["tbill"]))
                Error("setm", "the cash and credit amounts do not add up to the total");
            int ins = (int?)h["ins"] ?? 1;
            if (ins != 1)
            {
                var irtaxid = (string)h["irtaxid"];
                if (!Packets.Any(x => x.TaxId == irtaxid && x.FiscalId == packet.FiscalId && x.Errors.Count == 0))
                    Error("irtaxid", "the referenced invoice was not accepted here");
            }
            if ((int?)h["inty"] == 1 && string.IsNullOrEmpty((string)h["tinb"]))
                Error("tinb", "an invoice of the first type needs the buyer's economic code");
            if ((int?)h["inty"] == 1 && h["tob"] == null)
                packet.Warnings.Add(new JObject { ["code"] = "tob", ["message"] = "the buyer's kind is not given" });
        }

        private static object Answer(Packet p, string uid, string reference)
        {
            if (p == null) return new { referenceNumber = reference, uid, status = "NOT_FOUND", data = (object)null };
            return new
            {
                referenceNumber = p.ReferenceNumber, uid = p.Uid, status = p.Errors.Count == 0 ? "SUCCESS" : "FAILED",
                data = new { error = p.Errors, warning = p.Warnings }, packetType = p.PacketType, fiscalId = p.FiscalId
            };
        }
    }
}
