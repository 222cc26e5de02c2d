/*
 * Runs OPOSInstaller.Install and Uninstall the way an installer host would, with the tdir and cdir
 * context parameters and one state Hashtable passed to both calls. Install is expected to write
 * SetupPOS.ini and SettingInfo.xml into cdir, record the files it created in the state, and append
 * tdir to the machine Path. Uninstall is expected to remove those files, the driver's config
 * folder and ServiceOPOS key, and the Path entry, without expanding variable references. xUnit
 * makes a new instance for each test, so each test gets its own folder; Dispose restores Path
 * because the registry folder is shared.
 */
using System;
using System.Collections;
using System.Configuration.Install;
using System.IO;
using Microsoft.Win32;
using Xunit;

/// <summary>
/// OPOSInstaller as a host calls it. Mono keeps the registry in MONO_REGISTRY_PATH, and the
/// program data folder is ALLUSERSPROFILE's "Application Data"; both point into a folder of the test's own.
/// The test command runs with MONO_IOMAP=all, for the installer's backslash paths.
/// </summary>
public class InstallerTests : IDisposable
{
    /// <summary>
    /// The full hive name is needed because Registry.GetValue and SetValue take a complete key
    /// path.
    /// </summary>
    private const string EnvironmentKey = @"HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Environment";
    /// <summary>
    /// Relative to HKEY_LOCAL_MACHINE; the tests open it through Registry.LocalMachine.
    /// </summary>
    private const string ServicesKey = @"Software\OLEforRetail\ServiceOPOS";

    /// <summary>
    /// Static, so every test of the class uses the same registry folder under it, while each test's
    /// files go in its own random subfolder.
    /// </summary>
    private static readonly string root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
    private readonly string folder = Path.Combine(root, Path.GetRandomFileName());
    private readonly string target, common, fiscalConfig, pathBefore;
    private readonly OPOSInstaller.OPOSInstaller installer = new OPOSInstaller.OPOSInstaller();
    /// <summary>
    /// The state that Install fills in ("InstallInfo.CopiedFiles") is passed unchanged to
    /// Uninstall.
    /// </summary>
    private readonly Hashtable state = new Hashtable();

    /// <summary>
    /// Set in the static constructor, which runs before any instance is created, so it is in place
    /// before these tests make their first Registry call.
    /// </summary>
    static InstallerTests()
    {
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(root, "registry"));
    }

    public InstallerTests()
    {
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", folder);
        target = Path.Combine(folder, "Target");
        common = Path.Combine(folder, "Common");
        // The driver's config folder under the program data folder; Uninstall is expected to
        // delete its parent and everything in it, but to leave the folder one level higher.
        fiscalConfig = Path.Combine(folder, "Application Data", "MIVOLIX", "UPOSDriverForFiscal", "OPOS");
        installer.Context = new InstallContext();
        installer.Context.Parameters["tdir"] = target;
        installer.Context.Parameters["cdir"] = common;
        // May be null if the shared registry has no Path value yet; Dispose and the uninstall
        // asserts then use "".
        pathBefore = (string)Registry.GetValue(EnvironmentKey, "Path", null);
    }

    public void Dispose()
    {
        // Puts Path back so the next test, which uses the same registry folder, starts from the
        // same value.
        Registry.SetValue(EnvironmentKey, "Path", pathBefore ?? "");
        Directory.Delete(folder, true);
    }

    private string PathValue()
    {
        return (string)Registry.GetValue(EnvironmentKey, "Path", null);
    }

    [Fact]
    public void InstallWritesAndRecordsItsFilesAndAddsTheTargetToPath()
    {
        installer.Install(state);

        string ini = Path.Combine(common, "SetupPOS.ini");
        string xml = Path.Combine(common, "SettingInfo.xml");
        Assert.Contains("[SetupPOS]", File.ReadAllText(ini));
        Assert.Contains("<InstallPath>" + target + "</InstallPath>", File.ReadAllText(xml));
        // With no Path before, pathBefore is null and C# concatenation gives ";" followed by the
        // target, so the expected value then starts with a semicolon.
        Assert.Equal(pathBefore + ";" + target, PathValue());
        // Only entries 0, 1 and 4 are checked: the ini, the xml, and the trace log path, which is
        // written with backslashes.
        var recorded = (string[])state["InstallInfo.CopiedFiles"];
        Assert.Equal(new[] { ini, xml }, new[] { recorded[0], recorded[1] });
        Assert.EndsWith(@"\MIVOLIX\UPOSDriverForFiscal\OPOS\trace.log", recorded[4]);
    }

    [Fact]
    public void InstallKeepsAnExistingSetupPOSIni()
    {
        Directory.CreateDirectory(common);
        // A SetupPOS.ini that already exists must come through Install unchanged, byte for byte.
        File.WriteAllText(Path.Combine(common, "SetupPOS.ini"), "[SetupPOS]\nMode=Kept\n");

        installer.Install(state);

        Assert.Equal("[SetupPOS]\nMode=Kept\n", File.ReadAllText(Path.Combine(common, "SetupPOS.ini")));
    }

    [Fact]
    public void UninstallDeletesTheFilesFoldersServicesKeyAndPathEntry()
    {
        installer.Install(state);
        // The trace log and the FiscalPrinter subkey imitate what the driver creates at run time;
        // Uninstall must remove the whole ServiceOPOS key even when it has subkeys.
        Directory.CreateDirectory(fiscalConfig);
        File.WriteAllText(Path.Combine(fiscalConfig, "trace.log"), "driver trace");
        Registry.LocalMachine.CreateSubKey(ServicesKey + @"\FiscalPrinter").Close();

        installer.Uninstall(state);

        Assert.False(File.Exists(Path.Combine(common, "SetupPOS.ini")));
        Assert.False(File.Exists(Path.Combine(common, "SettingInfo.xml")));
        Assert.False(Directory.Exists(Path.GetDirectoryName(fiscalConfig)));
        Assert.True(Directory.Exists(Path.Combine(folder, "Application Data", "MIVOLIX")));
        Assert.Null(Registry.LocalMachine.OpenSubKey(ServicesKey));
        Assert.Equal(pathBefore ?? "", PathValue());
    }

    [Fact]
    public void UninstallWithoutTheServicesKeyStillTakesTheTargetOutOfPath()
    {
        // ServicesKey is never created in this test, so this shows that its absence does not stop
        // Uninstall from removing the Path entry.
        installer.Install(state);

        installer.Uninstall(state);

        Assert.False(File.Exists(Path.Combine(common, "SetupPOS.ini")));
        Assert.Equal(pathBefore ?? "", PathValue());
    }

    [Fact]
    public void InstallAndUninstallKeepTheVariableReferencesInPath()
    {
        // SystemRoot is defined so that an expanded Path would read differently from the raw one;
        // reading with DoNotExpandEnvironmentNames shows the raw text the installer stored.
        Environment.SetEnvironmentVariable("SystemRoot", @"C:\Windows");
        Registry.SetValue(EnvironmentKey, "Path", @"%SystemRoot%\system32", RegistryValueKind.ExpandString);
        RegistryKey environment = Registry.LocalMachine.OpenSubKey(@"SYSTEM\CurrentControlSet\Control\Session Manager\Environment");

        installer.Install(state);
        Assert.Equal(@"%SystemRoot%\system32;" + target, environment.GetValue("Path", null, RegistryValueOptions.DoNotExpandEnvironmentNames));

        installer.Uninstall(state);
        Assert.Equal(@"%SystemRoot%\system32", environment.GetValue("Path", null, RegistryValueOptions.DoNotExpandEnvironmentNames));
        // Rewriting Path must also keep its kind as ExpandString, or the %SystemRoot% reference
        // would stop being expanded.
        Assert.Equal(RegistryValueKind.ExpandString, environment.GetValueKind("Path"));
    }
}
