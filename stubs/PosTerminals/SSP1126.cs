// Stands in for the SSP1126.PcPos PC-POS SDK (a LAN card terminal): PcPosFactory with SetLan,
// Initialization and PcStarterPurchase, and the PosResult it returns. No terminal is there, so
// a purchase fails with a non-zero ResponseCode and the reason in ResponseDescription.
using System;

namespace SSP1126.PcPos.Infrastructure
{
    public class PosResult
    {
        public int ResponseCode { get; set; }
        public string ResponseDescription { get; set; } = "";
        public DateTime CreatedDateTime { get; set; }
        public string CardNumberMask { get; set; }
        public string Id { get; set; }
        public string RRN { get; set; }
        public string SerialId { get; set; }
        public string TerminalId { get; set; }
        public string TraceNumber { get; set; }
    }
}

namespace SSP1126.PcPos.BaseClasses
{
    using SSP1126.PcPos.Infrastructure;

    public class PcPosFactory
    {
        string ip = "";

        public void SetLan(string ip) => this.ip = ip ?? "";

        public void Initialization(object responseLanguage) { }

        public PosResult PcStarterPurchase(string amount)
        {
            return new PosResult
            {
                ResponseCode = -1,
                ResponseDescription = PosTerminals.Terminal.NotReachable(ip, 0),
                CreatedDateTime = DateTime.Now
            };
        }
    }
}
