// Stands in for the data types of the Movadian tax-authority client library: the invoice packets
// the program sends (header, body lines, payments), the identifiers it inquires by, and the
// answers the tax-authority server gives (token, send result, inquiry result). Field names go on
// the wire in camel case (inty, inno, taxid ...).
using System.Collections.Generic;
using Movadian.Enums;
using Newtonsoft.Json.Linq;

namespace Movadian.Dto
{
    public class InvoiceDto
    {
        public InvoiceHeaderDto Header { get; set; }
        public List<InvoiceBodyDto> Body { get; set; }
        public List<PaymentDto> Payments { get; set; }
    }

    public class InvoiceHeaderDto
    {
        public string Taxid { get; set; }
        public long Indatim { get; set; }
        public long Indati2m { get; set; }
        public int Inty { get; set; }
        public string Inno { get; set; }
        public string Irtaxid { get; set; }
        public int Inp { get; set; }
        public int Ins { get; set; }
        public string Tins { get; set; }
        public int? Tob { get; set; }
        public string Tinb { get; set; }
        public string Bbc { get; set; }
        public decimal Tprdis { get; set; }
        public decimal Tdis { get; set; }
        public decimal Tadis { get; set; }
        public decimal Tvam { get; set; }
        public decimal Todam { get; set; }
        public decimal Tbill { get; set; }
        public int Setm { get; set; }
        public decimal Cap { get; set; }
        public decimal Insp { get; set; }
        public decimal Tvop { get; set; }
        public decimal Tax17 { get; set; }
    }

    public class InvoiceBodyDto
    {
        public long Sstid { get; set; }
        public string Sstt { get; set; }
        public string Mu { get; set; }
        public decimal Am { get; set; }
        public decimal Fee { get; set; }
        public decimal Prdis { get; set; }
        public decimal Dis { get; set; }
        public decimal Adis { get; set; }
        public decimal Vra { get; set; }
        public decimal Vam { get; set; }
        public decimal Tsstam { get; set; }
    }

    // Settlement records of an invoice; the program sends none.
    public class PaymentDto
    {
    }

    // Which sent invoice (by its invoice number) got which packet uid.
    public class InvoiceUidSerialModel
    {
        public string InNo { get; set; }
        public string InvoiceUid { get; set; }
    }

    public class UidAndFiscalId
    {
        public UidAndFiscalId(string uid, string fiscalId)
        {
            Uid = uid;
            FiscalId = fiscalId;
        }

        public string Uid { get; set; }
        public string FiscalId { get; set; }
    }

    public class SignatoryConfig
    {
        public SignatoryConfig(string privateKey, string certificate)
        {
            PrivateKey = privateKey;
            Certificate = certificate;
        }

        public string PrivateKey { get; }
        public string Certificate { get; }
    }

    public class NormalProperties
    {
        public NormalProperties(ClientType clientType, string taxpayerId)
        {
            ClientType = clientType;
            TaxpayerId = taxpayerId;
        }

        public ClientType ClientType { get; }
        public string TaxpayerId { get; }
    }

    public class ServerInformationModel
    {
        public long ServerTime { get; set; }
        public string Version { get; set; }

        public override string ToString() => $"serverTime={ServerTime}, version={Version}";
    }

    public class TokenModel
    {
        public string Token { get; set; }
        public long ExpiresIn { get; set; }
    }

    public class EconomicCodeModel
    {
        public string EconomicCode { get; set; }
        public string NameTrade { get; set; }
        public string TaxpayerStatus { get; set; }
    }

    // The answer of an HTTP call: its status code and the decoded body.
    public class HttpResponse<T>
    {
        public int Status { get; set; }
        public T Body { get; set; }
    }

    public class AsyncResponseModel
    {
        public long Timestamp { get; set; }
        public HashSet<PacketResponse> Result { get; set; }
        public List<ErrorModel> Errors { get; set; }
    }

    // One accepted packet: the uid the program gave it and the reference number the server gave.
    public class PacketResponse
    {
        public string Uid { get; set; }
        public string PacketType { get; set; }
        public string ReferenceNumber { get; set; }
    }

    public class ErrorModel
    {
        public string Code { get; set; }
        public string Message { get; set; }
    }

    // One inquiry answer. Data is the server's JSON (its error and warning lists), or null while
    // the invoice is still waiting to be checked.
    public class InquiryResultModel
    {
        public string ReferenceNumber { get; set; }
        public string Uid { get; set; }
        public string Status { get; set; }
        public JToken Data { get; set; }
        public string PacketType { get; set; }
        public string FiscalId { get; set; }

        public override string ToString() => $"{ReferenceNumber}:{Status}";
    }
}

namespace Movadian.Enums
{
    public enum ClientType
    {
        SELLER
    }
}
