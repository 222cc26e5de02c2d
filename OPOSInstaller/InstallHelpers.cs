using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Xml;

namespace EPSONUPOSInstallHelpers
{
    public enum InstallMode
    {
        GeneralInstaller
    }

    /// <summary>
    /// The folders of one install ("tdir", the target directory, and "cdir", the common application
    /// data folder) and the files it records, which uninstall deletes. The list travels in the
    /// installer's state dictionary from Install to Uninstall.
    /// </summary>
    public class InstallInfo
    {
        private const string CopiedFilesKey = "InstallInfo.CopiedFiles";

        private readonly List<string> copiedFiles = new List<string>();

        private InstallInfo(string targetDirectory, string commonDataDirectory)
        {
            BaseInstallPath = targetDirectory;
            CommonDataPath = commonDataDirectory;
        }

        public static InstallInfo Get { get; private set; }

        public string BaseInstallPath { get; private set; }

        internal string CommonDataPath { get; private set; }

        public static void Create(string targetDirectory, string commonDataDirectory, InstallMode mode)
        {
            Get = new InstallInfo(targetDirectory, commonDataDirectory);
        }

        public void AddCopiedFile(string path)
        {
            copiedFiles.Add(path);
        }

        public void SaveCopiedFiles(IDictionary stateSaver)
        {
            stateSaver[CopiedFilesKey] = copiedFiles.ToArray();
        }

        public void LoadCopiedFiles(IDictionary savedState)
        {
            copiedFiles.Clear();
            copiedFiles.AddRange((string[])savedState[CopiedFilesKey]);
        }

        /// <summary>Deletes every recorded file that is there.</summary>
        public void DeleteFiles()
        {
            foreach (string path in copiedFiles)
            {
                if (File.Exists(path)) File.Delete(path);
            }
        }
    }

    /// <summary>The SetupPOS ini in the common application data folder.</summary>
    public class SetupPOSIni
    {
        public string DstFile { get; } = Path.Combine(InstallInfo.Get.CommonDataPath, "SetupPOS.ini");

        public bool Exists { get { return File.Exists(DstFile); } }

        /// <summary>Writes the ini shipped in this assembly.</summary>
        public void WriteToDestination()
        {
            Directory.CreateDirectory(InstallInfo.Get.CommonDataPath);
            using (Stream shipped = typeof(SetupPOSIni).Assembly.GetManifestResourceStream("SetupPOS.ini"))
            using (Stream written = File.Create(DstFile))
            {
                shipped.CopyTo(written);
            }
        }
    }

    /// <summary>The setting info in the common application data folder: where the install put the driver.</summary>
    public class SettingInfoXml
    {
        public string DstFile { get; } = Path.Combine(InstallInfo.Get.CommonDataPath, "SettingInfo.xml");

        /// <summary>Writes the file shipped in this assembly with the install path, and keeps its path in the install state.</summary>
        public void WriteToDestination(IDictionary stateSaver)
        {
            var document = new XmlDocument();
            document.Load(typeof(SettingInfoXml).Assembly.GetManifestResourceStream("SettingInfo.xml"));
            document.DocumentElement["InstallPath"].InnerText = InstallInfo.Get.BaseInstallPath;
            Directory.CreateDirectory(InstallInfo.Get.CommonDataPath);
            document.Save(DstFile);
            stateSaver["SettingInfoXml.DstFile"] = DstFile;
        }
    }
}
