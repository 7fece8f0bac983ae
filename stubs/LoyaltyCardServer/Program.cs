// Stands in for the loyalty card (ManiBon) service's client API, which the program's ManiBon class
// calls at the address its appSetting ManiBon.Url names (the service's own address when not set):
// an HttpListener on this machine answering the calls ManiBon makes, from the cards kept in a JSON
// file in its own folder.
//   GET api/client/GetbalanceWithSerialnumber?serialnumber=S  the card's balance, a plain number
//   GET api/client/Getbalance?Cellphone=M                     the same, the card found by its cellphone
//   GET api/client/addtransaction?serialnumber=S|Cellphone=M&Price=P&usecredit=true|false
//       a sale of P on the card: with usecredit the card's whole credit is spent on it (the program
//       puts it on the invoice as a cost row); either way the card earns Percent % of P. Answers
//       {"TransactionId", "TransactionDedicatedCredit" (credit earned), "TotalDedicatedCredit" (the
//       card's new balance)}.
// Every call carries the shop's authorization code (the program's CRM setting) in its Authorization
// header; another code, a card not in the file, or a price that is no number or below 0, gets an error
// status with a plain text message. Credits are whole amounts.
//
// The data file ({"AuthorizationCode", "Percent", "LastTransactionId", "Cards": [{"SerialNumber",
// "Cellphone", "Balance"}], "Transactions": [...]}) is read again when it changed; a missing file starts
// with the code belroro-local-loyalty-code and one sample card.
//
// Settings (arguments --name value, else environment variables):
//   --port LOYALTY_PORT  port on 127.0.0.1 (8095)
//   --data LOYALTY_DATA  the data file (loyalty-data.json beside the program)
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using Newtonsoft.Json;

namespace LoyaltyCardServer
{
    class Program
    {
        static string Setting(string[] args, string name, string env, string fallback)
        {
            for (int i = 0; i + 1 < args.Length; i++)
                if (args[i] == "--" + name) return args[i + 1];
            var v = Environment.GetEnvironmentVariable(env);
            return string.IsNullOrEmpty(v) ? fallback : v;
        }

        static void Main(string[] args)
        {
            int port = int.Parse(Setting(args, "port", "LOYALTY_PORT", "8095"));
            var service = new Service(Setting(args, "data", "LOYALTY_DATA", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "loyalty-data.json")));
            var listener = new HttpListener();
            listener.Prefixes.Add($"http://127.0.0.1:{port}/");
            listener.Prefixes.Add($"http://localhost:{port}/");
            listener.Start();
            Console.WriteLine($"Loyalty card stand-in listening on 127.0.0.1:{port}");
            while (true)
            {
                var ctx = listener.GetContext();
                System.Threading.ThreadPool.QueueUserWorkItem(_ => Answer(service, ctx));
            }
        }

        static void Answer(Service service, HttpListenerContext ctx)
        {
            var res = ctx.Response;
            try
            {
                var q = ctx.Request.QueryString;
                string path = ctx.Request.Url.AbsolutePath.Trim('/').ToLowerInvariant();
                if (path.StartsWith("api/client/")) path = path.Substring(11);
                Reply reply;
                lock (service)
                {
                    if (ctx.Request.HttpMethod != "GET") reply = Reply.Error(405, "GET only.");
                    else if (!service.Authorized(ctx.Request.Headers["Authorization"])) reply = Reply.Error(401, "The authorization code is not valid.");
                    else switch (path)
                    {
                        case "getbalancewithserialnumber": reply = service.Balance(service.BySerial(q["serialnumber"]), "serial number " + q["serialnumber"]); break;
                        case "getbalance": reply = service.Balance(service.ByCellphone(q["Cellphone"]), "cellphone " + q["Cellphone"]); break;
                        case "addtransaction":
                            var card = q["serialnumber"] != null ? service.BySerial(q["serialnumber"]) : service.ByCellphone(q["Cellphone"]);
                            reply = service.AddTransaction(card, q["serialnumber"] != null ? "serial number " + q["serialnumber"] : "cellphone " + q["Cellphone"],
                                q["Price"], string.Equals(q["usecredit"], "true", StringComparison.OrdinalIgnoreCase));
                            break;
                        default: reply = Reply.Error(404, "No such call: " + path); break;
                    }
                }
                res.StatusCode = reply.Status;
                res.ContentType = reply.Json ? "application/json; charset=utf-8" : "text/plain; charset=utf-8";
                var bytes = Encoding.UTF8.GetBytes(reply.Body);
                res.OutputStream.Write(bytes, 0, bytes.Length);
            }
            catch (Exception ex)
            {
                Console.WriteLine(ex);
                try { res.StatusCode = 500; } catch { }
            }
            finally
            {
                try { res.Close(); } catch { }
            }
        }
    }

    class Reply
    {
        public int Status = 200; public string Body; public bool Json;
        public static Reply Error(int status, string message) => new Reply { Status = status, Body = message };
    }

    class Card { public string SerialNumber, Cellphone; public decimal Balance; }
    class Transaction { public int Id; public string SerialNumber; public decimal Price, Used, Earned, Balance; public bool UseCredit; public DateTime Time; }
    class Data
    {
        public string AuthorizationCode = "belroro-local-loyalty-code";
        public decimal Percent = 5;
        public int LastTransactionId;
        public List<Card> Cards = new List<Card>();
        public List<Transaction> Transactions = new List<Transaction>();
    }

    class Service
    {
        readonly string file;
        Data data;
        DateTime read;

        public Service(string file)
        {
            this.file = file;
            if (!File.Exists(file))
            {
                data = new Data();
                data.Cards.Add(new Card { SerialNumber = "6104330000000001", Cellphone = "09120000001", Balance = 50000 });
                Save();
            }
            Load();
        }

        void Load()
        {
            if (data != null && File.GetLastWriteTimeUtc(file) == read) return;
            data = JsonConvert.DeserializeObject<Data>(File.ReadAllText(file)) ?? new Data();
            read = File.GetLastWriteTimeUtc(file);
        }

        void Save()
        {
            File.WriteAllText(file, JsonConvert.SerializeObject(data, Formatting.Indented));
            read = File.GetLastWriteTimeUtc(file);
        }

        public bool Authorized(string code) { Load(); return !string.IsNullOrEmpty(code) && code == data.AuthorizationCode; }
        public Card BySerial(string serial) { Load(); return data.Cards.FirstOrDefault(c => !string.IsNullOrEmpty(serial) && c.SerialNumber == serial); }
        public Card ByCellphone(string cellphone) { Load(); return data.Cards.FirstOrDefault(c => !string.IsNullOrEmpty(cellphone) && c.Cellphone == cellphone); }

        static string Number(decimal d) => d.ToString("0.####", CultureInfo.InvariantCulture);

        public Reply Balance(Card card, string asked) =>
            card == null ? Reply.Error(404, $"No card with {asked}.") : new Reply { Body = Number(card.Balance) };

        public Reply AddTransaction(Card card, string asked, string priceText, bool useCredit)
        {
            if (card == null) return Reply.Error(404, $"No card with {asked}.");
            // The price comes as the program's culture writes a decimal: its separator may be '.', ',', '/' or '٫'.
            var text = (priceText ?? "").Trim().Replace('٫', '.').Replace('/', '.').Replace(',', '.');
            if (!decimal.TryParse(text, NumberStyles.AllowDecimalPoint | NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, out var price) || price < 0)
                return Reply.Error(400, $"The price {priceText} is not a valid amount.");
            decimal used = useCredit ? card.Balance : 0;
            decimal earned = Math.Round(price * data.Percent / 100, 0, MidpointRounding.AwayFromZero);
            card.Balance = card.Balance - used + earned;
            var t = new Transaction { Id = ++data.LastTransactionId, SerialNumber = card.SerialNumber, Price = price, UseCredit = useCredit, Used = used, Earned = earned, Balance = card.Balance, Time = DateTime.Now };
            data.Transactions.Add(t);
            Save();
            return new Reply
            {
                Json = true,
                Body = JsonConvert.SerializeObject(new { TransactionId = t.Id, TransactionDedicatedCredit = earned, TotalDedicatedCredit = card.Balance })
            };
        }
    }
}
