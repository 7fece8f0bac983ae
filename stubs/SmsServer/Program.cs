// Stands in for the SMS gateway's REST API, which the program reaches through the SmsIrRestful
// client (appSetting SmsIrRestful.Url, http://localhost:8087/api/ when not set): an HttpListener on
// this machine answering the calls that client makes, with the messages and the customer club's
// contacts kept in a JSON file in its own folder.
//   POST api/Token                         key pair -> token (30 minutes)
//   POST api/MessageSend                   texts to numbers from the gateway's line number
//   POST api/CustomerClub/Send             texts to numbers from the customer club's line
//   POST api/CustomerClub/AddContactAndSend contacts joined to the club, each sent its text
// Send calls carry the token in the x-sms-ir-secure-token header and get the id of each message
// kept; a number that is no mobile fails the call, unless CanContinueInCaseOfError skips it.
//
// Settings (arguments --name value, else environment variables):
//   --port   SMS_PORT        port on 127.0.0.1 (8087)
//   --key    SMS_API_KEY     the API key accepted by Token (belroro-local-sms-key)
//   --secret SMS_SECRET_KEY  its secret key (belroro-local-sms-secret)
//   --line   SMS_LINE        the line number plain sends must come from (30004505)
//   --data   SMS_DATA        the data file (sms-data.json beside the program)
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using Newtonsoft.Json;

namespace SmsServer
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
            int port = int.Parse(Setting(args, "port", "SMS_PORT", "8087"));
            var gateway = new Gateway(
                Setting(args, "data", "SMS_DATA", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sms-data.json")),
                Setting(args, "key", "SMS_API_KEY", "belroro-local-sms-key"),
                Setting(args, "secret", "SMS_SECRET_KEY", "belroro-local-sms-secret"),
                Setting(args, "line", "SMS_LINE", "30004505"));
            var listener = new HttpListener();
            listener.Prefixes.Add($"http://127.0.0.1:{port}/");
            listener.Prefixes.Add($"http://localhost:{port}/");
            listener.Start();
            Console.WriteLine($"SMS gateway stand-in listening on 127.0.0.1:{port}");
            while (true)
            {
                var ctx = listener.GetContext();
                System.Threading.ThreadPool.QueueUserWorkItem(_ => Answer(gateway, ctx));
            }
        }

        static void Answer(Gateway gateway, HttpListenerContext ctx)
        {
            var res = ctx.Response;
            try
            {
                string body;
                using (var sr = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) body = sr.ReadToEnd();
                string path = ctx.Request.Url.AbsolutePath.Trim('/').ToLowerInvariant();
                if (path.StartsWith("api/")) path = path.Substring(4);
                string token = ctx.Request.Headers["x-sms-ir-secure-token"];
                object reply;
                int status = 200;
                lock (gateway)
                {
                    if (ctx.Request.HttpMethod != "POST") { status = 405; reply = Gateway.Fail("POST only"); }
                    else switch (path)
                    {
                        case "token": reply = gateway.Token(JsonConvert.DeserializeObject<TokenRequest>(body)); break;
                        case "messagesend": reply = gateway.Send(token, JsonConvert.DeserializeObject<SendRequest>(body), false); break;
                        case "customerclub/send": reply = gateway.Send(token, JsonConvert.DeserializeObject<SendRequest>(body), true); break;
                        case "customerclub/addcontactandsend": reply = gateway.AddContactAndSend(token, JsonConvert.DeserializeObject<Contact[]>(body)); break;
                        default: status = 404; reply = Gateway.Fail("no such call: " + path); break;
                    }
                }
                res.StatusCode = status;
                res.ContentType = "application/json; charset=utf-8";
                var bytes = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(reply));
                res.OutputStream.Write(bytes, 0, bytes.Length);
            }
            catch (Exception ex)
            {
                Console.WriteLine(ex);
                try { res.StatusCode = 400; } catch { }
            }
            finally
            {
                try { res.Close(); } catch { }
            }
        }
    }

    class TokenRequest { public string UserApiKey, SecretKey; }
    class SendRequest { public string[] Messages, MobileNumbers; public string LineNumber; public bool CanContinueInCaseOfError; }
    class Contact { public string LastName, Mobile, BirthDay, MessageText; }
    class Message { public long ID; public string MobileNo, Text, LineNumber, BatchKey; public DateTime Received; }
    class Data { public long LastId; public List<Message> Messages = new List<Message>(); public List<Contact> Contacts = new List<Contact>(); }

    class Gateway
    {
        const string ClubLine = "CustomerClub";
        static readonly Regex Mobile = new Regex(@"^(?:\+98|0098|98|0)?(9\d{9})$");
        readonly string file, key, secret, line;
        readonly Dictionary<string, DateTime> tokens = new Dictionary<string, DateTime>();
        readonly Data data;

        public Gateway(string file, string key, string secret, string line)
        {
            this.file = file; this.key = key; this.secret = secret; this.line = line;
            data = File.Exists(file) ? JsonConvert.DeserializeObject<Data>(File.ReadAllText(file)) ?? new Data() : new Data();
        }

        public static object Fail(string message) => new { Ids = (object)null, BatchKey = (string)null, IsSuccessful = false, Message = message };

        public object Token(TokenRequest r)
        {
            if (r == null || r.UserApiKey != key || r.SecretKey != secret)
                return new { TokenKey = (string)null, IsSuccessful = false, Message = "The API key or its secret key is not valid." };
            string token = Guid.NewGuid().ToString("N");
            tokens[token] = DateTime.UtcNow.AddMinutes(30);
            return new { TokenKey = token, IsSuccessful = true, Message = "Token issued." };
        }

        bool Valid(string token) => token != null && tokens.TryGetValue(token, out var until) && until > DateTime.UtcNow;

        public object Send(string token, SendRequest r, bool club)
        {
            if (!Valid(token)) return Fail("The token is not valid; get a new one.");
            if (r == null || r.MobileNumbers == null || r.MobileNumbers.Length == 0) return Fail("No mobile number was given.");
            if (r.Messages == null || (r.Messages.Length != 1 && r.Messages.Length != r.MobileNumbers.Length))
                return Fail("Give one text, or one text for each number.");
            if (!club && r.LineNumber != line) return Fail($"The line number {r.LineNumber} is not one of this account's lines.");
            var items = r.MobileNumbers.Select((m, i) => (m, r.Messages.Length == 1 ? r.Messages[0] : r.Messages[i]));
            return Keep(items, r.CanContinueInCaseOfError, club ? ClubLine : line);
        }

        public object AddContactAndSend(string token, Contact[] contacts)
        {
            if (!Valid(token)) return Fail("The token is not valid; get a new one.");
            if (contacts == null || contacts.Length == 0) return Fail("No contact was given.");
            if (contacts.Any(c => c == null || !Mobile.IsMatch(c.Mobile ?? ""))) return Fail("A contact has no valid mobile number.");
            foreach (var c in contacts)
            {
                data.Contacts.RemoveAll(x => Normal(x.Mobile) == Normal(c.Mobile));
                data.Contacts.Add(new Contact { LastName = c.LastName, Mobile = Normal(c.Mobile), BirthDay = c.BirthDay });
            }
            return Keep(contacts.Select(c => (c.Mobile, c.MessageText)), false, ClubLine);
        }

        static string Normal(string mobile) { var m = Mobile.Match(mobile ?? ""); return m.Success ? "0" + m.Groups[1].Value : mobile; }

        // Keeps a message for each valid number with text; any other fails the whole call unless
        // skipping is allowed, and a call that keeps nothing fails.
        object Keep(IEnumerable<(string mobile, string text)> items, bool skipBad, string from)
        {
            var list = items.ToList();
            var bad = list.Where(x => !Mobile.IsMatch(x.mobile ?? "") || string.IsNullOrWhiteSpace(x.text)).ToList();
            if (bad.Count > 0 && !skipBad) return Fail($"Not sent: {bad[0].mobile} is no mobile number or its text is empty.");
            var good = list.Except(bad).ToList();
            if (good.Count == 0) return Fail("Nothing to send.");
            string batch = Guid.NewGuid().ToString("N");
            var sent = good.Select(x => new Message { ID = ++data.LastId, MobileNo = Normal(x.mobile), Text = x.text, LineNumber = from, BatchKey = batch, Received = DateTime.Now }).ToList();
            data.Messages.AddRange(sent);
            File.WriteAllText(file, JsonConvert.SerializeObject(data, Formatting.Indented));
            return new
            {
                Ids = sent.Select(m => new { m.ID, m.MobileNo }).ToArray(),
                BatchKey = batch,
                IsSuccessful = true,
                Message = bad.Count == 0 ? $"{sent.Count} message(s) sent." : $"{sent.Count} message(s) sent, {bad.Count} skipped."
            };
        }
    }
}
