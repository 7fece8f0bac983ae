/*
 * Writes and reads text files named from a folder, a base name and a FileExtension value, with one
 * array element per line. Also holds constant file and service names that the lock settings code
 * uses.
 */
namespace QuaneRel.FileManagement
{
    public class FileManage
    {
        public static void Create(string path,string fileName,FileExtension extension,string[] content)
        {

            if(!System.IO.Directory.Exists(path))
                System.IO.Directory.CreateDirectory(path);

            // The path is joined with a backslash, so a folder of C:\App with name NetworkSetting
            // and extension inf gives C:\App\NetworkSetting.inf.
            var textPath = $"{path}\\{fileName}.{extension.ToString()}";
            if(!System.IO.File.Exists(textPath))
                System.IO.File.Create(textPath).Dispose();

            // WriteAllLines replaces any earlier content instead of appending to it.
            System.IO.File.WriteAllLines(textPath, content);
        }
        public static string[] Read(string path, string fileName, FileExtension extension)
        {
            var textPath = $"{path}\\{fileName}.{extension.ToString()}";
            // Throws if the file does not exist.
            return System.IO.File.ReadAllLines(textPath);
        }
    }

    public class SoftwareToolsSetting
    {

        public class DefaultFileName
        {
            public const string NetworkSettig = "NetworkSetting";
            public const string ServerName = "PelvaVelworkService";
            
        }
    }

    public enum FileExtension
    {
       txt,
       inf,
    }
}
