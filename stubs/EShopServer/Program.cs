// Stands in for the online shop's REST API, which the program reaches through EShopApi (setting
// eShop.ApiUrl, e.g. http://127.0.0.1:5480/api/): an HttpListener on this machine answering the
// endpoints the program calls, with the shop's data kept in a JSON file in its own folder.
// A client signs in with the key pair (POST auth) and sends the token it gets as a Bearer header.
// The shop's own site (customers signing up, placing orders) is not part of it: such rows are
// the data file's "Accounts" and "Invoices", read again whenever the file changed.
//
// Settings (arguments --name value, else environment variables):
//   --port   ESHOP_PORT        port on 127.0.0.1 (5480)
//   --key    ESHOP_API_KEY     the API key accepted by auth (belroro-local-key)
//   --secret ESHOP_SECRET_KEY  its secret key (belroro-local-secret)
//   --data   ESHOP_DATA        the data file (eshop-data.json beside the program)
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Text;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;

namespace EShopServer
{
    class Program
    {
        static readonly JsonSerializerSettings Output = new JsonSerializerSettings
        {
            ContractResolver = new CamelCasePropertyNamesContractResolver(),
            DateFormatString = "yyyy-MM-ddTHH:mm:ss"
        };

        static string Setting(string[] args, string name, string env, string fallback)
        {
            for (int i = 0; i + 1 < args.Length; i++)
                if (args[i] == "--" + name) return args[i + 1];
            var v = Environment.GetEnvironmentVariable(env);
            return string.IsNullOrEmpty(v) ? fallback : v;
        }

        static void Main(string[] args)
        {
            int port = int.Parse(Setting(args, "port", "ESHOP_PORT", "5480"));
            string key = Setting(args, "key", "ESHOP_API_KEY", "belroro-local-key");
            string secret = Setting(args, "secret", "ESHOP_SECRET_KEY", "belroro-local-secret");
            string data = Setting(args, "data", "ESHOP_DATA",
                Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "eshop-data.json"));
            var shop = new Shop(data, key, secret);
            var listener = new HttpListener();
            listener.Prefixes.Add($"http://127.0.0.1:{port}/");
            listener.Start();
            Console.WriteLine($"eShop stand-in listening on 127.0.0.1:{port}, data {data}");
            while (true)
            {
                var ctx = listener.GetContext();
                System.Threading.ThreadPool.QueueUserWorkItem(_ => Answer(shop, ctx));
            }
        }

        static void Answer(Shop shop, HttpListenerContext ctx)
        {
            var res = ctx.Response;
            try
            {
                string body;
                using (var sr = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) body = sr.ReadToEnd();
                var req = new Request
                {
                    Method = ctx.Request.HttpMethod.ToUpperInvariant(),
                    Path = ctx.Request.Url.AbsolutePath.Trim('/'),
                    Query = ctx.Request.QueryString,
                    Body = body,
                    Authorization = ctx.Request.Headers["Authorization"] ?? "",
                    Origin = $"http://{ctx.Request.Url.Authority}"
                };
                Reply reply;
                lock (shop) reply = shop.Handle(req);
                res.StatusCode = reply.Status;
                byte[] bytes;
                if (reply.Bytes != null) { res.ContentType = reply.ContentType; bytes = reply.Bytes; }
                else { res.ContentType = "application/json; charset=utf-8"; bytes = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(reply.Body, Output)); }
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

    class Request
    {
        public string Method, Path, Body, Authorization, Origin;
        public System.Collections.Specialized.NameValueCollection Query;
        public T Read<T>() where T : new() => JsonConvert.DeserializeObject<T>(string.IsNullOrEmpty(Body) ? "{}" : Body) ?? new T();
        public string Q(string name) => Query[name] ?? "";
        public int QInt(string name, int fallback) => int.TryParse(Q(name), out var v) ? v : fallback;
    }

    class Reply
    {
        public int Status = 200;
        public object Body;
        public byte[] Bytes;
        public string ContentType;
    }
}
