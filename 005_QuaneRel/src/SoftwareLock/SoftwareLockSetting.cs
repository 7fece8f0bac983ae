/*
 * Loads and saves network settings kept in NetworkSetting.inf as four Key:value lines and maps
 * them onto SoftwareLockSettingModel. GetSetting reads the file from the process's current
 * directory. GetSettingForService first asks WMI for the install folder of the PelvaVelworkService
 * service and reads the file there. SaveSetting writes the four lines back to the current
 * directory in the order the readers expect. If the file does not have exactly four lines, the
 * readers return the model's constructor defaults.
 */
using QuaneRel.FileManagement;

using System;
using System.Collections.Generic;
using System.Linq;
using System.Management;

namespace QuaneRel.SoftwareLock
{
    public class SoftwareLockSetting
    {
        public static SoftwareLockSettingModel GetSetting()
        {
            SoftwareLockSettingModel model = new SoftwareLockSettingModel();
            try
            {
                var messages = FileManage.Read(System.IO.Directory.GetCurrentDirectory(), "NetworkSetting", FileExtension.inf);
                // Lines are matched by position, not by key. Split(':')[1] takes the text between
                // the first and second colon, so "Port:5680" yields 5680, and a line with no colon
                // throws.
                if (messages.Count() == 4)
                {
                    model.port = Convert.ToInt32(messages[0].Split(':')[1]);
                    model.ServereIP = messages[1].Split(':')[1];
                    model.TimeLimit = Convert.ToInt32(messages[2].Split(':')[1]);
                    string ip = messages[3].Split(':')[1];
                    // An empty blacklist value keeps the empty list from the constructor;
                    // otherwise "a;b" becomes the two entries a and b.
                    if (ip != "")
                        model.BlacklistIP = ip.Split(';').ToList();
                }
                return model;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        public static SoftwareLockSettingModel GetSettingForService()
        {
            SoftwareLockSettingModel model = new SoftwareLockSettingModel();
            try
            {
                // Reads the same file layout as GetSetting, but from the folder where the service
                // executable is installed.
                var messages = FileManage.Read(GetServiceExecutablePath(SoftwareToolsSetting.DefaultFileName.ServerName), "NetworkSetting", FileExtension.inf);
                if (messages.Count() == 4)
                {
                    model.port = Convert.ToInt32(messages[0].Split(':')[1]);
                    model.ServereIP = messages[1].Split(':')[1];
                    model.TimeLimit = Convert.ToInt32(messages[2].Split(':')[1]);
                    string ip = messages[3].Split(':')[1];
                    if (ip != "")
                        model.BlacklistIP = ip.Split(';').ToList();
                }
                return model;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }
        public static Boolean SaveSetting(SoftwareLockSettingModel data)
        {
            try
            {
                var strList = new string[4];
                strList[0] = string.Format("Port:{0}", data.port);
                strList[1] = string.Format("ServerIp:{0}", data.ServereIP);
                strList[2] = string.Format("TimeLimit:{0}", data.TimeLimit);
                var backListIps = "";
                // Throws if BlacklistIP is null. An empty list writes "BlackListIPs:", which
                // GetSetting reads back as an empty list.
                if (data.BlacklistIP.Any())
                    backListIps = string.Join(";", data.BlacklistIP);
                strList[3] = string.Format("BlackListIPs:{0}", backListIps);

                FileManage.Create(System.IO.Directory.GetCurrentDirectory(), "NetworkSetting", FileExtension.inf, strList);
                return true;
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        public static string GetServiceExecutablePath(string serviceName)
        {
            string executablePath = null;

            // WMI query to get service details
            string safeServiceName = serviceName?.Replace("\\", "\\\\").Replace("'", "\\'");
            // Backslashes and single quotes are escaped above so the name can sit inside the WQL
            // string literal.
            string query = "SELECT PathName FROM Win32_Service WHERE Name = '" + safeServiceName + "'";

            using (ManagementObjectSearcher searcher = new ManagementObjectSearcher(query))
            {
                using (ManagementObjectCollection services = searcher.Get())
                {
                    foreach (ManagementObject service in services)
                    {
                        executablePath = service["PathName"]?.ToString();
                        // Only the first match is kept.
                        break; // Should be only one result as service names are unique
                    }
                }
            }

            // Handle paths with arguments or spaces
            if (executablePath.StartsWith("\"") && executablePath.Contains("\""))
            {
                // Path enclosed in quotes
                executablePath = executablePath.Substring(1, executablePath.IndexOf("\"", 1) - 1);
            }
            else if (executablePath.Contains(" "))
            {
                // Path with spaces but no quotes
                executablePath = executablePath.Substring(0, executablePath.IndexOf(" "));
            }

             var delete = "\\PelvaVelworkService.exe";
            // Cuts off the 24 characters of \PelvaVelworkService.exe by length alone. For example,
            // a PathName of "C:\Svc\PelvaVelworkService.exe" -x loses its quotes and arguments
            // above and then becomes C:\Svc.
            return executablePath.Remove(executablePath.Length-delete.Length); // Return cleaned path
        }

    }
    public class SoftwareLockSettingModel
    {
        public SoftwareLockSettingModel()
        {
            // These values are what the readers return when the file does not have exactly four
            // lines.
            port = 5680;
            ServereIP = "192.168.1.100";
            TimeLimit = 41;
            BlacklistIP = new List<string>();
        }
        public int port { get; set; }
        public string ServereIP { get; set; }
        public int TimeLimit { get; set; }
        public List<string> BlacklistIP { get; set; }
    }
}
