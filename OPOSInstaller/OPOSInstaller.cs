using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Configuration.Install;
using System.IO;

using EPSONUPOSInstallHelpers;
using Microsoft.Win32;

namespace OPOSInstaller
{
    [RunInstaller(true)]
    public class OPOSInstaller : System.Configuration.Install.Installer
    {
        #region Designer generated code
		private System.ComponentModel.IContainer components;

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
            components = new System.ComponentModel.Container();
		}
        #endregion

        public OPOSInstaller()
        {
            InitializeComponent();
        }

        private bool DirectoryEmpty(string path)
        {
            return Directory.GetFiles(path).Length == 0 && Directory.GetDirectories(path).Length == 0;
        }

        // This function gets you the ProgramData directory on any OS!
        private string GetProgramData()
        {
            OperatingSystem os = Environment.OSVersion;
            Version vs = os.Version;
            if (os.Platform == PlatformID.Win32NT && vs.Major >= 6)
            {
                return Environment.GetEnvironmentVariable("PROGRAMDATA");
            }
            else
            {
                return Environment.GetEnvironmentVariable("ALLUSERSPROFILE") + @"\Application Data";
            }
        }


        public override void Install(System.Collections.IDictionary stateSaver)
        {
            base.Install(stateSaver);

            InstallInfo.Create(Context.Parameters["tdir"], Context.Parameters["cdir"], InstallMode.GeneralInstaller);
            //Context.Parameters["tdir"]: Target Directory
            //Context.Parameters["cdir"]: Common Application Data

            SetupPOSIni setupPOSIni = new SetupPOSIni();
            SettingInfoXml settingInfo = new SettingInfoXml();
            if (!setupPOSIni.Exists)
            {
                setupPOSIni.WriteToDestination();
            }
            settingInfo.WriteToDestination(stateSaver);

            // The ini is recorded even when an existing one was kept, so uninstall also deletes a
            // file this install did not write.
            InstallInfo.Get.AddCopiedFile(setupPOSIni.DstFile);
            InstallInfo.Get.AddCopiedFile(settingInfo.DstFile);

            string fiscalConfigFolder = GetProgramData() + @"\MIVOLIX\UPOSDriverForFiscal\OPOS\";
            // These files are not written here, but recording them lets uninstall delete them.
            InstallInfo.Get.AddCopiedFile(fiscalConfigFolder + @"RegSettings.xml");
            InstallInfo.Get.AddCopiedFile(fiscalConfigFolder + @"portproperties.xml");
            InstallInfo.Get.AddCopiedFile(fiscalConfigFolder + @"trace.log");

            string binPath = InstallInfo.Get.BaseInstallPath;
            // Path is read and written unexpanded, so its variable references such as %SystemRoot% stay.
            string oldPath = (string)Registry.LocalMachine.OpenSubKey(@"SYSTEM\CurrentControlSet\Control\Session Manager\Environment")?.GetValue(@"Path", null, RegistryValueOptions.DoNotExpandEnvironmentNames);
            Registry.SetValue(@"HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Environment", @"Path", oldPath + (";" + binPath), RegistryValueKind.ExpandString);

            // Save runs last so that every file added above is kept in stateSaver.
            InstallInfo.Get.SaveCopiedFiles(stateSaver);
        }


        public override void Uninstall(System.Collections.IDictionary savedState)
        {
            base.Uninstall(savedState);

            InstallInfo.Create(Context.Parameters["tdir"], Context.Parameters["cdir"], InstallMode.GeneralInstaller);

            // The list is the one saved by Install, so it has to be loaded before DeleteFiles.
            InstallInfo.Get.LoadCopiedFiles(savedState);
            InstallInfo.Get.DeleteFiles();

            // The OPOS subfolder is checked first, because the parent can only be empty once that
            // subfolder is gone. Only empty folders are deleted, and a missing folder just throws
            // into the catch.
            string deletePath = GetProgramData() + @"\MIVOLIX\UPOSDriverForFiscal";
            string deleteOPOSPath = deletePath + @"\OPOS";
            try
            {
                if (DirectoryEmpty(deleteOPOSPath))
                {
                    Directory.Delete(deleteOPOSPath);
                }
            }
            catch (Exception)
            { }

            try
            {
                if (DirectoryEmpty(deletePath))
                {
                    Directory.Delete(deletePath);
                }
            }
            catch (Exception)
            { }

            string strKeyName = @"Software\OLEforRetail\ServiceOPOS";
            try
            {
                // A key that is already gone does not stop the Path cleanup below.
                Registry.LocalMachine.DeleteSubKeyTree(strKeyName, false);

                string binPath = InstallInfo.Get.BaseInstallPath;
                // The leading ';' matches the form that Install appends, so the separator goes with
                // the folder; the trailing one, matched against Path with a ';' added, keeps an
                // entry that only starts with the folder, such as a subfolder, out of the match.
                binPath = ";" + binPath + ";";
                string existingPathValues = (string)Registry.LocalMachine.OpenSubKey(@"SYSTEM\CurrentControlSet\Control\Session Manager\Environment").GetValue(@"Path", null, RegistryValueOptions.DoNotExpandEnvironmentNames) + ";";
                // IndexOf returns -1 when the entry is absent, so Remove throws and the catch
                // leaves Path untouched. Only the first match is removed, then the added ';'.
                string checkRemove = existingPathValues.Remove(existingPathValues.IndexOf(binPath), binPath.Length - 1);
                checkRemove = checkRemove.Remove(checkRemove.Length - 1);
                Registry.SetValue(@"HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Environment", @"Path", checkRemove, RegistryValueKind.ExpandString);
            }
            catch (Exception)
            { }
        }
    }
}
