// Stand-in for what the OPOS control objects and their service objects share, with no device and
// no COM behind it: the plain device model (open, claim, enable, release, close, health check,
// result codes) and the SO calls that raise events on the sink that ActiveXSite connects.
using System;
using System.Diagnostics;

namespace OposDevices
{
    public abstract class OposDevice
    {
        public const int Success = 0;
        public const int Closed = 101;
        public const int NotClaimed = 103;
        public const int Disabled = 105;
        public const int Illegal = 106;

        private static readonly string[] healthLevels = { "Internal", "External", "Interactive" };

        private readonly string kind;
        private string deviceName = "";
        private bool enabled;

        protected OposDevice(string kind)
        {
            this.kind = kind;
        }

        /// <summary>The wrapper's events sink, connected by ActiveXSite in place of a connection point.</summary>
        public object Sink { get; set; }

        public int ResultCode { get; private set; }
        public int ResultCodeExtended { get { return 0; } }
        /// <summary>
        /// Only closed (1) or idle (2) here, whereas an OPOS control also reports busy and error
        /// states.
        /// </summary>
        public int State { get { return deviceName.Length == 0 ? 1 : 2; } }
        public bool Claimed { get; private set; }
        public string DeviceName { get { return deviceName; } }
        public string CheckHealthText { get; private set; } = "";
        public int OpenResult { get { return 0; } }
        public int OutputID { get { return 0; } }
        public bool AsyncMode { get; set; }
        public int BinaryConversion { get; set; }
        public bool FlagWhenIdle { get; set; }
        public bool FreezeEvents { get; set; }
        public int PowerNotify { get; set; }
        public int PowerState { get { return 2000; } }
        public int CapPowerReporting { get { return 0; } }
        public bool CapStatisticsReporting { get { return false; } }
        public bool CapUpdateStatistics { get { return false; } }
        public bool CapCompareFirmwareVersion { get { return false; } }
        public bool CapUpdateFirmware { get { return false; } }
        public string ControlObjectDescription { get { return "Stand-in OPOS " + kind + " control object (no COM)"; } }
        public int ControlObjectVersion { get { return 1014000; } }
        public string ServiceObjectDescription { get { return "Stand-in " + kind + " service object"; } }
        public int ServiceObjectVersion { get { return 1014000; } }
        public string DeviceDescription { get { return "Stand-in " + kind + ", no device"; } }

        /// <summary>
        /// Any non-empty name opens, with no service object looked up, unlike OPOS, where an
        /// unregistered name fails.
        /// </summary>
        public int Open(string deviceName)
        {
            if (this.deviceName.Length > 0 || string.IsNullOrEmpty(deviceName)) return Result(Illegal);
            this.deviceName = deviceName;
            return Result(Success);
        }

        /// <summary>
        /// The timeout is ignored and the claim never waits or fails once open, unlike OPOS, where
        /// a claim held elsewhere makes it wait up to timeout.
        /// </summary>
        public int ClaimDevice(int timeout)
        {
            if (State == 1) return Result(Closed);
            Claimed = true;
            return Result(Success);
        }

        public bool DeviceEnabled
        {
            get { return enabled; }
            set
            {
                int rc = State == 1 ? Closed : Claimed ? Success : NotClaimed;
                if (rc == Success) enabled = value;
                Result(rc);
            }
        }

        public int ReleaseDevice()
        {
            if (State == 1) return Result(Closed);
            if (!Claimed) return Result(NotClaimed);
            enabled = false;
            Claimed = false;
            return Result(Success);
        }

        public int Close()
        {
            if (State == 1) return Result(Closed);
            enabled = false;
            Claimed = false;
            deviceName = "";
            return Result(Success);
        }

        /// <summary>
        /// Tests nothing: any valid level reports success, unlike OPOS, where the service object
        /// checks the device.
        /// </summary>
        public int CheckHealth(int level)
        {
            int rc = Ready();
            if (rc != Success) return Result(rc);
            if (level < 1 || level > 3) return Result(Illegal);
            CheckHealthText = healthLevels[level - 1] + " HCheck: Successful";
            return Result(Success);
        }

        /// <summary>0 when the device is open, claimed and enabled, else the code of the first step missing.</summary>
        protected int Ready()
        {
            return State == 1 ? Closed : !Claimed ? NotClaimed : !enabled ? Disabled : Success;
        }

        protected int Result(int code)
        {
            ResultCode = code;
            return code;
        }

        /// <summary>A printed or displayed line, on standard output behind the device name.</summary>
        protected void Print(string line)
        {
            Console.WriteLine(deviceName + ": " + line);
        }

        public virtual int DirectIO(int command, ref int pData, ref string pString) { return Result(Illegal); }
        public int ClearOutput() { return Result(Illegal); }
        public int ResetStatistics(string statisticsBuffer) { return Result(Illegal); }
        public int RetrieveStatistics(ref string pStatisticsBuffer) { return Result(Illegal); }
        public int UpdateStatistics(string statisticsBuffer) { return Result(Illegal); }
        public int UpdateFirmware(string firmwareFileName) { return Result(Illegal); }

        public int CompareFirmwareVersion(string firmwareFileName, out int pResult)
        {
            pResult = 0;
            return Result(Illegal);
        }

        /// <summary>Calls the sink's event method; the array holds the ref values the handlers leave.</summary>
        protected object[] Raise(string eventName, params object[] args)
        {
            // Fires at once even while FreezeEvents is true, unlike OPOS, which holds events until
            // it is set false.
            if (Sink != null) Sink.GetType().GetMethod(eventName).Invoke(Sink, args);
            return args;
        }

        public void SODirectIO(int eventNumber, ref int pData, ref string pString)
        {
            object[] args = Raise("DirectIOEvent", eventNumber, pData, pString);
            pData = (int)args[1];
            pString = (string)args[2];
        }

        public void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse)
        {
            pErrorResponse = (int)Raise("ErrorEvent", resultCode, resultCodeExtended, errorLocus, pErrorResponse)[3];
        }

        public void SOOutputComplete(int outputID)
        {
            Raise("OutputCompleteEvent", outputID);
        }

        public void SOStatusUpdate(int data)
        {
            Raise("StatusUpdateEvent", data);
        }

        public int SOProcessID()
        {
            return Process.GetCurrentProcess().Id;
        }
    }
}
