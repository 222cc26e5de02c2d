/*
 * Hosts a COM ActiveX electronic journal control inside Windows Forms by deriving from AxHost and
 * exposing the control's properties, methods and events as ordinary .NET members. AxHost creates
 * the control from the class id given to the base constructor, calls AttachInterfaces to cast it
 * into the typed ocx field, and calls CreateSink to register an event sink on the control's
 * connection point. Every property accessor and method first checks ocx and throws
 * InvalidActiveXStateException while it is null. Otherwise it forwards the call and returns the
 * control's value unchanged. Events run the other way: the five public events store handlers in
 * delegate fields, and the internal Raise methods invoke them.
 */
namespace AxOposElectronicJournal_CCO
{
    using System;
    using System.ComponentModel;
    using System.ComponentModel.Design;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;
    using System.Windows.Forms;

    /**
     * <SUMMARY>
     * Wrapper class for the ActiveX Control.
     * </SUMMARY>
     */
    [ClsidAttribute("{ccb90272-b81e-11d2-ab74-0040054c3719}")]
    [DefaultEvent("DataEvent")]
    [DesignTimeVisible(true)]
    public class AxOPOSElectronicJournal : AxHost
    {
        /// <summary>
        /// Typed view of the hosted control, assigned only in AttachInterfaces. It stays null
        /// before the control is created, and also if that cast fails. Every public member tests
        /// it, so a call made at the wrong time raises InvalidActiveXStateException instead of a
        /// NullReferenceException.
        /// </summary>
        private OposElectronicJournal_CCO.IOPOSElectronicJournal ocx = null;

        /// <summary>
        /// Sink object built in CreateSink with a reference to this wrapper. It is registered with
        /// the control's connection point for the _IOPOSElectronicJournalEvents interface.
        /// </summary>
        private AxOPOSElectronicJournalEventMulticaster eventMulticaster = null;

        /// <summary>
        /// Handle returned when the sink is registered, and used by DetachSink to disconnect it. It
        /// remains null if CreateSink never got as far as assigning it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie = null;

        /// <summary>
        /// Backing delegate for DataEvent. It holds the combined multicast delegate of all
        /// subscribers, or null when there are none, which is the condition RaiseOnDataEvent tests.
        /// </summary>
        private _IOPOSElectronicJournalEvents_DataEventEventHandler onDataEvent;

        /// <summary>
        /// Backing delegate for DirectIOEvent, null while nobody is subscribed.
        /// </summary>
        private _IOPOSElectronicJournalEvents_DirectIOEventEventHandler onDirectIOEvent;

        /// <summary>
        /// Backing delegate for ErrorEvent, null while nobody is subscribed.
        /// </summary>
        private _IOPOSElectronicJournalEvents_ErrorEventEventHandler onErrorEvent;

        /// <summary>
        /// Backing delegate for OutputCompleteEvent, null while nobody is subscribed.
        /// </summary>
        private _IOPOSElectronicJournalEvents_OutputCompleteEventEventHandler onOutputCompleteEvent;

        /// <summary>
        /// Backing delegate for StatusUpdateEvent, null while nobody is subscribed.
        /// </summary>
        private _IOPOSElectronicJournalEvents_StatusUpdateEventEventHandler onStatusUpdateEvent;

        /// <summary>
        /// Passes the control's class id to AxHost, which uses it to create the COM instance. The
        /// string is the same id as in ClsidAttribute above, so changing one without the other
        /// would let the two disagree.
        /// </summary>
        public AxOPOSElectronicJournal() : 
                base("ccb90272-b81e-11d2-ab74-0040054c3719")
        {
        }

        /// <summary>
        /// Read-only. DispId gives the dispatch id of the matching control member. Hidden
        /// serialization keeps the designer from writing a value into the form's
        /// InitializeComponent code, because reading it without a live control would throw.
        /// </summary>
        [DispId(49)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int OpenResult
        {
            // The getter shows the pattern used by every accessor and method here: check ocx,
            // throw with the member name and the kind of access if it is null, and otherwise
            // forward.
            get 
            {
                if ((this.ocx == null)) 
                {
                    // PropertyGet marks the failure as a read, so the exception message names both
                    // the property and the kind of access.
                    throw new AxHost.InvalidActiveXStateException("OpenResult", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Reads straight from the control on each access; nothing is cached in the
                // wrapper, so two reads can differ.
                return this.ocx.OpenResult;
            }
        }

        /// <summary>
        /// Read/write boolean. Both accessors forward to the control, and the wrapper adds no
        /// validation of its own.
        /// </summary>
        [DispId(10)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AutoDisable
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("AutoDisable", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoDisable;
            }
            // The setter reports PropertySet in its exception, so a failed write can be told apart
            // from a failed read of the same property.
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("AutoDisable", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value goes to the control as given. The wrapper performs no range or
                // consistency check before passing it on.
                this.ocx.AutoDisable = value;
            }
        }

        /// <summary>
        /// Read/write int. Any int, including negative values, is passed through unchecked in
        /// either direction.
        /// </summary>
        [DispId(11)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int BinaryConversion
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BinaryConversion;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("BinaryConversion", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BinaryConversion = value;
            }
        }

        /// <summary>
        /// Read-only int. There is no setter, so an assignment fails at compile time rather than at
        /// run time.
        /// </summary>
        [DispId(12)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CapPowerReporting
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapPowerReporting", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapPowerReporting;
            }
        }

        /// <summary>
        /// Read-only string, returned exactly as the control gives it, with no trimming or
        /// conversion.
        /// </summary>
        [DispId(13)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CheckHealthText
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CheckHealthText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CheckHealthText;
            }
        }

        /// <summary>
        /// Read-only bool, read fresh from the control on every access.
        /// </summary>
        [DispId(14)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Claimed
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("Claimed", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Claimed;
            }
        }

        /// <summary>
        /// Read-only count, read from the control each time it is accessed. Callers that need a
        /// stable value should read it once and keep the copy.
        /// </summary>
        [DispId(15)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int DataCount
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("DataCount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataCount;
            }
        }

        /// <summary>
        /// Read/write pass-through. Subscribing to DataEvent is a separate matter: it changes
        /// onDataEvent in this wrapper and never touches this property.
        /// </summary>
        [DispId(16)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DataEventEnabled
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("DataEventEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataEventEnabled;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("DataEventEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataEventEnabled = value;
            }
        }

        /// <summary>
        /// Read/write pass-through. Like every member here, it throws InvalidActiveXStateException
        /// until AttachInterfaces has assigned ocx.
        /// </summary>
        [DispId(17)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DeviceEnabled
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceEnabled;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeviceEnabled = value;
            }
        }

        /// <summary>
        /// Read/write pass-through to the control. Setting it leaves the wrapper's delegate fields
        /// alone, so subscribed handlers stay registered whatever its value.
        /// </summary>
        [DispId(18)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FreezeEvents
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("FreezeEvents", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FreezeEvents;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("FreezeEvents", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FreezeEvents = value;
            }
        }

        /// <summary>
        /// Read-only int, read from the control on each access.
        /// </summary>
        [DispId(19)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int OutputID
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("OutputID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OutputID;
            }
        }

        /// <summary>
        /// Read/write int, forwarded in both directions without checking.
        /// </summary>
        [DispId(20)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PowerNotify
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("PowerNotify", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PowerNotify;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("PowerNotify", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PowerNotify = value;
            }
        }

        /// <summary>
        /// Read-only int, read from the control on each access.
        /// </summary>
        [DispId(21)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PowerState
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("PowerState", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PowerState;
            }
        }

        /// <summary>
        /// Read-only. The wrapper never stores the int results returned by the methods below, so
        /// this value always comes from the control itself.
        /// </summary>
        [DispId(22)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCode
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("ResultCode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ResultCode;
            }
        }

        /// <summary>
        /// Read-only int taken from the control. Like ResultCode, it is not derived from anything
        /// the wrapper kept.
        /// </summary>
        [DispId(23)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ResultCodeExtended
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("ResultCodeExtended", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ResultCodeExtended;
            }
        }

        /// <summary>
        /// The public name differs from the member it reads: this getter returns the control's
        /// State property, not a member called CtlState.
        /// </summary>
        [DispId(24)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CtlState
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Maps to ocx.State. A rename on either side has to keep this mapping.
                return this.ocx.State;
            }
        }

        /// <summary>
        /// Read-only string from the control.
        /// </summary>
        [DispId(25)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ControlObjectDescription
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("ControlObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ControlObjectDescription;
            }
        }

        /// <summary>
        /// Read-only int from the control, returned without any decoding.
        /// </summary>
        [DispId(26)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ControlObjectVersion
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("ControlObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ControlObjectVersion;
            }
        }

        /// <summary>
        /// Read-only string from the control.
        /// </summary>
        [DispId(27)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ServiceObjectDescription
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("ServiceObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceObjectDescription;
            }
        }

        /// <summary>
        /// Read-only int from the control, returned without any decoding.
        /// </summary>
        [DispId(28)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ServiceObjectVersion
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("ServiceObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ServiceObjectVersion;
            }
        }

        /// <summary>
        /// Read-only string from the control.
        /// </summary>
        [DispId(29)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DeviceDescription
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("DeviceDescription", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceDescription;
            }
        }

        /// <summary>
        /// Read-only string from the control.
        /// </summary>
        [DispId(30)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DeviceName
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("DeviceName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeviceName;
            }
        }

        /// <summary>
        /// Read-only capability flag. RetrieveStatistics, ResetStatistics and UpdateStatistics
        /// below do not consult it and call the control regardless.
        /// </summary>
        [DispId(39)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapStatisticsReporting
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapStatisticsReporting", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapStatisticsReporting;
            }
        }

        /// <summary>
        /// Read-only capability flag. UpdateStatistics does not check it before forwarding.
        /// </summary>
        [DispId(40)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapUpdateStatistics
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapUpdateStatistics", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapUpdateStatistics;
            }
        }

        /// <summary>
        /// Read-only capability flag. CompareFirmwareVersion below calls the control whether it is
        /// true or false.
        /// </summary>
        [DispId(44)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapCompareFirmwareVersion
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapCompareFirmwareVersion", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapCompareFirmwareVersion;
            }
        }

        /// <summary>
        /// Read-only capability flag. UpdateFirmware below does not check it.
        /// </summary>
        [DispId(45)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapUpdateFirmware
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapUpdateFirmware", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapUpdateFirmware;
            }
        }

        /// <summary>
        /// Read/write boolean forwarded in both directions.
        /// </summary>
        [DispId(60)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AsyncMode
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("AsyncMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AsyncMode;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("AsyncMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AsyncMode = value;
            }
        }

        /// <summary>
        /// Read-only capability flag. AddMarker calls the control whether or not it is true.
        /// </summary>
        [DispId(61)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapAddMarker
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapAddMarker", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapAddMarker;
            }
        }

        /// <summary>
        /// Read-only capability flag. EraseMedium does not check it.
        /// </summary>
        [DispId(62)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapErasableMedium
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapErasableMedium", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapErasableMedium;
            }
        }

        /// <summary>
        /// Read-only capability flag. InitializeMedium does not check it.
        /// </summary>
        [DispId(63)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapInitializeMedium
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapInitializeMedium", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapInitializeMedium;
            }
        }

        /// <summary>
        /// Read-only capability flag, separate from the MediumIsAvailable property further down.
        /// </summary>
        [DispId(64)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapMediumIsAvailable
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapMediumIsAvailable", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapMediumIsAvailable;
            }
        }

        /// <summary>
        /// Read-only capability flag. PrintContent forwards regardless of its value.
        /// </summary>
        [DispId(65)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapPrintContent
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapPrintContent", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapPrintContent;
            }
        }

        /// <summary>
        /// Read-only capability flag. PrintContentFile forwards regardless of its value.
        /// </summary>
        [DispId(66)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapPrintContentFile
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapPrintContentFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapPrintContentFile;
            }
        }

        /// <summary>
        /// Read-only capability flag. RetrieveCurrentMarker does not check it.
        /// </summary>
        [DispId(67)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapRetrieveCurrentMarker
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapRetrieveCurrentMarker", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapRetrieveCurrentMarker;
            }
        }

        /// <summary>
        /// Read-only capability flag. RetrieveMarker does not check it.
        /// </summary>
        [DispId(68)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapRetrieveMarker
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapRetrieveMarker", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapRetrieveMarker;
            }
        }

        /// <summary>
        /// Read-only capability flag. RetrieveMarkerByDateTime does not check it.
        /// </summary>
        [DispId(69)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapRetrieveMarkerByDateTime
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapRetrieveMarkerByDateTime", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapRetrieveMarkerByDateTime;
            }
        }

        /// <summary>
        /// Read-only capability flag. RetrieveMarkersDateTime does not check it.
        /// </summary>
        [DispId(70)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapRetrieveMarkersDateTime
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapRetrieveMarkersDateTime", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapRetrieveMarkersDateTime;
            }
        }

        /// <summary>
        /// Read-only int. The read/write Station property below is independent in this wrapper, and
        /// no check ties the two together.
        /// </summary>
        [DispId(71)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CapStation
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapStation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapStation;
            }
        }

        /// <summary>
        /// Read-only capability flag. Setting StorageEnabled does not consult it.
        /// </summary>
        [DispId(72)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapStorageEnabled
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapStorageEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapStorageEnabled;
            }
        }

        /// <summary>
        /// Read-only capability flag. SuspendPrintContent does not check it.
        /// </summary>
        [DispId(73)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapSuspendPrintContent
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapSuspendPrintContent", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapSuspendPrintContent;
            }
        }

        /// <summary>
        /// Read-only capability flag. SuspendQueryContent does not check it.
        /// </summary>
        [DispId(74)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapSuspendQueryContent
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapSuspendQueryContent", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapSuspendQueryContent;
            }
        }

        /// <summary>
        /// Read-only capability flag. The WaterMark setter does not consult it.
        /// </summary>
        [DispId(75)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CapWaterMark
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("CapWaterMark", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CapWaterMark;
            }
        }

        /// <summary>
        /// Read/write boolean forwarded in both directions.
        /// </summary>
        [DispId(76)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FlagWhenIdle
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("FlagWhenIdle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FlagWhenIdle;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("FlagWhenIdle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FlagWhenIdle = value;
            }
        }

        /// <summary>
        /// Exposed as decimal. The value is returned without rounding or scaling by the wrapper.
        /// </summary>
        [DispId(77)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual decimal MediumFreeSpace
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("MediumFreeSpace", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MediumFreeSpace;
            }
        }

        /// <summary>
        /// Read-only string from the control. InitializeMedium takes a medium id as well, but the
        /// wrapper keeps no link between them.
        /// </summary>
        [DispId(78)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string MediumID
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("MediumID", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MediumID;
            }
        }

        /// <summary>
        /// Read-only bool, read fresh on each access.
        /// </summary>
        [DispId(79)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MediumIsAvailable
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("MediumIsAvailable", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MediumIsAvailable;
            }
        }

        /// <summary>
        /// Exposed as decimal and returned as the control reports it, with no unit conversion here.
        /// </summary>
        [DispId(80)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual decimal MediumSize
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("MediumSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MediumSize;
            }
        }

        /// <summary>
        /// Read/write int. The setter forwards any value without comparing it to CapStation.
        /// </summary>
        [DispId(81)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Station
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("Station", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Station;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("Station", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Station = value;
            }
        }

        /// <summary>
        /// Read/write boolean forwarded in both directions.
        /// </summary>
        [DispId(82)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool StorageEnabled
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("StorageEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StorageEnabled;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("StorageEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StorageEnabled = value;
            }
        }

        /// <summary>
        /// Read-only bool from the control. The Suspend and Resume methods below do not update any
        /// wrapper state that this could read instead.
        /// </summary>
        [DispId(83)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Suspended
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("Suspended", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Suspended;
            }
        }

        /// <summary>
        /// Read/write boolean forwarded in both directions.
        /// </summary>
        [DispId(84)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool WaterMark
        {
            get 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("WaterMark", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WaterMark;
            }
            set 
            {
                if ((this.ocx == null)) 
                {
                    throw new AxHost.InvalidActiveXStateException("WaterMark", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WaterMark = value;
            }
        }

        /// <summary>
        /// Custom accessors keep the handler list in onDataEvent, where RaiseOnDataEvent reads it.
        /// Synchronized makes add and remove lock on this instance, so two threads subscribing at
        /// once cannot lose each other's update.
        /// </summary>
        public event _IOPOSElectronicJournalEvents_DataEventEventHandler DataEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add 
            {
                // Delegate.Combine returns a new delegate. Combining with a null field yields the
                // handler itself, and adding the same handler twice makes it run twice.
                this.onDataEvent = ((_IOPOSElectronicJournalEvents_DataEventEventHandler)(System.Delegate.Combine(this.onDataEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove 
            {
                // Delegate.Remove drops the last matching occurrence. Removing a handler that was
                // never added leaves the field unchanged, and removing the only one sets it back
                // to null.
                this.onDataEvent = ((_IOPOSElectronicJournalEvents_DataEventEventHandler)(System.Delegate.Remove(this.onDataEvent, value)));
            }
        }

        /// <summary>
        /// Same locked add and remove pattern as DataEvent, backed by onDirectIOEvent.
        /// </summary>
        public event _IOPOSElectronicJournalEvents_DirectIOEventEventHandler DirectIOEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add 
            {
                // Appends the handler; duplicates are kept and each one is invoked.
                this.onDirectIOEvent = ((_IOPOSElectronicJournalEvents_DirectIOEventEventHandler)(System.Delegate.Combine(this.onDirectIOEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove 
            {
                // Removes one occurrence; the field becomes null when the list empties.
                this.onDirectIOEvent = ((_IOPOSElectronicJournalEvents_DirectIOEventEventHandler)(System.Delegate.Remove(this.onDirectIOEvent, value)));
            }
        }

        /// <summary>
        /// Same locked add and remove pattern, backed by onErrorEvent.
        /// </summary>
        public event _IOPOSElectronicJournalEvents_ErrorEventEventHandler ErrorEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add 
            {
                // Appends the handler to the multicast list.
                this.onErrorEvent = ((_IOPOSElectronicJournalEvents_ErrorEventEventHandler)(System.Delegate.Combine(this.onErrorEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove 
            {
                // Removes one occurrence of the handler, if present.
                this.onErrorEvent = ((_IOPOSElectronicJournalEvents_ErrorEventEventHandler)(System.Delegate.Remove(this.onErrorEvent, value)));
            }
        }

        /// <summary>
        /// Same locked add and remove pattern, backed by onOutputCompleteEvent.
        /// </summary>
        public event _IOPOSElectronicJournalEvents_OutputCompleteEventEventHandler OutputCompleteEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add 
            {
                // Appends the handler to the multicast list.
                this.onOutputCompleteEvent = ((_IOPOSElectronicJournalEvents_OutputCompleteEventEventHandler)(System.Delegate.Combine(this.onOutputCompleteEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove 
            {
                // Removes one occurrence of the handler, if present.
                this.onOutputCompleteEvent = ((_IOPOSElectronicJournalEvents_OutputCompleteEventEventHandler)(System.Delegate.Remove(this.onOutputCompleteEvent, value)));
            }
        }

        /// <summary>
        /// Same locked add and remove pattern, backed by onStatusUpdateEvent.
        /// </summary>
        public event _IOPOSElectronicJournalEvents_StatusUpdateEventEventHandler StatusUpdateEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add 
            {
                // Appends the handler to the multicast list.
                this.onStatusUpdateEvent = ((_IOPOSElectronicJournalEvents_StatusUpdateEventEventHandler)(System.Delegate.Combine(this.onStatusUpdateEvent, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove 
            {
                // Removes one occurrence of the handler, if present.
                this.onStatusUpdateEvent = ((_IOPOSElectronicJournalEvents_StatusUpdateEventEventHandler)(System.Delegate.Remove(this.onStatusUpdateEvent, value)));
            }
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.SuspendQueryContent.
         * </SUMMARY>
         */
        public virtual int SuspendQueryContent()
        {
            // MethodInvoke marks the failure as a method call rather than a property access.
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("SuspendQueryContent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The control's int result is returned as is. The wrapper neither inspects it nor
            // throws on a failure code, so callers must check it themselves.
            int returnValue = this.ocx.SuspendQueryContent();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.AddMarker.
         * </SUMMARY>
         */
        public virtual int AddMarker(string marker)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("AddMarker", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The marker string is forwarded unchanged; the wrapper does not check it for null or
            // empty.
            int returnValue = this.ocx.AddMarker(marker);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.CancelPrintContent.
         * </SUMMARY>
         */
        public virtual int CancelPrintContent()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("CancelPrintContent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the control's int result unchanged.
            int returnValue = this.ocx.CancelPrintContent();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.CancelQueryContent.
         * </SUMMARY>
         */
        public virtual int CancelQueryContent()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("CancelQueryContent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the control's int result unchanged.
            int returnValue = this.ocx.CancelQueryContent();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.EraseMedium.
         * </SUMMARY>
         */
        public virtual int EraseMedium()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("EraseMedium", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the control's int result unchanged. The wrapper asks for no confirmation and
            // checks no capability first.
            int returnValue = this.ocx.EraseMedium();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.InitializeMedium.
         * </SUMMARY>
         */
        public virtual int InitializeMedium(string mediumID)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("InitializeMedium", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // mediumID is forwarded unchanged, and the wrapper does not compare it with the
            // MediumID property.
            int returnValue = this.ocx.InitializeMedium(mediumID);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.PrintContent.
         * </SUMMARY>
         */
        public virtual int PrintContent(string fromMarker, string toMarker)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("PrintContent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Both markers are passed in order, fromMarker then toMarker. Swapped arguments at a
            // call site would not be caught here.
            int returnValue = this.ocx.PrintContent(fromMarker, toMarker);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.PrintContentFile.
         * </SUMMARY>
         */
        public virtual int PrintContentFile(string fileName)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("PrintContentFile", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The file name goes to the control as given, with no path check or normalisation in
            // the wrapper.
            int returnValue = this.ocx.PrintContentFile(fileName);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.QueryContent.
         * </SUMMARY>
         */
        public virtual int QueryContent(string fileName, string fromMarker, string toMarker)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("QueryContent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The argument order is fileName, fromMarker, toMarker, matching the control method.
            // Only the returned int reports the outcome.
            int returnValue = this.ocx.QueryContent(fileName, fromMarker, toMarker);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.ResumePrintContent.
         * </SUMMARY>
         */
        public virtual int ResumePrintContent()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("ResumePrintContent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the control's int result unchanged.
            int returnValue = this.ocx.ResumePrintContent();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.ResumeQueryContent.
         * </SUMMARY>
         */
        public virtual int ResumeQueryContent()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("ResumeQueryContent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the control's int result unchanged.
            int returnValue = this.ocx.ResumeQueryContent();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.RetrieveCurrentMarker.
         * </SUMMARY>
         */
        public virtual int RetrieveCurrentMarker(int markerType, out string pMarker)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("RetrieveCurrentMarker", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // pMarker is assigned by the control call and handed back to the caller. When the ocx
            // check throws, the method ends before any value is produced.
            int returnValue = this.ocx.RetrieveCurrentMarker(markerType, out pMarker);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.RetrieveMarker.
         * </SUMMARY>
         */
        public virtual int RetrieveMarker(int markerType, int sessionNumber, int documentNumber, out string pMarker)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("RetrieveMarker", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The three ints are forwarded in the order markerType, sessionNumber, documentNumber.
            // The marker comes back through pMarker, separate from the returned result code.
            int returnValue = this.ocx.RetrieveMarker(markerType, sessionNumber, documentNumber, out pMarker);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.RetrieveMarkerByDateTime.
         * </SUMMARY>
         */
        public virtual int RetrieveMarkerByDateTime(int markerType, string dateTime, string markerNumber, out string pMarker)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("RetrieveMarkerByDateTime", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // dateTime and markerNumber are plain strings here; the wrapper neither parses nor
            // formats them before forwarding.
            int returnValue = this.ocx.RetrieveMarkerByDateTime(markerType, dateTime, markerNumber, out pMarker);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.RetrieveMarkersDateTime.
         * </SUMMARY>
         */
        public virtual int RetrieveMarkersDateTime(string marker, out string pDateTime)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("RetrieveMarkersDateTime", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The date and time come back as a string in pDateTime, with no conversion to DateTime
            // by the wrapper.
            int returnValue = this.ocx.RetrieveMarkersDateTime(marker, out pDateTime);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.SuspendPrintContent.
         * </SUMMARY>
         */
        public virtual int SuspendPrintContent()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("SuspendPrintContent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the control's int result unchanged.
            int returnValue = this.ocx.SuspendPrintContent();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.CheckHealth.
         * </SUMMARY>
         */
        public virtual int CheckHealth(int level)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("CheckHealth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // level is forwarded unchanged; the text produced can be read through CheckHealthText.
            int returnValue = this.ocx.CheckHealth(level);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.ClaimDevice.
         * </SUMMARY>
         */
        public virtual int ClaimDevice(int timeout)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("ClaimDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // timeout is forwarded unchanged. The wrapper itself never waits, so any blocking
            // happens inside the control call on the caller's thread.
            int returnValue = this.ocx.ClaimDevice(timeout);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.ClearInput.
         * </SUMMARY>
         */
        public virtual int ClearInput()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("ClearInput", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the control's int result unchanged.
            int returnValue = this.ocx.ClearInput();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.ClearOutput.
         * </SUMMARY>
         */
        public virtual int ClearOutput()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("ClearOutput", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the control's int result unchanged.
            int returnValue = this.ocx.ClearOutput();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.Close.
         * </SUMMARY>
         */
        public virtual int Close()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("Close", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Forwards to the control only. It does not detach the sink, clear ocx or remove
            // subscribers, so ocx stays set and later calls still reach the control.
            int returnValue = this.ocx.Close();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.DirectIO.
         * </SUMMARY>
         */
        public virtual int DirectIO(int command, ref int pData, ref string pString)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("DirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // pData and pString are passed by reference, so values the control writes back appear
            // in the caller's variables after the call returns.
            int returnValue = this.ocx.DirectIO(command, ref pData, ref pString);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.Open.
         * </SUMMARY>
         */
        public virtual int Open(string deviceName)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // deviceName is forwarded unchanged. This differs from AxHost creating the control:
            // ocx must already be attached, or the check above throws first.
            int returnValue = this.ocx.Open(deviceName);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.ReleaseDevice.
         * </SUMMARY>
         */
        public virtual int ReleaseDevice()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("ReleaseDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns the control's int result unchanged.
            int returnValue = this.ocx.ReleaseDevice();
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.ResetStatistics.
         * </SUMMARY>
         */
        public virtual int ResetStatistics(string statisticsBuffer)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("ResetStatistics", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The statistics buffer string is forwarded as given.
            int returnValue = this.ocx.ResetStatistics(statisticsBuffer);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.RetrieveStatistics.
         * </SUMMARY>
         */
        public virtual int RetrieveStatistics(ref string pStatisticsBuffer)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("RetrieveStatistics", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The buffer is passed by ref, so the caller's string is sent in and then replaced by
            // whatever the control writes back.
            int returnValue = this.ocx.RetrieveStatistics(ref pStatisticsBuffer);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.UpdateStatistics.
         * </SUMMARY>
         */
        public virtual int UpdateStatistics(string statisticsBuffer)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("UpdateStatistics", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The statistics buffer string is forwarded as given.
            int returnValue = this.ocx.UpdateStatistics(statisticsBuffer);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.CompareFirmwareVersion.
         * </SUMMARY>
         */
        public virtual int CompareFirmwareVersion(string firmwareFileName, out int pResult)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("CompareFirmwareVersion", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The comparison outcome arrives through pResult, apart from the returned int, so
            // callers need to read both.
            int returnValue = this.ocx.CompareFirmwareVersion(firmwareFileName, out pResult);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.UpdateFirmware.
         * </SUMMARY>
         */
        public virtual int UpdateFirmware(string firmwareFileName)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("UpdateFirmware", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The file name is forwarded unchanged, and the returned int is the only outcome
            // reported here.
            int returnValue = this.ocx.UpdateFirmware(firmwareFileName);
            return returnValue;
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.SOData.
         * </SUMMARY>
         */
        public virtual void SOData(int status)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("SOData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Returns nothing. The only failures seen at this level are the state exception above
            // or an exception from the call itself.
            this.ocx.SOData(status);
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.SODirectIO.
         * </SUMMARY>
         */
        public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("SODirectIO", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Both ref arguments are shared with the caller, so changes made by the control are
            // visible after return.
            this.ocx.SODirectIO(eventNumber, ref pData, ref pString);
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.SOError.
         * </SUMMARY>
         */
        public virtual void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("SOError", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // pErrorResponse is ref, so its value after the call is whatever the control leaves in
            // it, read back from the caller's own variable.
            this.ocx.SOError(resultCode, resultCodeExtended, errorLocus, ref pErrorResponse);
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.SOOutputComplete.
         * </SUMMARY>
         */
        public virtual void SOOutputComplete(int outputID)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("SOOutputComplete", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Void call; outputID is forwarded unchanged.
            this.ocx.SOOutputComplete(outputID);
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.SOStatusUpdate.
         * </SUMMARY>
         */
        public virtual void SOStatusUpdate(int data)
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("SOStatusUpdate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Void call; data is forwarded unchanged.
            this.ocx.SOStatusUpdate(data);
        }

        /**
         * <SUMMARY>
         * Wrapper method for OposElectronicJournal.SOProcessID.
         * </SUMMARY>
         */
        public virtual int SOProcessID()
        {
            if ((this.ocx == null)) 
            {
                throw new AxHost.InvalidActiveXStateException("SOProcessID", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The only SO member that returns a value, and it is handed back unchanged.
            int returnValue = this.ocx.SOProcessID();
            return returnValue;
        }

        /// <summary>
        /// Called by AxHost to set up event delivery. It builds the sink around this wrapper and
        /// registers it on the control's connection point. It reads ocx, so it depends on
        /// AttachInterfaces having run first. Any exception is swallowed, which leaves calls
        /// working but no events delivered.
        /// </summary>
        protected override void CreateSink()
        {
            try 
            {
                // Created first so the cookie below has a sink to register. A new sink replaces
                // the field each time CreateSink runs.
                this.eventMulticaster = new AxOPOSElectronicJournalEventMulticaster(this);
                // ConnectionPointCookie locates the connection point for the given event interface
                // on the control and registers the sink. The cookie is kept for DetachSink.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(OposElectronicJournal_CCO._IOPOSElectronicJournalEvents));
            }
            catch (Exception) 
            {
            }
        }

        /// <summary>
        /// Disconnects the sink so the control stops calling it. Exceptions are swallowed, so
        /// detaching completes quietly even when cookie is null after a failed CreateSink.
        /// </summary>
        protected override void DetachSink()
        {
            try 
            {
                // Disconnect uses the cookie saved by CreateSink. If several CreateSink calls
                // succeeded, only the most recent cookie is held here.
                this.cookie.Disconnect();
            }
            catch (Exception) 
            {
            }
        }

        /// <summary>
        /// Called by AxHost once the control exists. GetOcx returns the underlying COM object, and
        /// the cast binds it to the typed interface. If the cast fails, the exception is swallowed
        /// and ocx stays null, after which every member throws InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try 
            {
                // This is the only assignment to ocx in the class, so every forwarding member
                // depends on it succeeding.
                this.ocx = ((OposElectronicJournal_CCO.IOPOSElectronicJournal)(this.GetOcx()));
            }
            catch (Exception) 
            {
            }
        }

        /// <summary>
        /// Internal, so it can be reached from other types in the assembly but not from outside.
        /// With no subscribers it does nothing. Handlers run synchronously on the calling thread in
        /// subscription order, and an exception from one stops the rest.
        /// </summary>
        internal void RaiseOnDataEvent(object sender, _IOPOSElectronicJournalEvents_DataEventEvent e)
        {
            if ((this.onDataEvent != null)) 
            {
                // sender and e are passed to the handlers exactly as received, without
                // substitution.
                this.onDataEvent(sender, e);
            }
        }

        /// <summary>
        /// Same dispatch pattern as RaiseOnDataEvent, for onDirectIOEvent.
        /// </summary>
        internal void RaiseOnDirectIOEvent(object sender, _IOPOSElectronicJournalEvents_DirectIOEventEvent e)
        {
            if ((this.onDirectIOEvent != null)) 
            {
                // Handlers get the same event object, so a change one handler makes to it is
                // visible to the ones after it.
                this.onDirectIOEvent(sender, e);
            }
        }

        /// <summary>
        /// Same dispatch pattern, for onErrorEvent; with no subscribers it does nothing.
        /// </summary>
        internal void RaiseOnErrorEvent(object sender, _IOPOSElectronicJournalEvents_ErrorEventEvent e)
        {
            if ((this.onErrorEvent != null)) 
            {
                // Handlers run in the order they were added, all on the calling thread.
                this.onErrorEvent(sender, e);
            }
        }

        /// <summary>
        /// Same dispatch pattern, for onOutputCompleteEvent.
        /// </summary>
        internal void RaiseOnOutputCompleteEvent(object sender, _IOPOSElectronicJournalEvents_OutputCompleteEventEvent e)
        {
            if ((this.onOutputCompleteEvent != null)) 
            {
                // sender and e are passed through exactly as received.
                this.onOutputCompleteEvent(sender, e);
            }
        }

        /// <summary>
        /// Same dispatch pattern, for onStatusUpdateEvent; with no subscribers it does nothing.
        /// </summary>
        internal void RaiseOnStatusUpdateEvent(object sender, _IOPOSElectronicJournalEvents_StatusUpdateEventEvent e)
        {
            if ((this.onStatusUpdateEvent != null)) 
            {
                // An exception thrown by a handler propagates out of this method to its caller.
                this.onStatusUpdateEvent(sender, e);
            }
        }
    }
}
