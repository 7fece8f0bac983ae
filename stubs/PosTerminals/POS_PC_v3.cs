// Stands in for the POS_PC_v3 PC-POS SDK (a card terminal over TCP/IP): Transaction with its
// Connection settings and Debits_Goods_And_Service, and the Result it returns. No terminal is
// there, so a payment comes back without the success code 100.
namespace POS_PC_v3
{
    public class Result
    {
        public int ReturnCode { get; set; }
        public string TraceNumber { get; set; }
        public string TransactionDate { get; set; }
        public string PAN { get; set; }
        public string PcID { get; set; }
        public string SerialTransaction { get; set; }
        public string TerminalNo { get; set; }
    }

    public class Transaction
    {
        public class Connection
        {
            public string CommunicationType { get; set; }
            public int POS_PORTtcp { get; set; }
            public string POS_IP { get; set; }
            public int PC_PORT_ReadTimeout { get; set; }
        }

        readonly Connection connection;

        public Transaction(Connection connection) => this.connection = connection;

        public Result Debits_Goods_And_Service(string payerId, string amount)
        {
            // No terminal answers: the code is not 100 (success), and nothing is traced.
            return new Result { ReturnCode = 0 };
        }
    }
}
