/*
 * Reads single named values from the database through the stored procedure stpGetdatabasesetting,
 * passing the key name with a user id of 0 and reading the value back from a 4000-character output
 * parameter. GetdataBaseVersion runs on a connection the caller supplies and always asks for the
 * key DatabaseVersion. GetSetting takes any key and builds its command without a connection
 * argument. Both dispose the command in a finally block, so it is released whether the call
 * succeeds or throws.
 */
using PelvaVel;
using PelvaVel.MySqlServer;

using System;

namespace QuaneRel
{
    public class DataBaseSetting
    {
        public static string GetdataBaseVersion(MyConnection myConnection)
        {
            CustomCommand cm = new CustomCommand("stpGetdatabasesetting", myConnection);
            try
            {
                object obj;
                cm.Parameters("keyname", "DatabaseVersion", "userid", 0);
                // The output parameter must be declared before Execute so the procedure has
                // somewhere to write the value; 4000 is the largest value length this call can
                // return.
                cm.Parameter("Keyvalue", "", 4000, System.Data.ParameterDirection.Output);
                cm.Execute();
                // The value is read back under the name keyvalue, lowercase, although it was
                // declared as Keyvalue.
                obj = cm.Parameter("keyvalue");
                string result = obj.ToString();
                return result;
            }
            catch (Exception ex)
            {

                throw ex;
            }
            finally { cm.Dispose(); }
        }

        public static string GetSetting(string keyName)
        {
            CustomCommand cm = new CustomCommand("stpGetdatabasesetting");
            try
            {
                object obj;
                cm.Parameters("keyname", keyName, "userid", 0);
                cm.Parameter("Keyvalue", "", 4000, System.Data.ParameterDirection.Output);
                cm.Execute();
                obj = cm.Parameter("keyvalue");
                string result = obj.ToString();
                return result;
            }
            catch (Exception ex)
            {

                throw ex;
            }
            finally { cm.Dispose(); }
        }
    }
}
