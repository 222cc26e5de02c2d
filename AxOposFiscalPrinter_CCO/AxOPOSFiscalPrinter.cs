/*
 * Hosts the fiscal printer ActiveX control, named by the CLSID given to the base constructor,
 * inside a Windows Forms AxHost so a form can place it and call it through typed .NET members.
 * When AxHost has created the control it calls AttachInterfaces, which casts the object from
 * GetOcx to the typed interface and stores it in ocx. Every public property and method then
 * forwards to that reference, but first throws InvalidActiveXStateException while the reference is
 * still null. CreateSink connects a sink object to the control's event connection point and keeps
 * the cookie that DetachSink later disconnects. The four public events are raised only through the
 * internal RaiseOn methods at the end of the class. Integer results from the control come back
 * unchanged, with no checking or translation by this wrapper.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace AxOposFiscalPrinter_CCO
{
	/// <summary>
	/// The CLSID in ClsidAttribute and the string handed to the base constructor must name the same
	/// COM class, because the constructor string is what AxHost creates the control from.
	/// DesignTimeVisible(true) lets the Windows Forms designer offer this host as a control that
	/// can be placed on a form.
	/// </summary>
	[System.ComponentModel.DesignTimeVisible(true)]
	[System.Windows.Forms.AxHost.ClsidAttribute("{ccb90072-b81e-11d2-ab74-0040054c3719}")]
	public class AxOPOSFiscalPrinter:System.Windows.Forms.AxHost
	{
		
		/// <summary>
		/// This is the typed COM interface of the hosted fiscal printer control, set only in
		/// AttachInterfaces. Each member of this class tests it for null first.
		/// </summary>
		private OposFiscalPrinter_CCO.IOPOSFiscalPrinter ocx = null;
		
		/// <summary>
		/// Sink object for the control's events, built in CreateSink with a reference back to this
		/// host. It stays null until CreateSink runs. If only the cookie step there fails, it is
		/// left assigned but not connected.
		/// </summary>
		private AxOPOSFiscalPrinterEventMulticaster eventMulticaster = null;
		
		/// <summary>
		/// Keeps the connection-point subscription made in CreateSink so that DetachSink can undo
		/// it. It is null until that constructor call succeeds and is not reset after Disconnect,
		/// so a non-null value does not show that events are still connected.
		/// </summary>
		private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
		
		/// <summary>
		/// Hands the CLSID string to AxHost, which creates the COM object from it later in its own
		/// startup sequence. Nothing else is set here, so ocx and both sink fields start out null,
		/// and every public member throws until AxHost has called AttachInterfaces.
		/// </summary>
		public AxOPOSFiscalPrinter():base("ccb90072-b81e-11d2-ab74-0040054c3719")
		{
		}
		/// <summary>
		/// Hidden serialization keeps the designer from reading this property or writing it into
		/// generated form code. That matters because the getter throws while ocx is null, which is
		/// the case whenever the control has not been attached. Every property in this class
		/// carries the same setting.
		/// </summary>
		[System.Runtime.InteropServices.DispId(49)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int OpenResult
		{
			get
			{
				// The exception carries the property name and PropertyGet, so a failure shows
				// which member was read before the control was attached instead of surfacing as a
				// bare NullReferenceException.
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenResult", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.OpenResult;
			}
			
		}
		/// <summary>
		/// Read-write pass-through. Neither accessor stores a copy, so reading after a set returns
		/// what the control now reports, which can differ from the value written if the control
		/// adjusts or refuses it.
		/// </summary>
		[System.Runtime.InteropServices.DispId(11)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int BinaryConversion
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BinaryConversion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.BinaryConversion;
			}
			
			set
			{
				// Setters report PropertySet as the invoke kind, so the exception tells a write
				// apart from a read of the same property.
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BinaryConversion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				// The value goes to the control with no range check. Any refusal comes out of the
				// control call and reaches the caller, since nothing in this class catches it.
				ocx.BinaryConversion = value;
			}
			
		}
		/// <summary>
		/// The only Cap-prefixed property typed int rather than bool. Like every other Cap-prefixed
		/// property in this class, it has no setter.
		/// </summary>
		[System.Runtime.InteropServices.DispId(12)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int CapPowerReporting
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPowerReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapPowerReporting;
			}
			
		}
		/// <summary>
		/// Returns the control's string exactly as received. The wrapper does not trim it, format
		/// it or substitute anything for an empty result.
		/// </summary>
		[System.Runtime.InteropServices.DispId(13)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string CheckHealthText
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealthText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CheckHealthText;
			}
			
		}
		/// <summary>
		/// No setter is exposed, so this wrapper gives no direct way to change the value. It
		/// reflects whatever the control reports at the moment of the read.
		/// </summary>
		[System.Runtime.InteropServices.DispId(14)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool Claimed
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Claimed", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Claimed;
			}
			
		}
		/// <summary>
		/// Both get and set cross into the control on every access. Because nothing is cached here,
		/// a read right after a set makes a second call and returns the control's answer, not the
		/// value just assigned.
		/// </summary>
		[System.Runtime.InteropServices.DispId(17)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool DeviceEnabled
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DeviceEnabled;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceEnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DeviceEnabled = value;
			}
			
		}
		/// <summary>
		/// Forwarded to the control's own property. This class neither checks nor reacts to the
		/// value, and the RaiseOn methods below fire their events without reading it, so any
		/// holding back of events has to happen inside the control.
		/// </summary>
		[System.Runtime.InteropServices.DispId(18)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool FreezeEvents
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FreezeEvents;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FreezeEvents", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FreezeEvents = value;
			}
			
		}
		/// <summary>
		/// Read-only int from the control. The wrapper does not link it to the print methods, which
		/// return their own int status separately.
		/// </summary>
		[System.Runtime.InteropServices.DispId(19)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int OutputID
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OutputID", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.OutputID;
			}
			
		}
		/// <summary>
		/// PowerNotify is writable and PowerState, next, is read-only. The wrapper passes the
		/// setting through and exposes the state, with no link between the two in this class.
		/// </summary>
		[System.Runtime.InteropServices.DispId(20)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int PowerNotify
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PowerNotify;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerNotify", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.PowerNotify = value;
			}
			
		}
		[System.Runtime.InteropServices.DispId(21)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int PowerState
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PowerState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PowerState;
			}
			
		}
		/// <summary>
		/// Together with ResultCodeExtended, this can be read after a method call when its int
		/// return needs more context. The wrapper adds no detail of its own to those returns.
		/// </summary>
		[System.Runtime.InteropServices.DispId(22)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ResultCode
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ResultCode;
			}
			
		}
		[System.Runtime.InteropServices.DispId(23)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ResultCodeExtended
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResultCodeExtended", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ResultCodeExtended;
			}
			
		}
		/// <summary>
		/// Reads the interface member State but publishes it as CtlState, so a search of this class
		/// for a State property will not find it. The exception is also built with the name
		/// CtlState.
		/// </summary>
		[System.Runtime.InteropServices.DispId(24)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int CtlState
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.State;
			}
			
		}
		/// <summary>
		/// This property and the next three (ControlObjectVersion, ServiceObjectDescription,
		/// ServiceObjectVersion) are plain reads with no parsing. The two version values arrive as
		/// raw ints and are not split into parts here.
		/// </summary>
		[System.Runtime.InteropServices.DispId(25)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string ControlObjectDescription
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ControlObjectDescription;
			}
			
		}
		[System.Runtime.InteropServices.DispId(26)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ControlObjectVersion
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ControlObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ControlObjectVersion;
			}
			
		}
		[System.Runtime.InteropServices.DispId(27)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string ServiceObjectDescription
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ServiceObjectDescription;
			}
			
		}
		[System.Runtime.InteropServices.DispId(28)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ServiceObjectVersion
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ServiceObjectVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ServiceObjectVersion;
			}
			
		}
		/// <summary>
		/// DeviceDescription and DeviceName are read-only here. The name used to open a device is
		/// passed as the argument of Open and is not stored by this wrapper.
		/// </summary>
		[System.Runtime.InteropServices.DispId(29)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string DeviceDescription
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DeviceDescription;
			}
			
		}
		[System.Runtime.InteropServices.DispId(30)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string DeviceName
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DeviceName;
			}
			
		}
		/// <summary>
		/// Nothing in the wrapper uses this value. Decimal amounts given to PrintRecCash,
		/// PrintRecItem and the other print methods are forwarded without rounding or scaling to
		/// this many places.
		/// </summary>
		[System.Runtime.InteropServices.DispId(50)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int AmountDecimalPlaces
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AmountDecimalPlaces", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.AmountDecimalPlaces;
			}
			
		}
		/// <summary>
		/// Changing this does not change how the wrapper works. Every method still returns the
		/// control's int directly, and anything reported later reaches callers only through the
		/// events wired up in CreateSink.
		/// </summary>
		[System.Runtime.InteropServices.DispId(51)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool AsyncMode
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AsyncMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.AsyncMode;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AsyncMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.AsyncMode = value;
			}
			
		}
		/// <summary>
		/// Capability flags such as this one are fetched from the control on every read. No value
		/// is cached, so code that tests a flag repeatedly makes a COM call each time.
		/// </summary>
		[System.Runtime.InteropServices.DispId(52)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapAdditionalLines
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapAdditionalLines", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapAdditionalLines;
			}
			
		}
		/// <summary>
		/// Read-only. The wrapper does not check this flag before forwarding PrintRecItemAdjustment
		/// or the other adjustment methods, so whether such a call succeeds on a given device is
		/// decided by the control.
		/// </summary>
		[System.Runtime.InteropServices.DispId(53)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapAmountAdjustment
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapAmountAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapAmountAdjustment;
			}
			
		}
		[System.Runtime.InteropServices.DispId(54)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapAmountNotPaid
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapAmountNotPaid", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapAmountNotPaid;
			}
			
		}
		/// <summary>
		/// The read-write CheckTotal property further down is not gated on this flag. Both are
		/// independent pass-throughs.
		/// </summary>
		[System.Runtime.InteropServices.DispId(55)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapCheckTotal
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapCheckTotal", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapCheckTotal;
			}
			
		}
		[System.Runtime.InteropServices.DispId(56)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapCoverSensor
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapCoverSensor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapCoverSensor;
			}
			
		}
		/// <summary>
		/// The doubleWidth arguments of SetHeaderLine and SetTrailerLine are forwarded whether this
		/// reports true or false.
		/// </summary>
		[System.Runtime.InteropServices.DispId(57)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapDoubleWidth
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDoubleWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapDoubleWidth;
			}
			
		}
		/// <summary>
		/// The DuplicateReceipt property and the PrintDuplicateReceipt method below are forwarded
		/// without reading this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(58)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapDuplicateReceipt
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapDuplicateReceipt", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapDuplicateReceipt;
			}
			
		}
		[System.Runtime.InteropServices.DispId(59)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapFixedOutput
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapFixedOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapFixedOutput;
			}
			
		}
		/// <summary>
		/// This flag and CapSetVatTable are separate reads. SetVatValue and SetVatTable forward
		/// their calls without checking either one.
		/// </summary>
		[System.Runtime.InteropServices.DispId(60)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapHasVatTable
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapHasVatTable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapHasVatTable;
			}
			
		}
		[System.Runtime.InteropServices.DispId(61)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapIndependentHeader
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapIndependentHeader", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapIndependentHeader;
			}
			
		}
		/// <summary>
		/// BeginItemList and EndItemList forward to the control without consulting this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(62)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapItemList
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapItemList", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapItemList;
			}
			
		}
		[System.Runtime.InteropServices.DispId(63)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapJrnEmptySensor
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapJrnEmptySensor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapJrnEmptySensor;
			}
			
		}
		[System.Runtime.InteropServices.DispId(64)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapJrnNearEndSensor
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapJrnNearEndSensor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapJrnNearEndSensor;
			}
			
		}
		[System.Runtime.InteropServices.DispId(65)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapJrnPresent
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapJrnPresent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapJrnPresent;
			}
			
		}
		/// <summary>
		/// BeginNonFiscal and EndNonFiscal forward without reading this flag, so any mode rule is
		/// enforced by the control alone.
		/// </summary>
		[System.Runtime.InteropServices.DispId(66)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapNonFiscalMode
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapNonFiscalMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapNonFiscalMode;
			}
			
		}
		[System.Runtime.InteropServices.DispId(67)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapOrderAdjustmentFirst
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapOrderAdjustmentFirst", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapOrderAdjustmentFirst;
			}
			
		}
		[System.Runtime.InteropServices.DispId(68)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapPercentAdjustment
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPercentAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapPercentAdjustment;
			}
			
		}
		[System.Runtime.InteropServices.DispId(69)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapPositiveAdjustment
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPositiveAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapPositiveAdjustment;
			}
			
		}
		/// <summary>
		/// PrintPowerLossReport is forwarded regardless of this value.
		/// </summary>
		[System.Runtime.InteropServices.DispId(70)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapPowerLossReport
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPowerLossReport", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapPowerLossReport;
			}
			
		}
		/// <summary>
		/// The PredefinedPaymentLines string property further down is read on its own. The wrapper
		/// does not split it into separate entries.
		/// </summary>
		[System.Runtime.InteropServices.DispId(71)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapPredefinedPaymentLines
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPredefinedPaymentLines", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapPredefinedPaymentLines;
			}
			
		}
		[System.Runtime.InteropServices.DispId(72)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapReceiptNotPaid
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapReceiptNotPaid", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapReceiptNotPaid;
			}
			
		}
		[System.Runtime.InteropServices.DispId(73)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapRecEmptySensor
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapRecEmptySensor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapRecEmptySensor;
			}
			
		}
		[System.Runtime.InteropServices.DispId(74)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapRecNearEndSensor
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapRecNearEndSensor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapRecNearEndSensor;
			}
			
		}
		[System.Runtime.InteropServices.DispId(75)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapRecPresent
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapRecPresent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapRecPresent;
			}
			
		}
		/// <summary>
		/// The RemainingFiscalMemory getter does not test this flag before reading.
		/// </summary>
		[System.Runtime.InteropServices.DispId(76)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapRemainingFiscalMemory
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapRemainingFiscalMemory", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapRemainingFiscalMemory;
			}
			
		}
		[System.Runtime.InteropServices.DispId(77)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapReservedWord
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapReservedWord", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapReservedWord;
			}
			
		}
		/// <summary>
		/// SetHeaderLine forwards its line number and text without reading this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(78)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSetHeader
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSetHeader", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSetHeader;
			}
			
		}
		/// <summary>
		/// SetPOSID passes posID and cashierID as given, without reading this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(79)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSetPOSID
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSetPOSID", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSetPOSID;
			}
			
		}
		/// <summary>
		/// SetStoreFiscalID does not read this flag before calling the control.
		/// </summary>
		[System.Runtime.InteropServices.DispId(80)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSetStoreFiscalID
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSetStoreFiscalID", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSetStoreFiscalID;
			}
			
		}
		[System.Runtime.InteropServices.DispId(81)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSetTrailer
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSetTrailer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSetTrailer;
			}
			
		}
		[System.Runtime.InteropServices.DispId(82)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSetVatTable
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSetVatTable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSetVatTable;
			}
			
		}
		/// <summary>
		/// This slip flag and the next five are independent reads. BeginInsertion, BeginRemoval and
		/// the SlipSelection setter do not consult any of them.
		/// </summary>
		[System.Runtime.InteropServices.DispId(83)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSlpEmptySensor
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSlpEmptySensor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSlpEmptySensor;
			}
			
		}
		[System.Runtime.InteropServices.DispId(84)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSlpFiscalDocument
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSlpFiscalDocument", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSlpFiscalDocument;
			}
			
		}
		[System.Runtime.InteropServices.DispId(85)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSlpFullSlip
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSlpFullSlip", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSlpFullSlip;
			}
			
		}
		[System.Runtime.InteropServices.DispId(86)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSlpNearEndSensor
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSlpNearEndSensor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSlpNearEndSensor;
			}
			
		}
		[System.Runtime.InteropServices.DispId(87)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSlpPresent
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSlpPresent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSlpPresent;
			}
			
		}
		[System.Runtime.InteropServices.DispId(88)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSlpValidation
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSlpValidation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSlpValidation;
			}
			
		}
		[System.Runtime.InteropServices.DispId(89)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSubAmountAdjustment
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSubAmountAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSubAmountAdjustment;
			}
			
		}
		[System.Runtime.InteropServices.DispId(90)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSubPercentAdjustment
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSubPercentAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSubPercentAdjustment;
			}
			
		}
		[System.Runtime.InteropServices.DispId(91)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSubtotal
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSubtotal", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSubtotal;
			}
			
		}
		/// <summary>
		/// BeginTraining, EndTraining and TrainingModeActive are forwarded without reference to
		/// this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(92)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapTrainingMode
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapTrainingMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapTrainingMode;
			}
			
		}
		[System.Runtime.InteropServices.DispId(93)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapValidateJournal
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapValidateJournal", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapValidateJournal;
			}
			
		}
		/// <summary>
		/// PrintXReport is forwarded without reading this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(94)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapXReport
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapXReport", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapXReport;
			}
			
		}
		/// <summary>
		/// Writing sends the bool straight to the control. Whatever the value, this wrapper never
		/// compares the total and payment passed to PrintRecTotal.
		/// </summary>
		[System.Runtime.InteropServices.DispId(95)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CheckTotal
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckTotal", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CheckTotal;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckTotal", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CheckTotal = value;
			}
			
		}
		/// <summary>
		/// Raw int from the control. It is not mapped to a .NET culture or region.
		/// </summary>
		[System.Runtime.InteropServices.DispId(96)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int CountryCode
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CountryCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CountryCode;
			}
			
		}
		[System.Runtime.InteropServices.DispId(97)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CoverOpen
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CoverOpen", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CoverOpen;
			}
			
		}
		/// <summary>
		/// Read fresh on each access. PrintZReport and the other calls do not refresh any stored
		/// copy, because none exists in this class.
		/// </summary>
		[System.Runtime.InteropServices.DispId(98)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool DayOpened
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DayOpened", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DayOpened;
			}
			
		}
		/// <summary>
		/// The wrapper does not cut descriptions to this length before PrintRecItem and similar
		/// calls. Strings longer than this reach the control unchanged.
		/// </summary>
		[System.Runtime.InteropServices.DispId(99)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int DescriptionLength
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DescriptionLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DescriptionLength;
			}
			
		}
		/// <summary>
		/// Read-write pass-through. PrintDuplicateReceipt below is a separate call that does not
		/// read or set this property.
		/// </summary>
		[System.Runtime.InteropServices.DispId(100)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool DuplicateReceipt
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DuplicateReceipt", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DuplicateReceipt;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DuplicateReceipt", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DuplicateReceipt = value;
			}
			
		}
		/// <summary>
		/// ErrorLevel, ErrorOutID, ErrorState, ErrorStation and ErrorString are five separate calls
		/// into the control. Values read one after another are therefore not one snapshot and can
		/// change in between.
		/// </summary>
		[System.Runtime.InteropServices.DispId(101)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ErrorLevel
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ErrorLevel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ErrorLevel;
			}
			
		}
		[System.Runtime.InteropServices.DispId(102)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ErrorOutID
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ErrorOutID", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ErrorOutID;
			}
			
		}
		[System.Runtime.InteropServices.DispId(103)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ErrorState
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ErrorState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ErrorState;
			}
			
		}
		[System.Runtime.InteropServices.DispId(104)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ErrorStation
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ErrorStation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ErrorStation;
			}
			
		}
		[System.Runtime.InteropServices.DispId(105)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string ErrorString
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ErrorString", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ErrorString;
			}
			
		}
		/// <summary>
		/// The bool is written straight to the control. This class takes no action of its own when
		/// the control later raises an event in response.
		/// </summary>
		[System.Runtime.InteropServices.DispId(106)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool FlagWhenIdle
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FlagWhenIdle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FlagWhenIdle;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FlagWhenIdle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FlagWhenIdle = value;
			}
			
		}
		/// <summary>
		/// JrnEmpty and JrnNearEnd are separate reads with no relation enforced here. For example,
		/// both can be read as true in the same moment if the control reports so.
		/// </summary>
		[System.Runtime.InteropServices.DispId(107)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool JrnEmpty
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("JrnEmpty", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.JrnEmpty;
			}
			
		}
		[System.Runtime.InteropServices.DispId(108)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool JrnNearEnd
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("JrnNearEnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.JrnNearEnd;
			}
			
		}
		/// <summary>
		/// PrintRecMessage does not check its message against this length. Longer text reaches the
		/// control unchanged.
		/// </summary>
		[System.Runtime.InteropServices.DispId(109)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int MessageLength
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MessageLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.MessageLength;
			}
			
		}
		/// <summary>
		/// SetHeaderLine forwards lineNumber without comparing it to this count. A number outside
		/// the range is left for the control to handle.
		/// </summary>
		[System.Runtime.InteropServices.DispId(110)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int NumHeaderLines
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NumHeaderLines", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.NumHeaderLines;
			}
			
		}
		/// <summary>
		/// SetTrailerLine likewise passes lineNumber unchecked against this count.
		/// </summary>
		[System.Runtime.InteropServices.DispId(111)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int NumTrailerLines
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NumTrailerLines", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.NumTrailerLines;
			}
			
		}
		/// <summary>
		/// SetVatValue, GetVatEntry and GetTotalizer forward vatID without comparing it to this
		/// count.
		/// </summary>
		[System.Runtime.InteropServices.DispId(112)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int NumVatRates
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("NumVatRates", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.NumVatRates;
			}
			
		}
		/// <summary>
		/// One string exactly as the control returns it. Any separators inside it are left for the
		/// caller to interpret.
		/// </summary>
		[System.Runtime.InteropServices.DispId(113)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string PredefinedPaymentLines
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PredefinedPaymentLines", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PredefinedPaymentLines;
			}
			
		}
		/// <summary>
		/// Raw int status with no mapping to an enum in this class.
		/// </summary>
		[System.Runtime.InteropServices.DispId(114)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int PrinterState
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrinterState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PrinterState;
			}
			
		}
		/// <summary>
		/// The int quantity arguments of PrintRecItem and the related methods are forwarded
		/// unscaled. The wrapper never applies this number of decimal places to them.
		/// </summary>
		[System.Runtime.InteropServices.DispId(115)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int QuantityDecimalPlaces
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("QuantityDecimalPlaces", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.QuantityDecimalPlaces;
			}
			
		}
		/// <summary>
		/// Quantities are not checked against this length before being forwarded.
		/// </summary>
		[System.Runtime.InteropServices.DispId(116)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int QuantityLength
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("QuantityLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.QuantityLength;
			}
			
		}
		/// <summary>
		/// RecEmpty and RecNearEnd are independent reads taken at different moments.
		/// </summary>
		[System.Runtime.InteropServices.DispId(117)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool RecEmpty
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecEmpty", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.RecEmpty;
			}
			
		}
		[System.Runtime.InteropServices.DispId(118)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool RecNearEnd
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecNearEnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.RecNearEnd;
			}
			
		}
		/// <summary>
		/// Int count read directly from the control. The wrapper does not track it between reads.
		/// </summary>
		[System.Runtime.InteropServices.DispId(119)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int RemainingFiscalMemory
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RemainingFiscalMemory", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.RemainingFiscalMemory;
			}
			
		}
		/// <summary>
		/// Read-only text from the control, returned without change.
		/// </summary>
		[System.Runtime.InteropServices.DispId(120)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string ReservedWord
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReservedWord", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ReservedWord;
			}
			
		}
		/// <summary>
		/// The int is written without validation. The slip methods do not read it back in this
		/// class.
		/// </summary>
		[System.Runtime.InteropServices.DispId(121)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int SlipSelection
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SlipSelection", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.SlipSelection;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SlipSelection", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.SlipSelection = value;
			}
			
		}
		/// <summary>
		/// SlpEmpty and SlpNearEnd are separate reads, like their receipt and journal counterparts.
		/// </summary>
		[System.Runtime.InteropServices.DispId(122)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool SlpEmpty
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SlpEmpty", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.SlpEmpty;
			}
			
		}
		[System.Runtime.InteropServices.DispId(123)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool SlpNearEnd
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SlpNearEnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.SlpNearEnd;
			}
			
		}
		/// <summary>
		/// Read-only. BeginTraining and EndTraining are the calls shown that relate to it, and they
		/// return only the control's status, not the new mode.
		/// </summary>
		[System.Runtime.InteropServices.DispId(124)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool TrainingModeActive
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TrainingModeActive", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TrainingModeActive;
			}
			
		}
		/// <summary>
		/// Read-only here. The shown way to request a different currency is SetCurrency, which
		/// passes its int through and returns only a status.
		/// </summary>
		[System.Runtime.InteropServices.DispId(210)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ActualCurrency
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ActualCurrency", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ActualCurrency;
			}
			
		}
		/// <summary>
		/// The string is written through unchanged. No length or line-count check happens in this
		/// class.
		/// </summary>
		[System.Runtime.InteropServices.DispId(211)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string AdditionalHeader
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdditionalHeader", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.AdditionalHeader;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdditionalHeader", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.AdditionalHeader = value;
			}
			
		}
		/// <summary>
		/// Same pass-through pattern as AdditionalHeader: no validation, no stored copy.
		/// </summary>
		[System.Runtime.InteropServices.DispId(212)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string AdditionalTrailer
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdditionalTrailer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.AdditionalTrailer;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdditionalTrailer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.AdditionalTrailer = value;
			}
			
		}
		/// <summary>
		/// This flag and CapAdditionalTrailer below are not consulted by the AdditionalHeader and
		/// AdditionalTrailer setters.
		/// </summary>
		[System.Runtime.InteropServices.DispId(213)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapAdditionalHeader
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapAdditionalHeader", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapAdditionalHeader;
			}
			
		}
		[System.Runtime.InteropServices.DispId(214)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapAdditionalTrailer
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapAdditionalTrailer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapAdditionalTrailer;
			}
			
		}
		/// <summary>
		/// The ChangeDue property below is forwarded without checking this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(215)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapChangeDue
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapChangeDue", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapChangeDue;
			}
			
		}
		[System.Runtime.InteropServices.DispId(216)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapEmptyReceiptIsVoidable
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapEmptyReceiptIsVoidable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapEmptyReceiptIsVoidable;
			}
			
		}
		[System.Runtime.InteropServices.DispId(217)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapFiscalReceiptStation
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapFiscalReceiptStation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapFiscalReceiptStation;
			}
			
		}
		[System.Runtime.InteropServices.DispId(218)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapFiscalReceiptType
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapFiscalReceiptType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapFiscalReceiptType;
			}
			
		}
		/// <summary>
		/// The ContractorId setter forwards its value without reading this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(219)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapMultiContractor
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapMultiContractor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapMultiContractor;
			}
			
		}
		[System.Runtime.InteropServices.DispId(220)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapOnlyVoidLastItem
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapOnlyVoidLastItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapOnlyVoidLastItem;
			}
			
		}
		[System.Runtime.InteropServices.DispId(221)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapPackageAdjustment
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPackageAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapPackageAdjustment;
			}
			
		}
		/// <summary>
		/// The PostLine and PreLine setters forward text whether this reports true or false.
		/// </summary>
		[System.Runtime.InteropServices.DispId(222)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapPostPreLine
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPostPreLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapPostPreLine;
			}
			
		}
		/// <summary>
		/// SetCurrency is forwarded without reading this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(223)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapSetCurrency
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapSetCurrency", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapSetCurrency;
			}
			
		}
		/// <summary>
		/// The TotalizerType setter is not gated on this flag.
		/// </summary>
		[System.Runtime.InteropServices.DispId(224)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapTotalizerType
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapTotalizerType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapTotalizerType;
			}
			
		}
		/// <summary>
		/// Typed as string rather than decimal, unlike the amounts in the print methods. Whatever
		/// text is assigned reaches the control as is, with no number parsing here.
		/// </summary>
		[System.Runtime.InteropServices.DispId(225)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string ChangeDue
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ChangeDue", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ChangeDue;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ChangeDue", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ChangeDue = value;
			}
			
		}
		/// <summary>
		/// Int passed both ways without range checks or a stored copy.
		/// </summary>
		[System.Runtime.InteropServices.DispId(226)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int ContractorId
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ContractorId", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ContractorId;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ContractorId", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ContractorId = value;
			}
			
		}
		/// <summary>
		/// GetDate returns its string without the wrapper applying this setting. Any interpretation
		/// of the date text is left to the caller.
		/// </summary>
		[System.Runtime.InteropServices.DispId(227)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int DateType
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DateType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.DateType;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DateType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.DateType = value;
			}
			
		}
		/// <summary>
		/// This property and FiscalReceiptType and MessageType, which follow, are int settings
		/// written straight through. The methods in this class never read them back.
		/// </summary>
		[System.Runtime.InteropServices.DispId(228)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int FiscalReceiptStation
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FiscalReceiptStation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FiscalReceiptStation;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FiscalReceiptStation", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FiscalReceiptStation = value;
			}
			
		}
		[System.Runtime.InteropServices.DispId(229)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int FiscalReceiptType
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FiscalReceiptType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.FiscalReceiptType;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FiscalReceiptType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FiscalReceiptType = value;
			}
			
		}
		[System.Runtime.InteropServices.DispId(230)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int MessageType
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MessageType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.MessageType;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MessageType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.MessageType = value;
			}
			
		}
		/// <summary>
		/// PostLine and PreLine are plain string pass-throughs. Setting one does not affect the
		/// other within this class.
		/// </summary>
		[System.Runtime.InteropServices.DispId(231)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string PostLine
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PostLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PostLine;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PostLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.PostLine = value;
			}
			
		}
		[System.Runtime.InteropServices.DispId(232)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual string PreLine
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PreLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.PreLine;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PreLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.PreLine = value;
			}
			
		}
		/// <summary>
		/// GetTotalizer forwards its arguments without consulting this setting.
		/// </summary>
		[System.Runtime.InteropServices.DispId(233)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual int TotalizerType
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TotalizerType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.TotalizerType;
			}
			
			set
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TotalizerType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TotalizerType = value;
			}
			
		}
		/// <summary>
		/// Dispatch ids in this class come in separate groups (11 to 30, 39 to 45, 49 to 124, 210
		/// to 234) and do not follow source order. This property sits outside its neighbours'
		/// range.
		/// </summary>
		[System.Runtime.InteropServices.DispId(39)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapStatisticsReporting
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapStatisticsReporting", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapStatisticsReporting;
			}
			
		}
		[System.Runtime.InteropServices.DispId(40)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapUpdateStatistics
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapUpdateStatistics;
			}
			
		}
		[System.Runtime.InteropServices.DispId(44)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapCompareFirmwareVersion
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapCompareFirmwareVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapCompareFirmwareVersion;
			}
			
		}
		[System.Runtime.InteropServices.DispId(45)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapUpdateFirmware
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapUpdateFirmware", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapUpdateFirmware;
			}
			
		}
		[System.Runtime.InteropServices.DispId(234)]
		[DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
		public virtual bool CapPositiveSubtotalAdjustment
		{
			get
			{
				if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CapPositiveSubtotalAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CapPositiveSubtotalAdjustment;
			}
			
		}
		/// <summary>
		/// Methods follow a fixed pattern. Each throws with MethodInvoke as the invoke kind while
		/// ocx is null, makes one forwarded call, and returns the control's int as is, with no
		/// argument checking, retry or exception handling.
		/// </summary>
		public virtual int PrintRecCash(decimal amount)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecCash", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			// rval is never inspected. A failure status comes back exactly like success, so the
			// caller has to test the returned int.
			int rval = ocx.PrintRecCash(amount);
			
			return rval;
		}
		/// <summary>
		/// All eight arguments are forwarded in the same order. Adding, dropping or reordering one
		/// must match the interface signature exactly.
		/// </summary>
		public virtual int PrintRecItemFuel(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName, decimal specialTax, string specialTaxName)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecItemFuel", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecItemFuel(description, price, quantity, vatInfo, unitPrice, unitName, specialTax, specialTaxName);
			
			return rval;
		}
		/// <summary>
		/// Takes four arguments instead of the eight of PrintRecItemFuel. Quantity, unit price and
		/// names are not sent, whatever the earlier call used.
		/// </summary>
		public virtual int PrintRecItemFuelVoid(string description, decimal price, int vatInfo, decimal specialTax)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecItemFuelVoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecItemFuelVoid(description, price, vatInfo, specialTax);
			
			return rval;
		}
		/// <summary>
		/// vatAdjustment is a string, not a number, and goes to the control unparsed.
		/// </summary>
		public virtual int PrintRecPackageAdjustment(int adjustmentType, string description, string vatAdjustment)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecPackageAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecPackageAdjustment(adjustmentType, description, vatAdjustment);
			
			return rval;
		}
		/// <summary>
		/// The adjustment type and VAT text are forwarded without being compared with any earlier
		/// PrintRecPackageAdjustment call.
		/// </summary>
		public virtual int PrintRecPackageAdjustVoid(int adjustmentType, string vatAdjustment)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecPackageAdjustVoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecPackageAdjustVoid(adjustmentType, vatAdjustment);
			
			return rval;
		}
		/// <summary>
		/// Takes the same three arguments as PrintRecRefund, forwarded in the same order.
		/// </summary>
		public virtual int PrintRecRefundVoid(string description, decimal amount, int vatInfo)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecRefundVoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecRefundVoid(description, amount, vatInfo);
			
			return rval;
		}
		/// <summary>
		/// adjustmentType is passed as a raw int. No enum or range check exists in this class.
		/// </summary>
		public virtual int PrintRecSubtotalAdjustVoid(int adjustmentType, decimal amount)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecSubtotalAdjustVoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecSubtotalAdjustVoid(adjustmentType, amount);
			return rval;
		}
		/// <summary>
		/// The tax identifier string is forwarded unchanged, with no format check.
		/// </summary>
		public virtual int PrintRecTaxID(string taxID)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecTaxID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecTaxID(taxID);
			
			return rval;
		}
		/// <summary>
		/// Returns only a status. To learn the currency afterwards, read ActualCurrency, which
		/// makes a separate call.
		/// </summary>
		public virtual int SetCurrency(int newCurrency)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCurrency", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.SetCurrency(newCurrency);
			
			return rval;
		}
		/// <summary>
		/// The buffer is passed by value. Nothing written by the control can come back through it,
		/// unlike RetrieveStatistics.
		/// </summary>
		public virtual int ResetStatistics(string statisticsBuffer)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.ResetStatistics(statisticsBuffer);
			
			return rval;
		}
		/// <summary>
		/// The string is passed by ref, so the caller's variable goes in and, on return, holds
		/// whatever the control left in it. Any initial content is sent to the control as well.
		/// </summary>
		public virtual int RetrieveStatistics(ref string pStatisticsBuffer)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RetrieveStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.RetrieveStatistics(ref pStatisticsBuffer);
			
			return rval;
		}
		/// <summary>
		/// By-value buffer, like ResetStatistics. Only the int status comes back.
		/// </summary>
		public virtual int UpdateStatistics(string statisticsBuffer)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateStatistics", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.UpdateStatistics(statisticsBuffer);
			
			return rval;
		}
		/// <summary>
		/// Two results come back: rval is the call's status and pResult is a separate int assigned
		/// by the control's out argument. The C# out rule is met because the forwarded call assigns
		/// pResult.
		/// </summary>
		public virtual int CompareFirmwareVersion(string firmwareFileName, out int pResult)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CompareFirmwareVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.CompareFirmwareVersion(firmwareFileName, out pResult);
			
			return rval;
		}
		/// <summary>
		/// The file name is forwarded without any check that the file exists. Only the control's
		/// status comes back.
		/// </summary>
		public virtual int UpdateFirmware(string firmwareFileName)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateFirmware", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.UpdateFirmware(firmwareFileName);
			
			return rval;
		}
		/// <summary>
		/// Same four arguments as PrintRecItemAdjustment, forwarded in the same order.
		/// </summary>
		public virtual int PrintRecItemAdjustmentVoid(int adjustmentType, string description, decimal amount, int vatInfo)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecItemAdjustmentVoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecItemAdjustmentVoid(adjustmentType, description, amount, vatInfo);
			
			return rval;
		}
		/// <summary>
		/// Same six-argument shape as PrintRecItem. Matching the void to an earlier item is left to
		/// the control.
		/// </summary>
		public virtual int PrintRecItemVoid(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecItemVoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecItemVoid(description, price, quantity, vatInfo, unitPrice, unitName);
			
			return rval;
		}
		/// <summary>
		/// The amount is a decimal and the quantity an int. Neither is scaled by
		/// AmountDecimalPlaces or QuantityDecimalPlaces here.
		/// </summary>
		public virtual int PrintRecItemRefund(string description, decimal amount, int quantity, int vatInfo, decimal unitAmount, string unitName)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecItemRefund", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecItemRefund(description, amount, quantity, vatInfo, unitAmount, unitName);
			
			return rval;
		}
		/// <summary>
		/// Same shape as PrintRecItemRefund, forwarded in the same order.
		/// </summary>
		public virtual int PrintRecItemRefundVoid(string description, decimal amount, int quantity, int vatInfo, decimal unitAmount, string unitName)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecItemRefundVoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecItemRefundVoid(description, amount, quantity, vatInfo, unitAmount, unitName);
			
			return rval;
		}
		/// <summary>
		/// The value is passed straight to the OCX.
		/// </summary>
		public virtual int SetStoreFiscalID(string id)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetStoreFiscalID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.SetStoreFiscalID(id);
			
			return rval;
		}
		/// <summary>
		/// lineNumber, text and doubleWidth go to the control unchecked against NumTrailerLines or
		/// CapDoubleWidth.
		/// </summary>
		public virtual int SetTrailerLine(int lineNumber, string text, bool doubleWidth)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTrailerLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.SetTrailerLine(lineNumber, text, doubleWidth);
			
			return rval;
		}
		/// <summary>
		/// Takes no arguments, so whatever it applies comes from state the control already holds.
		/// </summary>
		public virtual int SetVatTable()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetVatTable", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.SetVatTable();
			
			return rval;
		}
		/// <summary>
		/// The VAT value is a string, passed without parsing. vatID is not checked against
		/// NumVatRates.
		/// </summary>
		public virtual int SetVatValue(int vatID, string vatValue)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetVatValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.SetVatValue(vatID, vatValue);
			
			return rval;
		}
		/// <summary>
		/// Forwards a name and VAT id. The int return is the only result.
		/// </summary>
		public virtual int VerifyItem(string itemName, int vatID)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VerifyItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.VerifyItem(itemName, vatID);
			
			return rval;
		}
		/// <summary>
		/// The End methods in this class take no arguments and return only the control's status.
		/// This class does not track which Begin call they close.
		/// </summary>
		public virtual int EndInsertion()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndInsertion", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.EndInsertion();
			
			return rval;
		}
		/// <summary>
		/// No check here that BeginItemList was called first.
		/// </summary>
		public virtual int EndItemList()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndItemList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.EndItemList();
			
			return rval;
		}
		/// <summary>
		/// No check here that BeginNonFiscal was called first.
		/// </summary>
		public virtual int EndNonFiscal()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndNonFiscal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.EndNonFiscal();
			
			return rval;
		}
		/// <summary>
		/// Closes what BeginRemoval started, but this class keeps no record of whether it did.
		/// </summary>
		public virtual int EndRemoval()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndRemoval", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.EndRemoval();
			
			return rval;
		}
		/// <summary>
		/// TrainingModeActive is not updated by this class. Read it to see the control's mode after
		/// this returns.
		/// </summary>
		public virtual int EndTraining()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndTraining", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.EndTraining();
			
			return rval;
		}
		/// <summary>
		/// Both optArgs and data are out parameters assigned by the control. Contrast GetTotalizer,
		/// where optArgs goes in by value.
		/// </summary>
		public virtual int GetData(int dataItem, out int optArgs, out string data)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetData", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.GetData(dataItem, out optArgs, out data);
			
			return rval;
		}
		/// <summary>
		/// The date comes back as a raw string. It is not converted to DateTime and DateType is not
		/// applied.
		/// </summary>
		public virtual int GetDate(out string date)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.GetDate(out date);
			
			return rval;
		}
		/// <summary>
		/// optArgs is an input here, while data is filled by the control.
		/// </summary>
		public virtual int GetTotalizer(int vatID, int optArgs, out string data)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTotalizer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.GetTotalizer(vatID, optArgs, out data);
			
			return rval;
		}
		/// <summary>
		/// vatRate comes back as an int assigned by the control, alongside the status in rval.
		/// </summary>
		public virtual int GetVatEntry(int vatID, int optArgs, out int vatRate)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVatEntry", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.GetVatEntry(vatID, optArgs, out vatRate);
			
			return rval;
		}
		/// <summary>
		/// No arguments. The DuplicateReceipt property is neither read nor changed here.
		/// </summary>
		public virtual int PrintDuplicateReceipt()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintDuplicateReceipt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintDuplicateReceipt();
			
			return rval;
		}
		/// <summary>
		/// The line text is forwarded unchanged.
		/// </summary>
		public virtual int PrintFiscalDocumentLine(string documentLine)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintFiscalDocumentLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintFiscalDocumentLine(documentLine);
			
			return rval;
		}
		/// <summary>
		/// documentType and lineNumber are raw ints forwarded with data. No pairing with
		/// BeginFixedOutput is checked.
		/// </summary>
		public virtual int PrintFixedOutput(int documentType, int lineNumber, string data)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintFixedOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintFixedOutput(documentType, lineNumber, data);
			
			return rval;
		}
		/// <summary>
		/// station is a raw int and data is sent unmodified, with no escaping.
		/// </summary>
		public virtual int PrintNormal(int station, string data)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintNormal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintNormal(station, data);
			
			return rval;
		}
		/// <summary>
		/// Both dates are strings passed as given. The wrapper does not check that date1 comes
		/// before date2.
		/// </summary>
		public virtual int PrintPeriodicTotalsReport(string date1, string date2)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintPeriodicTotalsReport", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintPeriodicTotalsReport(date1, date2);
			
			return rval;
		}
		/// <summary>
		/// No arguments and no check of CapPowerLossReport.
		/// </summary>
		public virtual int PrintPowerLossReport()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintPowerLossReport", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintPowerLossReport();
			
			return rval;
		}
		/// <summary>
		/// Arguments are forwarded in order. For example, a call with price 2.50 and quantity 3
		/// reaches the control as 2.50 and 3, with no scaling or multiplication here.
		/// </summary>
		public virtual int PrintRecItem(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecItem(description, price, quantity, vatInfo, unitPrice, unitName);
			
			return rval;
		}
		/// <summary>
		/// adjustmentType is a raw int and amount a decimal, forwarded unchanged.
		/// </summary>
		public virtual int PrintRecItemAdjustment(int adjustmentType, string description, decimal amount, int vatInfo)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecItemAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecItemAdjustment(adjustmentType, description, amount, vatInfo);
			
			return rval;
		}
		/// <summary>
		/// The message is not checked against MessageLength.
		/// </summary>
		public virtual int PrintRecMessage(string message)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecMessage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecMessage(message);
			
			return rval;
		}
		/// <summary>
		/// The description and amount are forwarded without a check against CapAmountNotPaid.
		/// </summary>
		public virtual int PrintRecNotPaid(string description, decimal amount)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecNotPaid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecNotPaid(description, amount);
			
			return rval;
		}
		/// <summary>
		/// The amount and VAT info are passed through. PrintRecRefundVoid takes the same three
		/// arguments.
		/// </summary>
		public virtual int PrintRecRefund(string description, decimal amount, int vatInfo)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecRefund", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecRefund(description, amount, vatInfo);
			
			return rval;
		}
		/// <summary>
		/// The decimal amount is forwarded unrounded.
		/// </summary>
		public virtual int PrintRecSubtotal(decimal amount)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecSubtotal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecSubtotal(amount);
			
			return rval;
		}
		/// <summary>
		/// This method takes a description, while PrintRecSubtotalAdjustVoid takes only the type
		/// and amount.
		/// </summary>
		public virtual int PrintRecSubtotalAdjustment(int adjustmentType, string description, decimal amount)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecSubtotalAdjustment", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecSubtotalAdjustment(adjustmentType, description, amount);
			
			return rval;
		}
		/// <summary>
		/// total and payment are separate decimals. This class does not compare them or compute any
		/// change from them.
		/// </summary>
		public virtual int PrintRecTotal(decimal total, decimal payment, string description)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecTotal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecTotal(total, payment, description);
			
			return rval;
		}
		/// <summary>
		/// Only a description goes to the control. Which receipt is voided is decided there.
		/// </summary>
		public virtual int PrintRecVoid(string description)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecVoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecVoid(description);
			
			return rval;
		}
		/// <summary>
		/// Parameter order is description, amount, quantity, adjustmentType, adjustment, vatInfo,
		/// which differs from PrintRecItem. Callers must follow this signature.
		/// </summary>
		public virtual int PrintRecVoidItem(string description, decimal amount, int quantity, int adjustmentType, decimal adjustment, int vatInfo)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintRecVoidItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintRecVoidItem(description, amount, quantity, adjustmentType, adjustment, vatInfo);
			
			return rval;
		}
		/// <summary>
		/// The start and end values are strings, passed without parsing or ordering checks.
		/// </summary>
		public virtual int PrintReport(int reportType, string startNum, string endNum)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintReport", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintReport(reportType, startNum, endNum);
			
			return rval;
		}
		/// <summary>
		/// No arguments. The report's outcome is known only through the returned int and any later
		/// events.
		/// </summary>
		public virtual int PrintXReport()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintXReport", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintXReport();
			
			return rval;
		}
		/// <summary>
		/// As with PrintXReport, only the control's status returns. DayOpened is not updated by
		/// this class.
		/// </summary>
		public virtual int PrintZReport()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PrintZReport", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.PrintZReport();
			
			return rval;
		}
		/// <summary>
		/// No arguments. Any state the control clears is not mirrored here because nothing is
		/// cached.
		/// </summary>
		public virtual int ResetPrinter()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetPrinter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.ResetPrinter();
			
			return rval;
		}
		/// <summary>
		/// The date string is forwarded without format checks.
		/// </summary>
		public virtual int SetDate(string date)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetDate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.SetDate(date);
			
			return rval;
		}
		/// <summary>
		/// Mirrors SetTrailerLine, with the line number unchecked against NumHeaderLines.
		/// </summary>
		public virtual int SetHeaderLine(int lineNumber, string text, bool doubleWidth)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetHeaderLine", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.SetHeaderLine(lineNumber, text, doubleWidth);
			
			return rval;
		}
		/// <summary>
		/// Both identifiers are forwarded as given. Neither is stored in this class.
		/// </summary>
		public virtual int SetPOSID(string posID, string cashierID)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetPOSID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.SetPOSID(posID, cashierID);
			
			return rval;
		}
		/// <summary>
		/// documentAmount is an int, unlike the decimal amounts elsewhere. It is forwarded as is.
		/// </summary>
		public virtual int BeginFiscalDocument(int documentAmount)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BeginFiscalDocument", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.BeginFiscalDocument(documentAmount);
			
			return rval;
		}
		/// <summary>
		/// printHeader is forwarded. EndFiscalReceipt below also takes a bool named printHeader,
		/// and the two are independent arguments.
		/// </summary>
		public virtual int BeginFiscalReceipt(bool printHeader)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BeginFiscalReceipt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.BeginFiscalReceipt(printHeader);
			
			return rval;
		}
		/// <summary>
		/// station and documentType are raw ints. No state is kept here for EndFixedOutput.
		/// </summary>
		public virtual int BeginFixedOutput(int station, int documentType)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BeginFixedOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.BeginFixedOutput(station, documentType);
			
			return rval;
		}
		/// <summary>
		/// timeout is a raw int forwarded without checks. The call returns only when the control's
		/// call returns.
		/// </summary>
		public virtual int BeginInsertion(int timeout)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BeginInsertion", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.BeginInsertion(timeout);
			
			return rval;
		}
		/// <summary>
		/// vatID is forwarded unchecked against NumVatRates.
		/// </summary>
		public virtual int BeginItemList(int vatID)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BeginItemList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.BeginItemList(vatID);
			
			return rval;
		}
		/// <summary>
		/// No arguments. BeginNonFiscal and EndNonFiscal are not paired by this class.
		/// </summary>
		public virtual int BeginNonFiscal()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BeginNonFiscal", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.BeginNonFiscal();
			
			return rval;
		}
		/// <summary>
		/// Same timeout handling as BeginInsertion.
		/// </summary>
		public virtual int BeginRemoval(int timeout)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BeginRemoval", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.BeginRemoval(timeout);
			
			return rval;
		}
		/// <summary>
		/// No arguments. Only the control's status comes back.
		/// </summary>
		public virtual int BeginTraining()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BeginTraining", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.BeginTraining();
			
			return rval;
		}
		/// <summary>
		/// Clears nothing in this wrapper, which keeps no error state. ErrorLevel and the related
		/// properties read the control directly.
		/// </summary>
		public virtual int ClearError()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearError", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.ClearError();
			
			return rval;
		}
		/// <summary>
		/// No pairing check with BeginFiscalDocument.
		/// </summary>
		public virtual int EndFiscalDocument()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndFiscalDocument", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.EndFiscalDocument();
			
			return rval;
		}
		/// <summary>
		/// This bool is separate from the one given to BeginFiscalReceipt, and neither is
		/// remembered here.
		/// </summary>
		public virtual int EndFiscalReceipt(bool printHeader)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndFiscalReceipt", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.EndFiscalReceipt(printHeader);
			
			return rval;
		}
		/// <summary>
		/// No arguments and no pairing check with BeginFixedOutput.
		/// </summary>
		public virtual int EndFixedOutput()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EndFixedOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.EndFixedOutput();
			
			return rval;
		}
		/// <summary>
		/// Forwards to the control's Close only. This host is not disposed and the event sink stays
		/// connected, since those follow AxHost's own lifecycle.
		/// </summary>
		public virtual int Close()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Close", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.Close();
			
			return rval;
		}
		/// <summary>
		/// command goes by value. pData and pString go by ref, so both caller variables are sent to
		/// the control and hold its values on return.
		/// </summary>
		public virtual int DirectIO(int command, ref int pData, ref string pString)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.DirectIO(command, ref pData, ref pString);
			
			return rval;
		}
		/// <summary>
		/// deviceName is forwarded and not stored. A successful call changes nothing in this class,
		/// and ocx and the event sink are unaffected.
		/// </summary>
		public virtual int Open(string deviceName)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Open", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.Open(deviceName);
			
			return rval;
		}
		/// <summary>
		/// Forwarded with no argument. Claimed is not updated here and can be read afterwards from
		/// the control.
		/// </summary>
		public virtual int ReleaseDevice()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReleaseDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.ReleaseDevice();
			
			return rval;
		}
		/// <summary>
		/// The SO-prefixed members returning void give the caller no status. Only an exception from
		/// the control signals trouble.
		/// </summary>
		public virtual void SODataDummy(int status)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SODataDummy", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.SODataDummy(status);
		}
		/// <summary>
		/// pData and pString are passed by ref, as in DirectIO, so the caller's variables can be
		/// changed by the control.
		/// </summary>
		public virtual void SODirectIO(int eventNumber, ref int pData, ref string pString)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SODirectIO", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.SODirectIO(eventNumber, ref pData, ref pString);
		}
		/// <summary>
		/// pErrorResponse is by ref. The caller's variable goes in and holds the control's value
		/// afterwards, while the other three ints go by value.
		/// </summary>
		public virtual void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOError", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.SOError(resultCode, resultCodeExtended, errorLocus, ref pErrorResponse);
		}
		/// <summary>
		/// void forwarder with a single int.
		/// </summary>
		public virtual void SOOutputComplete(int outputID)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOOutputComplete", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.SOOutputComplete(outputID);
		}
		/// <summary>
		/// void forwarder. Nothing here raises StatusUpdateEvent in response.
		/// </summary>
		public virtual void SOStatusUpdate(int data)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOStatusUpdate", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.SOStatusUpdate(data);
		}
		/// <summary>
		/// Unlike the other SO-prefixed members, this returns the control's int unchanged.
		/// </summary>
		public virtual int SOProcessID()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SOProcessID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.SOProcessID();
			
			return rval;
		}
		/// <summary>
		/// level is forwarded unchecked. CheckHealthText is a separate read.
		/// </summary>
		public virtual int CheckHealth(int level)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckHealth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.CheckHealth(level);
			
			return rval;
		}
		/// <summary>
		/// timeout is forwarded as a raw int. The call returns when the control's call returns.
		/// </summary>
		public virtual int ClaimDevice(int timeout)
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClaimDevice", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.ClaimDevice(timeout);
			
			return rval;
		}
		/// <summary>
		/// No arguments. No output state is tracked here to clear.
		/// </summary>
		public virtual int ClearOutput()
		{
			if (ocx == null) throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			int rval = ocx.ClearOutput();
			
			return rval;
		}
		
		/// <summary>
		/// These are field-like events, so only code inside this class can invoke them, and the
		/// shown code does so only in the RaiseOn methods. A handler added here runs only when one
		/// of those methods is called.
		/// </summary>
		public event _IOPOSFiscalPrinterEvents_DirectIOEventEventHandler DirectIOEvent;
		public event _IOPOSFiscalPrinterEvents_ErrorEventEventHandler ErrorEvent;
		public event _IOPOSFiscalPrinterEvents_OutputCompleteEventEventHandler OutputCompleteEvent;
		public event _IOPOSFiscalPrinterEvents_StatusUpdateEventEventHandler StatusUpdateEvent;
		/// <summary>
		/// AxHost calls this override when it sets up event connections for the control. Any
		/// failure is caught and dropped, so the host keeps working without events instead of
		/// failing.
		/// </summary>
		protected override void CreateSink()
		{
			// Create the event sink
			try
			{
				// The sink is built first because the connection step needs a live sink object to
				// advise.
				eventMulticaster = new AxOPOSFiscalPrinterEventMulticaster(this);
				// Advises the sink on the control's connection point for
				// _IOPOSFiscalPrinterEvents, which uses ocx. If ocx is still null or the control
				// refuses, construction throws and the catch leaves cookie unset, so no events are
				// delivered.
				cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(OposFiscalPrinter_CCO._IOPOSFiscalPrinterEvents));
			}
			catch (System.Exception )
			{
			}
			
		}
		/// <summary>
		/// AxHost calls this when tearing down event connections. Every exception is caught, so
		/// teardown continues even if the connection was never made.
		/// </summary>
		protected override void DetachSink()
		{
			// Detach the event sink
			try
			{
				// If CreateSink never assigned cookie, this call throws and the catch absorbs it.
				// The cookie itself is not cleared after disconnecting.
				cookie.Disconnect();
			}
			catch (System.Exception )
			{
			}
			
		}
		/// <summary>
		/// AxHost calls this once the COM object exists. The cast below is the one place in this
		/// class that assigns ocx.
		/// </summary>
		protected override void AttachInterfaces()
		{
			// Attach interfaces
			try
			{
				// If GetOcx returns an object that does not implement the interface, the cast
				// throws and the catch discards the exception. ocx keeps its previous value, null
				// at first, so later member calls raise InvalidActiveXStateException instead of
				// reporting the failed cast.
				ocx = (OposFiscalPrinter_CCO.IOPOSFiscalPrinter) GetOcx();
			}
			catch (System.Exception )
			{
			}
			
		}
        /// <summary>
        /// The sender is passed through unchanged, so handlers receive whatever object the calling
        /// code supplied, which need not be this host.
        /// </summary>
        internal void RaiseOnDirectIOEvent(object sender, _IOPOSFiscalPrinterEvents_DirectIOEventEvent e)
        {
            // Without the null test, raising an event with no subscribers would throw
            // NullReferenceException. With it, the call returns quietly.
            if (DirectIOEvent != null)
                DirectIOEvent(sender, e);
        }

        /// <summary>
        /// Handlers run synchronously on the calling thread in subscription order. An exception
        /// from one stops the rest and propagates back to the caller.
        /// </summary>
        internal void RaiseOnErrorEvent(object sender, _IOPOSFiscalPrinterEvents_ErrorEventEvent e)
        {
            // The args object reaches handlers as given. The wrapper reads nothing from it.
            if (ErrorEvent != null)
                ErrorEvent(sender, e);
        }

        /// <summary>
        /// Same null-checked forwarding as the other RaiseOn methods, for OutputCompleteEvent.
        /// </summary>
        internal void RaiseOnOutputCompleteEvent(object sender, _IOPOSFiscalPrinterEvents_OutputCompleteEventEvent e)
        {
            if (OutputCompleteEvent != null)
                OutputCompleteEvent(sender, e);
        }

        /// <summary>
        /// Same pattern again, with no filtering or change to the event data.
        /// </summary>
        internal void RaiseOnStatusUpdateEvent(object sender, _IOPOSFiscalPrinterEvents_StatusUpdateEventEvent e)
        {
            if (StatusUpdateEvent != null)
                StatusUpdateEvent(sender, e);
        }
	}
}
