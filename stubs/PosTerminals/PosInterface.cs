// Stands in for the PosInterface PC-POS SDK (a LAN card terminal): PcPos with InitLAN and
// DoSyncPayment, and the PaymentResult it returns. No terminal is there, so a payment fails
// with a non-zero ErrorCode and the reason in ErrorMsg.
using System;

namespace PosInterface
{
    public class PaymentResult
    {
        public int ErrorCode { get; set; }
        public string ErrorMsg { get; set; } = "";
        public DateTime DateTime { get; set; }
        public string CardNumber { get; set; }
        public string MerchantId { get; set; } = "";
        public string RRN { get; set; } = "";
        public string Stan { get; set; } = "";
        public string TerminalId { get; set; } = "";
        public int TranType { get; set; }
    }

    public class PcPos
    {
        string ip = "";
        int port;

        public void InitLAN(string ip, int port)
        {
            this.ip = ip ?? "";
            this.port = port;
        }

        public PaymentResult DoSyncPayment(string amount, string payerId, string billId, DateTime requestDate)
        {
            return new PaymentResult
            {
                ErrorCode = -1,
                ErrorMsg = PosTerminals.Terminal.NotReachable(ip, port),
                DateTime = requestDate
            };
        }
    }
}

namespace PosTerminals
{
    static class Terminal
    {
        public static string NotReachable(string ip, int port) =>
            "No card terminal answered at " + ip + (port > 0 ? ":" + port : "");
    }
}
