// Stand-in for the interop assembly of the OPOS line display control object (COM type library
// OposLineDisplay_CCO), which cannot be had here. It holds only the members that
// AxOposLineDisplay_CCO.AxOPOSLineDisplay calls, typed as the wrapper uses them.
namespace OposLineDisplay_CCO
{
    public interface IOPOSLineDisplay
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
        /// <summary>
        /// FreezeEvents and PowerNotify are read-only in this stub, whereas OPOS defines both as
        /// read-write.
        /// </summary>
        bool FreezeEvents { get; }
        int PowerNotify { get; }
        int PowerState { get; }
        string ControlObjectDescription { get; }
        int ControlObjectVersion { get; }
        string ServiceObjectDescription { get; }
        int ServiceObjectVersion { get; }
        string DeviceDescription { get; }
        int Close();
        int CheckHealth(int level);
        int ReleaseDevice();
        int ClearText();
        int DisplayText(string data, int attribute);
        int DisplayTextAt(int row, int column, string data, int attribute);
        int CapBlink { get; }
        bool CapBitmap { get; }
        bool CapBlinkRate { get; }
        bool CapBrightness { get; }
        int CapCharacterSet { get; }
        int CapCursorType { get; }
        bool CapCustomGlyph { get; }
        bool CapDescriptors { get; }
        bool CapHMarquee { get; }
        bool CapICharWait { get; }
        bool CapMapCharacterSet { get; }
        int CapReadBack { get; }
        int CapReverse { get; }
        bool CapScreenMode { get; }
        bool CapVMarquee { get; }
        /// <summary>
        /// BlinkRate, CharacterSet, CursorType, DeviceBrightness, the Marquee properties and
        /// ScreenMode have only getters here, while OPOS lets applications set them.
        /// </summary>
        int BlinkRate { get; }
        int CharacterSet { get; }
        string CharacterSetList { get; }
        int Columns { get; }
        int CurrentWindow { get; }
        int CursorColumn { get; }
        int CursorRow { get; }
        int CursorType { get; }
        bool CursorUpdate { get; }
        string CustomGlyphList { get; }
        int DeviceBrightness { get; }
        int DeviceColumns { get; }
        int DeviceDescriptors { get; }
        int DeviceRows { get; }
        int DeviceWindows { get; }
        int GlyphHeight { get; }
        int GlyphWidth { get; }
        int InterCharacterWait { get; }
        bool MapCharacterSet { get; }
        int MarqueeFormat { get; }
        int MarqueeRepeatWait { get; }
        int MarqueeType { get; }
        int MarqueeUnitWait { get; }
        int MaximumX { get; }
        int MaximumY { get; }
        int Rows { get; }
        int ScreenMode { get; }
        string ScreenModeList { get; }
    }
}
