/*
 * Carries the fiscal printer's four events from the control to .NET handlers. The multicaster
 * implements the control's event interface and packs each call's arguments into one of the
 * event-data classes. It raises that object on the owning wrapper and, for events with ref
 * parameters, copies the fields back afterwards. The event-data classes use public fields rather
 * than properties, so handlers can assign to them directly.
 */
namespace AxOposFiscalPrinter_CCO
{
    /// <summary>
    /// Event data and handlers of AxOPOSFiscalPrinter. Each field carries the value the control
    /// passed; a handler may change a ref value, and the multicaster hands it back to the control.
    /// </summary>
    public delegate void _IOPOSFiscalPrinterEvents_DirectIOEventEventHandler(object sender, _IOPOSFiscalPrinterEvents_DirectIOEventEvent e);

    public class _IOPOSFiscalPrinterEvents_DirectIOEventEvent
    {
        public int eventNumber;

        public int pData;

        public string pString;

        public _IOPOSFiscalPrinterEvents_DirectIOEventEvent(int eventNumber, int pData, string pString)
        {
            this.eventNumber = eventNumber;
            this.pData = pData;
            this.pString = pString;
        }
    }

    public delegate void _IOPOSFiscalPrinterEvents_ErrorEventEventHandler(object sender, _IOPOSFiscalPrinterEvents_ErrorEventEvent e);

    public class _IOPOSFiscalPrinterEvents_ErrorEventEvent
    {
        public int resultCode;

        public int resultCodeExtended;

        public int errorLocus;

        public int pErrorResponse;

        public _IOPOSFiscalPrinterEvents_ErrorEventEvent(int resultCode, int resultCodeExtended, int errorLocus, int pErrorResponse)
        {
            this.resultCode = resultCode;
            this.resultCodeExtended = resultCodeExtended;
            this.errorLocus = errorLocus;
            this.pErrorResponse = pErrorResponse;
        }
    }

    public delegate void _IOPOSFiscalPrinterEvents_OutputCompleteEventEventHandler(object sender, _IOPOSFiscalPrinterEvents_OutputCompleteEventEvent e);

    public class _IOPOSFiscalPrinterEvents_OutputCompleteEventEvent
    {
        public int outputID;

        public _IOPOSFiscalPrinterEvents_OutputCompleteEventEvent(int outputID)
        {
            this.outputID = outputID;
        }
    }

    public delegate void _IOPOSFiscalPrinterEvents_StatusUpdateEventEventHandler(object sender, _IOPOSFiscalPrinterEvents_StatusUpdateEventEvent e);

    public class _IOPOSFiscalPrinterEvents_StatusUpdateEventEvent
    {
        public int data;

        public _IOPOSFiscalPrinterEvents_StatusUpdateEventEvent(int data)
        {
            this.data = data;
        }
    }

    /// <summary>
    /// The sink that CreateSink connects to the control's _IOPOSFiscalPrinterEvents. Each
    /// event is raised through the wrapper's RaiseOn... method, and ref values come back from the
    /// event data.
    /// </summary>
    public class AxOPOSFiscalPrinterEventMulticaster : OposFiscalPrinter_CCO._IOPOSFiscalPrinterEvents
    {
        /// <summary>
        /// The wrapper on which every event is raised. It is also passed as sender, so handlers see
        /// the wrapper and never the multicaster.
        /// </summary>
        private AxOPOSFiscalPrinter parent;

        public AxOPOSFiscalPrinterEventMulticaster(AxOPOSFiscalPrinter parent)
        {
            this.parent = parent;
        }

        public virtual void DirectIOEvent(int eventNumber, ref int pData, ref string pString)
        {
            _IOPOSFiscalPrinterEvents_DirectIOEventEvent directioeventEvent = new _IOPOSFiscalPrinterEvents_DirectIOEventEvent(eventNumber, pData, pString);
            // The event object is built before raising and read after it, so handlers must change
            // its fields rather than replace the object. The example's handler does e.pData++,
            // which turns a pData of 5 into 6, and the next step writes that 6 back to the
            // control.
            this.parent.RaiseOnDirectIOEvent(this.parent, directioeventEvent);
            pData = directioeventEvent.pData;
            pString = directioeventEvent.pString;
        }

        public virtual void ErrorEvent(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse)
        {
            _IOPOSFiscalPrinterEvents_ErrorEventEvent erroreventEvent = new _IOPOSFiscalPrinterEvents_ErrorEventEvent(resultCode, resultCodeExtended, errorLocus, pErrorResponse);
            this.parent.RaiseOnErrorEvent(this.parent, erroreventEvent);
            // Only pErrorResponse is copied back. resultCode, resultCodeExtended and errorLocus
            // arrive by value, so a handler's changes to those fields stay in the event object.
            pErrorResponse = erroreventEvent.pErrorResponse;
        }

        public virtual void OutputCompleteEvent(int outputID)
        {
            _IOPOSFiscalPrinterEvents_OutputCompleteEventEvent outputcompleteeventEvent = new _IOPOSFiscalPrinterEvents_OutputCompleteEventEvent(outputID);
            // This event has no ref parameters, and neither has StatusUpdateEvent, so nothing is
            // copied back after raising.
            this.parent.RaiseOnOutputCompleteEvent(this.parent, outputcompleteeventEvent);
        }

        public virtual void StatusUpdateEvent(int data)
        {
            _IOPOSFiscalPrinterEvents_StatusUpdateEventEvent statusupdateeventEvent = new _IOPOSFiscalPrinterEvents_StatusUpdateEventEvent(data);
            this.parent.RaiseOnStatusUpdateEvent(this.parent, statusupdateeventEvent);
        }
    }
}
