/*
 * Reads one named setting through the stored procedure stpGetdatabasesetting, always sending user
 * id 0 and receiving the value through an output parameter. GetdataBaseVersion fetches the
 * DatabaseVersion key on a caller-supplied connection, while GetSetting fetches any key without
 * passing a connection.
 */
using PelvaVel.MySqlServer;
using System;
using System.Data;

namespace VelvoLin
{
    public class DataBaseSetting
    {
        public static string GetdataBaseVersion(MyConnection myConnection)
        {
            CustomCommand cSql = new CustomCommand("stpGetdatabasesetting", myConnection);
            try
            {
                cSql.Parameters("keyname", "DatabaseVersion", "userid", 0);
                // Registered before Execute, with room for 4000 characters, so the procedure can
                // write the value back.
                cSql.Parameter("Keyvalue", "", 4000, ParameterDirection.Output);
                cSql.Execute();
                return cSql.Parameter("keyvalue").ToString();
            }
            catch (Exception e)
            {
                throw e;
            }
            finally
            {
                // Runs after the returned value has been read, or after a failure.
                cSql.Dispose();
            }
        }
        public static string GetSetting(string keyName)
        {
            // No connection is passed here, unlike GetdataBaseVersion.
            CustomCommand cSql = new CustomCommand("stpGetdatabasesetting");
            try
            {
                cSql.Parameters("keyname", keyName, "userid", 0);
                cSql.Parameter("Keyvalue", "", 4000, ParameterDirection.Output);
                cSql.Execute();
                return cSql.Parameter("keyvalue").ToString();
            }
            catch (Exception e)
            {
                throw e;
            }
            finally
            {
                cSql.Dispose();
            }
        }
    }
}
