/*
 * Carries the license lock record that SoftwereLock_Service decrypts from the database and fills
 * by JSON deserialization. Its status fields use the LockDateStatus and LockStatus enums imported
 * from that class.
 */
using System;
using static QuaneRel.SoftwareLock.SoftwereLock_Service;

namespace QuaneRel.SoftwareLock
{
    public class SoftwareInfoLockViewModel
    {
        /// <summary>
        /// Id and netUserCount start at 0 when the JSON has no value for them.
        /// </summary>
        public int Id { get; set; }=0;
        public LockDateStatus dateStatus { get; set; }
		public LockStatus status { get; set; }
		public DateTime validDate { get; set; }
		public bool networkLock { get; set; }
		public int specialId { get; set; }
		public string featuresStr { get; set; }
		public int expCounter { get; set; }
		public int netUserCount { get; set; }=0;
        public string owner { get; set; }
        public string invoiceNo { get; set; }
        public string invoiceDate { get; set; }
        public string lockComment { get; set; }
        public string motherBoardSerial { get; set; }
        public string proccessorId { get; set; }
        public string computerName { get; set; }
        public bool IsSuspend { get; set; }
        
    }
}
