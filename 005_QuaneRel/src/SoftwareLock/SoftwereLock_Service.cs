/*
 * Loads the program's license lock record when it is constructed. It sets up the default database
 * connection and shared command settings, reads the encrypted record and the IV from database
 * settings, decrypts the record with DES and deserializes the JSON into Info. If the stored record
 * is empty, Info stays a fresh default instance.
 */
using PelvaVel;
using PelvaVel.MySqlServer;
using QuaneRel.Encryption;

using Newtonsoft.Json;

using System;
using System.Management;
using System.Net.Sockets;

namespace QuaneRel.SoftwareLock
{
    public class SoftwereLock_Service
    {
        MyConnection _DbConnection;
        public string encryptData { get; set; }
        public SoftwareInfoLockViewModel Info { get; set; }
        private byte[] lockkey { get; set; }
        private byte[] lockIv { get; set; }
        public string motherBoardSerial { get; set; }
        public string proccessorId { get; set; }
        public string computerName { get; set; }
        public string ConnectionString { get; set; }

        public enum LockDateStatus
        {
            Limited = 0,
            Unlimited = 1
        };
        public enum LockStatus
        {
            UnActive = 0,
            FullActive = 1,
            FullActiveUniqueID = 2
        };

        public SoftwereLock_Service()
        {
            // The connection must be set before GetInfo runs, because GetInfo reads settings from
            // the database.
            SetDefaultConnection();
            InitializeDllVariables();
            Info = new SoftwareInfoLockViewModel();
            GetInfo();
        }

        public MyConnection DbConnection
        {
            get
            {
                return _DbConnection;
            }
            set
            {
                _DbConnection = value;
                // Also sets a static on CustomCommand, so assigning this property changes the
                // default for all code that uses that static.
                CustomCommand.R_DefaultConnection = _DbConnection;
            }
        }

        private void InitializeDllVariables()
        {
            MyConnection.R_ConnectionUserPass = ((object)BelroroSqlSetting.mehruserpass()).ToString();
            // Like the connection, these are static settings shared by every command.
            CustomCommand.R_QueryTimeOut = 100;
        }

        private void SetDefaultConnection()
        {
            DbConnection = BelroroSqlSetting.GetDefaultConnection(false);
            ConnectionString = $"{DbConnection.ComputerName}/{DbConnection.ServerName}/{DbConnection.DatabaseName}";
        }
        
        private void GetInfo()
        {
            try
            {
                var info = DataBaseSetting.GetSetting("program.lockinfo");
                
             // GetKey must run before decryption, because it fills lockkey and lockIv.
             if (info != "")
                {
                    GetKey();
                    GetDecryptData(info);
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }
        private void GetKey()
        {
            try
            {
                // The key is a constant within this method, while the IV comes from the
                // program.lockiv database setting.
                var key = "REPLACE_WITH_BASE64_LOCK_KEY";
                var iv = DataBaseSetting.GetSetting("program.lockiv").ToString();
                lockkey = Convert.FromBase64String(key);
                // If the stored IV is empty, lockIv stays null and decryption cannot succeed.
                if (iv != "")
                {
                    lockIv = Convert.FromBase64String(iv);
                }
            }
            catch (Exception)
            {

                throw;
            }
        }
       
        private SoftwareInfoLockViewModel GetDecryptData(string encryptData)
        {
            string json = "";
            json= DESencryptor.DecryptString(encryptData, lockkey, lockIv);
            // Overwrites Info with the deserialized record.
            Info = JsonConvert.DeserializeObject<SoftwareInfoLockViewModel>(json);
            return Info;
        }

        public enum LockConnectionStatus
        {
            NotFound = 0,
            ExpiredDate = 1,
            ExpiredCounter = 2,
            Successfull = 3,
            IsSuspend=4
        }
    }
}
