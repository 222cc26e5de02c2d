// Stand-in for the OPOS electronic journal control object and its device.
using System.Runtime.InteropServices;

namespace OposDevices
{
    [Guid("ccb90272-b81e-11d2-ab74-0040054c3719")]
    public class ElectronicJournal : OposDevice, OposElectronicJournal_CCO.IOPOSElectronicJournal
    {
        public ElectronicJournal() : base("electronic journal")
        {
        }

        public bool AutoDisable { get; set; }
        public int DataCount { get { return 0; } }
        public bool DataEventEnabled { get; set; }
        public bool CapAddMarker { get { return false; } }
        public bool CapErasableMedium { get { return false; } }
        public bool CapInitializeMedium { get { return false; } }
        public bool CapMediumIsAvailable { get { return false; } }
        public bool CapPrintContent { get { return false; } }
        public bool CapPrintContentFile { get { return false; } }
        public bool CapRetrieveCurrentMarker { get { return false; } }
        public bool CapRetrieveMarker { get { return false; } }
        public bool CapRetrieveMarkerByDateTime { get { return false; } }
        public bool CapRetrieveMarkersDateTime { get { return false; } }
        public int CapStation { get { return 0; } }
        public bool CapStorageEnabled { get { return false; } }
        public bool CapSuspendPrintContent { get { return false; } }
        public bool CapSuspendQueryContent { get { return false; } }
        public bool CapWaterMark { get { return false; } }
        public decimal MediumFreeSpace { get { return 0; } }
        public string MediumID { get { return ""; } }
        public bool MediumIsAvailable { get { return false; } }
        public decimal MediumSize { get { return 0; } }
        public int Station { get; set; }
        public bool StorageEnabled { get; set; }
        public bool Suspended { get { return false; } }
        public bool WaterMark { get; set; }

        public void SOData(int status)
        {
            Raise("DataEvent", status);
        }

        public int AddMarker(string marker) { return Result(Illegal); }
        public int CancelPrintContent() { return Result(Illegal); }
        public int CancelQueryContent() { return Result(Illegal); }
        public int ClearInput() { return Result(Illegal); }
        public int EraseMedium() { return Result(Illegal); }
        public int InitializeMedium(string mediumID) { return Result(Illegal); }
        public int PrintContent(string fromMarker, string toMarker) { return Result(Illegal); }
        public int PrintContentFile(string fileName) { return Result(Illegal); }
        public int QueryContent(string fileName, string fromMarker, string toMarker) { return Result(Illegal); }
        public int ResumePrintContent() { return Result(Illegal); }
        public int ResumeQueryContent() { return Result(Illegal); }
        public int SuspendPrintContent() { return Result(Illegal); }
        public int SuspendQueryContent() { return Result(Illegal); }

        public int RetrieveCurrentMarker(int markerType, out string pMarker)
        {
            pMarker = "";
            return Result(Illegal);
        }

        public int RetrieveMarker(int markerType, int sessionNumber, int documentNumber, out string pMarker)
        {
            pMarker = "";
            return Result(Illegal);
        }

        public int RetrieveMarkerByDateTime(int markerType, string dateTime, string markerNumber, out string pMarker)
        {
            pMarker = "";
            return Result(Illegal);
        }

        public int RetrieveMarkersDateTime(string marker, out string pDateTime)
        {
            pDateTime = "";
            return Result(Illegal);
        }
    }
}
