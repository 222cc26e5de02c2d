// Stand-in for the interop assembly of the OPOS electronic journal control object (COM type
// library OposElectronicJournal_CCO), which cannot be had here. It holds only the members that
// AxOposElectronicJournal_CCO.AxOPOSElectronicJournal calls, typed as the wrapper uses them.
namespace OposElectronicJournal_CCO
{
    /// <summary>
    /// A plain managed interface in this stub, unlike the interop assembly, where it is a COM
    /// import bound to the control object's type library.
    /// </summary>
    public interface IOPOSElectronicJournal
    {
        int OpenResult { get; }
        bool AutoDisable { get; set; }
        int BinaryConversion { get; set; }
        int CapPowerReporting { get; }
        string CheckHealthText { get; }
        bool Claimed { get; }
        int DataCount { get; }
        bool DataEventEnabled { get; set; }
        bool DeviceEnabled { get; set; }
        bool FreezeEvents { get; set; }
        int OutputID { get; }
        int PowerNotify { get; set; }
        int PowerState { get; }
        int ResultCode { get; }
        int ResultCodeExtended { get; }
        int State { get; }
        string ControlObjectDescription { get; }
        int ControlObjectVersion { get; }
        string ServiceObjectDescription { get; }
        int ServiceObjectVersion { get; }
        string DeviceDescription { get; }
        string DeviceName { get; }
        bool CapStatisticsReporting { get; }
        bool CapUpdateStatistics { get; }
        bool CapCompareFirmwareVersion { get; }
        bool CapUpdateFirmware { get; }
        bool AsyncMode { get; set; }
        bool CapAddMarker { get; }
        bool CapErasableMedium { get; }
        bool CapInitializeMedium { get; }
        bool CapMediumIsAvailable { get; }
        bool CapPrintContent { get; }
        bool CapPrintContentFile { get; }
        bool CapRetrieveCurrentMarker { get; }
        bool CapRetrieveMarker { get; }
        bool CapRetrieveMarkerByDateTime { get; }
        bool CapRetrieveMarkersDateTime { get; }
        int CapStation { get; }
        bool CapStorageEnabled { get; }
        bool CapSuspendPrintContent { get; }
        bool CapSuspendQueryContent { get; }
        bool CapWaterMark { get; }
        bool FlagWhenIdle { get; set; }
        decimal MediumFreeSpace { get; }
        string MediumID { get; }
        bool MediumIsAvailable { get; }
        decimal MediumSize { get; }
        int Station { get; set; }
        bool StorageEnabled { get; set; }
        bool Suspended { get; }
        bool WaterMark { get; set; }
        int SuspendQueryContent();
        int AddMarker(string marker);
        int CancelPrintContent();
        int CancelQueryContent();
        int EraseMedium();
        int InitializeMedium(string mediumID);
        int PrintContent(string fromMarker, string toMarker);
        int PrintContentFile(string fileName);
        int QueryContent(string fileName, string fromMarker, string toMarker);
        int ResumePrintContent();
        int ResumeQueryContent();
        int RetrieveCurrentMarker(int markerType, out string pMarker);
        int RetrieveMarker(int markerType, int sessionNumber, int documentNumber, out string pMarker);
        int RetrieveMarkerByDateTime(int markerType, string dateTime, string markerNumber, out string pMarker);
        int RetrieveMarkersDateTime(string marker, out string pDateTime);
        int SuspendPrintContent();
        int CheckHealth(int level);
        int ClaimDevice(int timeout);
        int ClearInput();
        int ClearOutput();
        int Close();
        int DirectIO(int command, ref int pData, ref string pString);
        int Open(string deviceName);
        int ReleaseDevice();
        int ResetStatistics(string statisticsBuffer);
        int RetrieveStatistics(ref string pStatisticsBuffer);
        int UpdateStatistics(string statisticsBuffer);
        int CompareFirmwareVersion(string firmwareFileName, out int pResult);
        int UpdateFirmware(string firmwareFileName);
        void SOData(int status);
        void SODirectIO(int eventNumber, ref int pData, ref string pString);
        void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse);
        void SOOutputComplete(int outputID);
        void SOStatusUpdate(int data);
        int SOProcessID();
    }

    /// <summary>
    /// A plain managed interface here; in the interop assembly it is an IDispatch event source
    /// interface with dispatch IDs.
    /// </summary>
    public interface _IOPOSElectronicJournalEvents
    {
        void DataEvent(int status);
        void DirectIOEvent(int eventNumber, ref int pData, ref string pString);
        void ErrorEvent(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse);
        void OutputCompleteEvent(int outputID);
        void StatusUpdateEvent(int data);
    }
}
