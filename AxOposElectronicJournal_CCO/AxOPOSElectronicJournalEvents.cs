/*
 * Relays the electronic journal control's COM events to .NET handlers. For each event the
 * multicaster packs the arguments into a new data object and passes it to its parent's RaiseOn...
 * method. DirectIOEvent and ErrorEvent then copy fields from that object back into their ref
 * arguments. The other three events take only values, so nothing a handler does reaches the
 * control. Each call builds a new data object, so nothing carries over from one event to the next.
 */
namespace AxOposElectronicJournal_CCO
{
    /// <summary>
    /// Event data and handlers of AxOPOSElectronicJournal. Each field carries the value the control
    /// passed; a handler may change a ref value, and the multicaster hands it back to the control.
    /// </summary>
    public delegate void _IOPOSElectronicJournalEvents_DataEventEventHandler(object sender, _IOPOSElectronicJournalEvents_DataEventEvent e);

    public class _IOPOSElectronicJournalEvents_DataEventEvent
    {
        public int status;

        public _IOPOSElectronicJournalEvents_DataEventEvent(int status)
        {
            this.status = status;
        }
    }

    public delegate void _IOPOSElectronicJournalEvents_DirectIOEventEventHandler(object sender, _IOPOSElectronicJournalEvents_DirectIOEventEvent e);

    public class _IOPOSElectronicJournalEvents_DirectIOEventEvent
    {
        public int eventNumber;

        public int pData;

        /// <summary>
        /// The string is stored without a null check, so a null passed by the control reaches
        /// handlers as null.
        /// </summary>
        public string pString;

        public _IOPOSElectronicJournalEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public delegate void _IOPOSElectronicJournalEvents_ErrorEventEventHandler(object sender, _IOPOSElectronicJournalEvents_ErrorEventEvent e);

    public class _IOPOSElectronicJournalEvents_ErrorEventEvent
    {
        public int resultCode;

        public int resultCodeExtended;

        public int errorLocus;

        public int pErrorResponse;

        public _IOPOSElectronicJournalEvents_ErrorEventEvent(int resultCode, int resultCodeExtended, int errorLocus, int pErrorResponse)
        {
            this.resultCode = resultCode;
            this.resultCodeExtended = resultCodeExtended;
            this.errorLocus = errorLocus;
            this.pErrorResponse = pErrorResponse;
        }
    }

    public delegate void _IOPOSElectronicJournalEvents_OutputCompleteEventEventHandler(object sender, _IOPOSElectronicJournalEvents_OutputCompleteEventEvent e);

    public class _IOPOSElectronicJournalEvents_OutputCompleteEventEvent
    {
        public int outputID;

        public _IOPOSElectronicJournalEvents_OutputCompleteEventEvent(int outputID)
        {
            this.outputID = outputID;
        }
    }

    public delegate void _IOPOSElectronicJournalEvents_StatusUpdateEventEventHandler(object sender, _IOPOSElectronicJournalEvents_StatusUpdateEventEvent e);

    public class _IOPOSElectronicJournalEvents_StatusUpdateEventEvent
    {
        public int data;

        public _IOPOSElectronicJournalEvents_StatusUpdateEventEvent(int data)
        {
            this.data = data;
        }
    }

    /// <summary>
    /// The sink that CreateSink connects to the control's _IOPOSElectronicJournalEvents. Each
    /// event is raised through the wrapper's RaiseOn... method, and ref values come back from the
    /// event data.
    /// </summary>
    public class AxOPOSElectronicJournalEventMulticaster : OposElectronicJournal_CCO._IOPOSElectronicJournalEvents
    {
        /// <summary>
        /// This is set once by the constructor and used by every event method as both target and
        /// sender. A null parent makes each event throw NullReferenceException.
        /// </summary>
        private AxOPOSElectronicJournal parent;

        public AxOPOSElectronicJournalEventMulticaster(AxOPOSElectronicJournal parent)
        {
            this.parent = parent;
        }

        public virtual void DataEvent(int status)
        {
            _IOPOSElectronicJournalEvents_DataEventEvent dataeventEvent = new _IOPOSElectronicJournalEvents_DataEventEvent(status);
            // The parent, not the multicaster, is passed as sender, so handlers see the wrapper
            // they subscribed to.
            this.parent.RaiseOnDataEvent(this.parent, dataeventEvent);
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            // The fields start as copies of the incoming ref values. If no handler touches them,
            // the control gets its own values back; for example, pData 5 in returns 5.
            _IOPOSElectronicJournalEvents_DirectIOEventEvent directioeventEvent = new _IOPOSElectronicJournalEvents_DirectIOEventEvent(eventNumber, pData, pString);
            this.parent.RaiseOnDirectIOEvent(this.parent, directioeventEvent);
            // These copies must follow the raise call. Placed before it, they would send back the
            // original values and lose any handler's changes.
            pData = directioeventEvent.pData;
            pString = directioeventEvent.pString;
        }

        public virtual void ErrorEvent(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse)
        {
            _IOPOSElectronicJournalEvents_ErrorEventEvent erroreventEvent = new _IOPOSElectronicJournalEvents_ErrorEventEvent(resultCode, resultCodeExtended, errorLocus, pErrorResponse);
            this.parent.RaiseOnErrorEvent(this.parent, erroreventEvent);
            // pErrorResponse is the only value returned here. The other three arguments were taken
            // by value, so changes to those fields are dropped.
            pErrorResponse = erroreventEvent.pErrorResponse;
        }

        public virtual void OutputCompleteEvent(int outputID)
        {
            _IOPOSElectronicJournalEvents_OutputCompleteEventEvent outputcompleteeventEvent = new _IOPOSElectronicJournalEvents_OutputCompleteEventEvent(outputID);
            // outputID has no ref counterpart, so changing the event data's field affects only
            // later handlers, never the control.
            this.parent.RaiseOnOutputCompleteEvent(this.parent, outputcompleteeventEvent);
        }

        public virtual void StatusUpdateEvent(int data)
        {
            _IOPOSElectronicJournalEvents_StatusUpdateEventEvent statusupdateeventEvent = new _IOPOSElectronicJournalEvents_StatusUpdateEventEvent(data);
            this.parent.RaiseOnStatusUpdateEvent(this.parent, statusupdateeventEvent);
        }
    }
}
