Namespace AxOposCashDrawer_CCO

    ''' <summary>
    ''' Windows Forms host for the cash drawer ActiveX control, with the members OposSampleForm calls. Each
    ''' member forwards to the control attached in AttachInterfaces and returns its value unchanged; while
    ''' no control is attached it throws AxHost.InvalidActiveXStateException naming the member.
    ''' </summary>
    <System.ComponentModel.DesignTimeVisible(True)> _
    <AxHost.Clsid("{ccb90042-b81e-11d2-ab74-0040054c3719}")> _
    Public Class AxOPOSCashDrawer
        Inherits AxHost

        ''' <summary>
        ''' Typed interface of the hosted control. Every member below tests it for Nothing before
        ''' forwarding, so no call can reach the control before attachment has succeeded.
        ''' </summary>
        Private ocx As OposCashDrawer_CCO.IOPOSCashDrawer

        ''' <summary>
        ''' The GUID handed to AxHost is the same one as in the Clsid attribute, written without
        ''' braces. AxHost creates the control from it, so the two must be changed together.
        ''' </summary>
        Public Sub New()
            MyBase.New("ccb90042-b81e-11d2-ab74-0040054c3719")
        End Sub

        ''' <summary>
        ''' Any failure comes back as the control's Integer result and is never turned into an
        ''' exception here, so callers must inspect the number themselves.
        ''' </summary>
        Public Overridable Function Open(ByVal deviceName As String) As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.Open(deviceName)
        End Function

        ''' <summary>
        ''' The timeout goes to the control as given; this wrapper adds no waiting, clamping or
        ''' retry of its own.
        ''' </summary>
        Public Overridable Function ClaimDevice(ByVal timeout As Integer) As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("ClaimDevice", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.ClaimDevice(timeout)
        End Function

        ''' <summary>
        ''' This is the only writable property in this class. Get throws with PropertyGet and Set
        ''' with PropertySet, so the exception tells whether a read or a write was attempted.
        ''' </summary>
        Public Overridable Property DeviceEnabled() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.DeviceEnabled
            End Get
            Set(ByVal value As Boolean)
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DeviceEnabled", AxHost.ActiveXInvokeKind.PropertySet)
                End If
                Me.ocx.DeviceEnabled = value
            End Set
        End Property

        ''' <summary>
        ''' Capability flags here have no setter, so they report what the control says and cannot be
        ''' altered through the wrapper.
        ''' </summary>
        Public Overridable ReadOnly Property CapCompareFirmwareVersion() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapCompareFirmwareVersion", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapCompareFirmwareVersion
            End Get
        End Property

        ''' <summary>
        ''' This one is an Integer, not a Boolean like the other Cap members around it, so compare
        ''' it by value rather than testing it as true or false.
        ''' </summary>
        Public Overridable ReadOnly Property CapPowerReporting() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapPowerReporting", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapPowerReporting
            End Get
        End Property

        Public Overridable ReadOnly Property CapStatisticsReporting() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapStatisticsReporting", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapStatisticsReporting
            End Get
        End Property

        Public Overridable ReadOnly Property CapUpdateFirmware() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapUpdateFirmware", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapUpdateFirmware
            End Get
        End Property

        Public Overridable ReadOnly Property CapUpdateStatistics() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapUpdateStatistics", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapUpdateStatistics
            End Get
        End Property

        ''' <summary>
        ''' This is a String read straight from the control; no trimming, formatting or Nothing
        ''' check happens here.
        ''' </summary>
        Public Overridable ReadOnly Property CheckHealthText() As String
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CheckHealthText", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CheckHealthText
            End Get
        End Property

        ''' <summary>
        ''' The property is read-only, so in this class a claim is made only through ClaimDevice,
        ''' and this property just reports the result.
        ''' </summary>
        Public Overridable ReadOnly Property Claimed() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("Claimed", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.Claimed
            End Get
        End Property

        ''' <summary>
        ''' It is exposed for reading only, so event freezing can be inspected but not switched
        ''' through this class.
        ''' </summary>
        Public Overridable ReadOnly Property FreezeEvents() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("FreezeEvents", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.FreezeEvents
            End Get
        End Property

        Public Overridable ReadOnly Property PowerNotify() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("PowerNotify", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.PowerNotify
            End Get
        End Property

        Public Overridable ReadOnly Property PowerState() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("PowerState", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.PowerState
            End Get
        End Property

        Public Overridable ReadOnly Property ControlObjectDescription() As String
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("ControlObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.ControlObjectDescription
            End Get
        End Property

        ''' <summary>
        ''' Versions come back as a single Integer as the control encodes them; no splitting into
        ''' parts happens here.
        ''' </summary>
        Public Overridable ReadOnly Property ControlObjectVersion() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("ControlObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.ControlObjectVersion
            End Get
        End Property

        Public Overridable ReadOnly Property ServiceObjectDescription() As String
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("ServiceObjectDescription", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.ServiceObjectDescription
            End Get
        End Property

        Public Overridable ReadOnly Property ServiceObjectVersion() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("ServiceObjectVersion", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.ServiceObjectVersion
            End Get
        End Property

        Public Overridable ReadOnly Property DeviceDescription() As String
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DeviceDescription", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.DeviceDescription
            End Get
        End Property

        ''' <summary>
        ''' Close is forwarded at once and does not disable the device first, so any
        ''' disable-before-close order is up to the caller.
        ''' </summary>
        Public Overridable Function Close() As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("Close", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.Close()
        End Function

        Public Overridable ReadOnly Property CapStatus() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapStatus", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapStatus
            End Get
        End Property

        Public Overridable ReadOnly Property CapStatusMultiDrawerDetect() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapStatusMultiDrawerDetect", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapStatusMultiDrawerDetect
            End Get
        End Property

        ''' <summary>
        ''' OposSampleFormTests sees this as False on a first OpenDrawer click and True on the
        ''' second, so each read reflects the control's state at that moment.
        ''' </summary>
        Public Overridable ReadOnly Property DrawerOpened() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DrawerOpened", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.DrawerOpened
            End Get
        End Property

        ''' <summary>
        ''' The MethodInvoke kind marks this as a method call in the exception, and WrapperTests
        ''' relies on the exception text naming OpenDrawer.
        ''' </summary>
        Public Overridable Function OpenDrawer() As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("OpenDrawer", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.OpenDrawer()
        End Function

        ''' <summary>
        ''' The only place ocx is set. If the created control is not an IOPOSCashDrawer, the cast fails, ocx
        ''' stays Nothing and every member throws InvalidActiveXStateException.
        ''' </summary>
        Protected Overrides Sub AttachInterfaces()
            ' Any exception raised inside the Try, whether from GetOcx or from the cast, is caught
            ' and dropped, leaving ocx as it was.
            Try
                Me.ocx = CType(Me.GetOcx(), OposCashDrawer_CCO.IOPOSCashDrawer)
            Catch ex As System.Exception
            End Try
        End Sub
    End Class

End Namespace
