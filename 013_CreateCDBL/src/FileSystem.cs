using System.IO;

namespace CreateCD_BL
{
    /// <summary>
    /// The folders of the projects whose uploaded files wait to be written.
    /// </summary>
    public class FileSystem
    {
        /// <summary>
        /// The folder of project projectId's files under basePath (the uploads folder), or "" when
        /// there is none.
        /// </summary>
        public string readCurrentDirectoryToWrite(string basePath, string projectId)
        {
            if (string.IsNullOrEmpty(basePath) || string.IsNullOrEmpty(projectId))
                return "";
            string directory = Path.Combine(basePath, projectId);
            return Directory.Exists(directory) ? directory : "";
        }
    }
}
