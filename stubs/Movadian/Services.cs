// Stands in for the services of the Movadian tax-authority client library: TaxApiService (the
// configured client), the tax-authority calls (server information, token, sending invoices,
// inquiries, economic-code look-up) and the tax-id generator with its Verhoeff check digit.
//
// The calls go as JSON over HTTP to the base URL of the tax setting (the stand-in server of
// stubs/TaxAuthority on this machine), each after the first two with "Authorization: Bearer <token>":
//   GET  server-information                        -> {serverTime, version}
//   POST token             {username, clientType, taxpayerId, timestamp} -> {token, expiresIn}
//   POST invoices          [{uid, packetType, fiscalId, data: invoice}]
//                                                  -> {timestamp, result: [{uid, packetType, referenceNumber}], errors}
//   POST inquiry-by-uid    [{uid, fiscalId}]       -> [{referenceNumber, uid, status, data, packetType, fiscalId}]
//   POST inquiry-by-reference-number [referenceNumber ...] -> the same list
//   GET  economic-code-information?economicCode=... -> {economicCode, nameTrade, taxpayerStatus}
// Packets are not signed: the stand-in server knows a client by its memory id.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using Movadian.Dto;
using Movadian.Interfaces;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;

namespace Movadian.Interfaces
{
    public interface ITaxApis
    {
        ServerInformationModel GetServerInformation();
        TokenModel RequestToken();
        List<InquiryResultModel> InquiryByUidAndFiscalId(List<UidAndFiscalId> uidAndFiscalIds);
        List<InquiryResultModel> InquiryByReferenceId(List<string> referenceIds);
        EconomicCodeModel GetEconomicCodeInformation(string economicCode);
        Task<HttpResponse<AsyncResponseModel>> SendInvoicesAsync(List<InvoiceDto> invoices, List<InvoiceUidSerialModel> uids, CancellationToken cancellationToken);
    }

    public interface ITaxIdGenerator
    {
        string GenerateTaxId(string memoryId, long serial, DateTime createDate);
    }
}

namespace Movadian.Services
{
    public sealed class TaxApiService
    {
        public static TaxApiService Instance { get; } = new TaxApiService();

        private TaxApiService() { }

        public string MemoryId { get; private set; }
        public SignatoryConfig Signatory { get; private set; }
        public NormalProperties Properties { get; private set; }
        public string BaseUrl { get; private set; }

        // The client for the settings given to the last Init.
        public ITaxApis TaxApis { get; private set; }

        public void Init(string memoryId, SignatoryConfig signatory, NormalProperties properties, string baseUrl, System.Net.IWebProxy proxy, TimeSpan? timeout)
        {
            if (string.IsNullOrWhiteSpace(baseUrl)) throw new ArgumentException("The tax setting has no server address.", nameof(baseUrl));
            MemoryId = memoryId;
            Signatory = signatory;
            Properties = properties;
            BaseUrl = baseUrl.EndsWith("/") ? baseUrl : baseUrl + "/";
            TaxApis = new TaxApis(this, proxy, timeout);
        }
    }

    public class TaxApis : ITaxApis
    {
        private static readonly JsonSerializerSettings Json = new JsonSerializerSettings
        {
            ContractResolver = new CamelCasePropertyNamesContractResolver(),
            NullValueHandling = NullValueHandling.Ignore
        };

        private readonly TaxApiService _service;
        private readonly HttpClient _client;
        private string _token;

        public TaxApis(TaxApiService service, System.Net.IWebProxy proxy, TimeSpan? timeout)
        {
            _service = service;
            var handler = new HttpClientHandler();
            if (proxy != null)
            {
                handler.Proxy = proxy;
                handler.UseProxy = true;
            }
            _client = new HttpClient(handler) { BaseAddress = new Uri(service.BaseUrl) };
            if (timeout.HasValue) _client.Timeout = timeout.Value;
        }

        public ServerInformationModel GetServerInformation()
        {
            return Call<ServerInformationModel>(HttpMethod.Get, "server-information", null, false, CancellationToken.None).GetAwaiter().GetResult().Body;
        }

        public TokenModel RequestToken()
        {
            var request = new
            {
                username = _service.MemoryId,
                clientType = _service.Properties?.ClientType.ToString(),
                taxpayerId = _service.Properties?.TaxpayerId,
                timestamp = DateTimeOffset.UtcNow.ToUnixTimeMilliseconds()
            };
            var response = Call<TokenModel>(HttpMethod.Post, "token", request, false, CancellationToken.None).GetAwaiter().GetResult();
            if (response.Status < 200 || response.Status > 299 || response.Body == null) return null;
            _token = response.Body.Token;
            return response.Body;
        }

        public List<InquiryResultModel> InquiryByUidAndFiscalId(List<UidAndFiscalId> uidAndFiscalIds)
        {
            var request = uidAndFiscalIds.Select(x => new { uid = x.Uid, fiscalId = x.FiscalId }).ToList();
            return Call<List<InquiryResultModel>>(HttpMethod.Post, "inquiry-by-uid", request, true, CancellationToken.None).GetAwaiter().GetResult().Body ?? new List<InquiryResultModel>();
        }

        public List<InquiryResultModel> InquiryByReferenceId(List<string> referenceIds)
        {
            return Call<List<InquiryResultModel>>(HttpMethod.Post, "inquiry-by-reference-number", referenceIds, true, CancellationToken.None).GetAwaiter().GetResult().Body ?? new List<InquiryResultModel>();
        }

        public EconomicCodeModel GetEconomicCodeInformation(string economicCode)
        {
            return Call<EconomicCodeModel>(HttpMethod.Get, "economic-code-information?economicCode=" + Uri.EscapeDataString(economicCode ?? ""), null, true, CancellationToken.None).GetAwaiter().GetResult().Body;
        }

        // Each invoice goes as one packet under the uid the program chose for its invoice number.
        public Task<HttpResponse<AsyncResponseModel>> SendInvoicesAsync(List<InvoiceDto> invoices, List<InvoiceUidSerialModel> uids, CancellationToken cancellationToken)
        {
            var packets = invoices.Select(invoice => new
            {
                uid = uids.FirstOrDefault(u => u.InNo == invoice.Header.Inno)?.InvoiceUid ?? Guid.NewGuid().ToString(),
                packetType = "INVOICE.V01",
                fiscalId = _service.MemoryId,
                data = invoice
            }).ToList();
            return Call<AsyncResponseModel>(HttpMethod.Post, "invoices", packets, true, cancellationToken);
        }

        private async Task<HttpResponse<T>> Call<T>(HttpMethod method, string path, object body, bool withToken, CancellationToken cancellationToken)
        {
            using (var request = new HttpRequestMessage(method, path))
            {
                if (body != null) request.Content = new StringContent(JsonConvert.SerializeObject(body, Json), Encoding.UTF8, "application/json");
                if (withToken && _token != null) request.Headers.TryAddWithoutValidation("Authorization", "Bearer " + _token);
                using (var response = await _client.SendAsync(request, cancellationToken).ConfigureAwait(false))
                {
                    var text = await response.Content.ReadAsStringAsync().ConfigureAwait(false);
                    var result = new HttpResponse<T> { Status = (int)response.StatusCode };
                    if (response.IsSuccessStatusCode && !string.IsNullOrWhiteSpace(text)) result.Body = JsonConvert.DeserializeObject<T>(text, Json);
                    return result;
                }
            }
        }
    }

    // The 22-character tax id: memory id (6), days since 1970 in hex (5), serial in hex (10) and a
    // Verhoeff check digit over the same parts written in decimal (letters of the memory id as
    // their character codes).
    public class TaxIdGenerator : ITaxIdGenerator
    {
        private readonly VerhoffProvider _verhoff;

        public TaxIdGenerator(VerhoffProvider verhoff)
        {
            _verhoff = verhoff;
        }

        public string GenerateTaxId(string memoryId, long serial, DateTime createDate)
        {
            long days = new DateTimeOffset(createDate).ToUnixTimeSeconds() / 86400;
            var digits = new StringBuilder();
            foreach (char c in memoryId)
                digits.Append(char.IsDigit(c) ? c.ToString() : ((int)c).ToString());
            digits.Append(days.ToString().PadLeft(6, '0')).Append(serial.ToString().PadLeft(12, '0'));
            return (memoryId + days.ToString("x").PadLeft(5, '0') + serial.ToString("x").PadLeft(10, '0') + _verhoff.CheckDigit(digits.ToString())).ToUpperInvariant();
        }
    }

    public class VerhoffProvider
    {
        private static readonly int[,] D =
        {
            {0,1,2,3,4,5,6,7,8,9}, {1,2,3,4,0,6,7,8,9,5}, {2,3,4,0,1,7,8,9,5,6}, {3,4,0,1,2,8,9,5,6,7},
            {4,0,1,2,3,9,5,6,7,8}, {5,9,8,7,6,0,4,3,2,1}, {6,5,9,8,7,1,0,4,3,2}, {7,6,5,9,8,2,1,0,4,3},
            {8,7,6,5,9,3,2,1,0,4}, {9,8,7,6,5,4,3,2,1,0}
        };
        private static readonly int[,] P =
        {
            {0,1,2,3,4,5,6,7,8,9}, {1,5,7,6,2,8,3,0,9,4}, {5,8,0,3,7,9,6,1,4,2}, {8,9,1,6,0,4,3,5,2,7},
            {9,4,5,3,1,2,6,8,7,0}, {4,2,8,6,5,7,3,9,0,1}, {2,7,9,3,8,0,6,4,1,5}, {7,0,4,6,9,1,3,2,5,8}
        };
        private static readonly int[] Inv = { 0, 4, 3, 2, 1, 5, 6, 7, 8, 9 };

        public int CheckDigit(string number)
        {
            int c = 0;
            for (int i = 0; i < number.Length; i++)
                c = D[c, P[(i + 1) % 8, number[number.Length - 1 - i] - '0']];
            return Inv[c];
        }
    }
}
