using System;
using System.Collections;
using System.Configuration.Install;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;

/// <summary>
/// Example host of OPOSInstaller, doing what installutil does on Windows and no more:
/// "InstallHost install TDIR CDIR" runs Install with a state dictionary that it keeps in
/// OPOSInstaller.InstallState beside this program; "InstallHost uninstall TDIR CDIR" runs
/// Uninstall with that saved state.
/// </summary>
public static class Program
{
    public static void Main(string[] args)
    {
        var installer = new OPOSInstaller.OPOSInstaller();
        // The parameters are set one by one: Mono's InstallContext(null, args) lowercases their values.
        installer.Context = new InstallContext();
        installer.Context.Parameters["tdir"] = args[1];
        installer.Context.Parameters["cdir"] = args[2];
        string stateFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OPOSInstaller.InstallState");
        var formatter = new BinaryFormatter();

        if (args[0] == "install")
        {
            var state = new Hashtable();
            installer.Install(state);
            using (Stream file = File.Create(stateFile)) formatter.Serialize(file, state);
            Console.WriteLine("Installed; state kept in " + stateFile);
        }
        else
        {
            using (Stream file = File.OpenRead(stateFile)) installer.Uninstall((IDictionary)formatter.Deserialize(file));
            File.Delete(stateFile);
            Console.WriteLine("Uninstalled");
        }
    }
}
