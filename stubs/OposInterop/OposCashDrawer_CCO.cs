// Stand-in for the interop assembly of the OPOS cash drawer control object (COM type library
// OposCashDrawer_CCO), which cannot be had here. It holds only the members that
// AxOposCashDrawer_CCO.AxOPOSCashDrawer calls, typed as the wrapper uses them.
namespace OposCashDrawer_CCO
{
    public interface IOPOSCashDrawer
    {
        int Open(string deviceName);
        int ClaimDevice(int timeout);
        bool DeviceEnabled { get; set; }
        bool CapCompareFirmwareVersion { get; }
        int CapPowerReporting { get; }
        bool CapStatisticsReporting { get; }
        bool CapUpdateFirmware { get; }
        bool CapUpdateStatistics { get; }
        string CheckHealthText { get; }
        bool Claimed { get; }
        bool FreezeEvents { get; }
        int PowerNotify { get; }
        int PowerState { get; }
        string ControlObjectDescription { get; }
        int ControlObjectVersion { get; }
        string ServiceObjectDescription { get; }
        int ServiceObjectVersion { get; }
        string DeviceDescription { get; }
        int Close();
        bool CapStatus { get; }
        bool CapStatusMultiDrawerDetect { get; }
        bool DrawerOpened { get; }
        int OpenDrawer();
    }
}
