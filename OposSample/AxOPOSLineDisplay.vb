Namespace AxOposLineDisplay_CCO

    ''' <summary>
    ''' Windows Forms host for the line display ActiveX control, with the members OposSampleForm calls. Each
    ''' member forwards to the control attached in AttachInterfaces and returns its value unchanged; while
    ''' no control is attached it throws AxHost.InvalidActiveXStateException naming the member.
    ''' </summary>
    <System.ComponentModel.DesignTimeVisible(True)> _
    <AxHost.Clsid("{ccb90102-b81e-11d2-ab74-0040054c3719}")> _
    Public Class AxOPOSLineDisplay
        Inherits AxHost

        ''' <summary>
        ''' Typed interface of the hosted line display control. Each member tests it for Nothing on
        ''' every call rather than once, so a control that never attaches is reported at whichever
        ''' member is used first, under that member's name.
        ''' </summary>
        Private ocx As OposLineDisplay_CCO.IOPOSLineDisplay

        ''' <summary>
        ''' This must carry the same GUID as the Clsid attribute above. AxHost creates the control
        ''' from this string and then calls AttachInterfaces.
        ''' </summary>
        Public Sub New()
            MyBase.New("ccb90102-b81e-11d2-ab74-0040054c3719")
        End Sub

        ''' <summary>
        ''' A failed open comes back as the control's Integer result rather than an exception, so
        ''' callers must check the number.
        ''' </summary>
        Public Overridable Function Open(ByVal deviceName As String) As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("Open", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.Open(deviceName)
        End Function

        ''' <summary>
        ''' The timeout is forwarded as given; no default, clamp or retry is applied in this
        ''' wrapper.
        ''' </summary>
        Public Overridable Function ClaimDevice(ByVal timeout As Integer) As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("ClaimDevice", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.ClaimDevice(timeout)
        End Function

        ''' <summary>
        ''' DeviceEnabled is the only property in this class with a setter. The setter reports
        ''' PropertySet as its invoke kind and the getter reports PropertyGet, so the exception
        ''' shows whether a read or a write was attempted.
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
        ''' Like every property below except DeviceEnabled, it has no setter, so it cannot be
        ''' altered through this class.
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
        ''' This is an Integer rather than a Boolean, so compare it against values instead of using
        ''' it as a flag.
        ''' </summary>
        Public Overridable ReadOnly Property CapPowerReporting() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapPowerReporting", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapPowerReporting
            End Get
        End Property

        ''' <summary>
        ''' Every read is a fresh call into the control; nothing is cached in the wrapper, so
        ''' repeated reads each cost a COM call.
        ''' </summary>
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
        ''' This is a String from the control; no trimming, formatting or Nothing check happens
        ''' here.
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
        ''' The property is read-only. In this class a claim is made only through ClaimDevice and
        ''' undone only through ReleaseDevice, and this property just reports the control's view.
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

        ''' <summary>
        ''' PowerNotify and PowerState are Integers with no named values in this wrapper, so callers
        ''' compare raw numbers.
        ''' </summary>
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

        ''' <summary>
        ''' The description strings for the control and service objects are read on each access, so
        ''' they show whatever the control reports at that moment.
        ''' </summary>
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

        ''' <summary>
        ''' Like the other description strings, this is read on every access and comes back without
        ''' a Nothing check.
        ''' </summary>
        Public Overridable ReadOnly Property DeviceDescription() As String
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DeviceDescription", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.DeviceDescription
            End Get
        End Property

        ''' <summary>
        ''' Close is forwarded straight away; any disable and release before it is left to the
        ''' caller, in whatever order the caller makes those calls.
        ''' </summary>
        Public Overridable Function Close() As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("Close", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.Close()
        End Function

        ''' <summary>
        ''' level is forwarded with no range check here, so the control alone decides what each
        ''' level means and whether it is accepted.
        ''' </summary>
        Public Overridable Function CheckHealth(ByVal level As Integer) As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("CheckHealth", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.CheckHealth(level)
        End Function

        ''' <summary>
        ''' This is the counterpart of ClaimDevice. Like it, a failure is returned rather than
        ''' thrown, so a failed release goes unnoticed unless the caller checks the result.
        ''' </summary>
        Public Overridable Function ReleaseDevice() As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("ReleaseDevice", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.ReleaseDevice()
        End Function

        ''' <summary>
        ''' Only ocx is checked here, not whether the device is open, claimed or enabled, so those
        ''' states are left to the control to enforce.
        ''' </summary>
        Public Overridable Function ClearText() As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("ClearText", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.ClearText()
        End Function

        ''' <summary>
        ''' data and attribute are handed over as given. No length limit or padding is applied in
        ''' the wrapper, so fitting the text to the display happens in the caller or in the control.
        ''' </summary>
        Public Overridable Function DisplayText(ByVal data As String, ByVal attribute As Integer) As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("DisplayText", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.DisplayText(data, attribute)
        End Function

        ''' <summary>
        ''' row and column are forwarded without checks against Rows or Columns, so out-of-range
        ''' positions reach the control as given.
        ''' </summary>
        Public Overridable Function DisplayTextAt(ByVal row As Integer, ByVal column As Integer, ByVal data As String, ByVal attribute As Integer) As Integer
            If (Me.ocx Is Nothing) Then
                Throw New AxHost.InvalidActiveXStateException("DisplayTextAt", AxHost.ActiveXInvokeKind.MethodInvoke)
            End If
            Return Me.ocx.DisplayTextAt(row, column, data, attribute)
        End Function

        ''' <summary>
        ''' CapBlink is an Integer while CapBlinkRate below is a Boolean, so the two must not be
        ''' read the same way.
        ''' </summary>
        Public Overridable ReadOnly Property CapBlink() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapBlink", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapBlink
            End Get
        End Property

        Public Overridable ReadOnly Property CapBitmap() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapBitmap", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapBitmap
            End Get
        End Property

        Public Overridable ReadOnly Property CapBlinkRate() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapBlinkRate", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapBlinkRate
            End Get
        End Property

        Public Overridable ReadOnly Property CapBrightness() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapBrightness", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapBrightness
            End Get
        End Property

        ''' <summary>
        ''' This is an Integer capability, unlike the Boolean CapCustomGlyph and CapDescriptors
        ''' nearby, so compare it against values rather than testing it as a flag.
        ''' </summary>
        Public Overridable ReadOnly Property CapCharacterSet() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapCharacterSet", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapCharacterSet
            End Get
        End Property

        Public Overridable ReadOnly Property CapCursorType() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapCursorType", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapCursorType
            End Get
        End Property

        ''' <summary>
        ''' CapCustomGlyph and CapDescriptors are Booleans, while DeviceDescriptors further down is
        ''' typed as an Integer.
        ''' </summary>
        Public Overridable ReadOnly Property CapCustomGlyph() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapCustomGlyph", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapCustomGlyph
            End Get
        End Property

        Public Overridable ReadOnly Property CapDescriptors() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapDescriptors", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapDescriptors
            End Get
        End Property

        Public Overridable ReadOnly Property CapHMarquee() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapHMarquee", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapHMarquee
            End Get
        End Property

        Public Overridable ReadOnly Property CapICharWait() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapICharWait", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapICharWait
            End Get
        End Property

        Public Overridable ReadOnly Property CapMapCharacterSet() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapMapCharacterSet", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapMapCharacterSet
            End Get
        End Property

        ''' <summary>
        ''' CapReadBack and CapReverse below are typed as Integer, not Boolean, so neither can be
        ''' tested directly as a flag.
        ''' </summary>
        Public Overridable ReadOnly Property CapReadBack() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapReadBack", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapReadBack
            End Get
        End Property

        Public Overridable ReadOnly Property CapReverse() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapReverse", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapReverse
            End Get
        End Property

        Public Overridable ReadOnly Property CapScreenMode() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapScreenMode", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapScreenMode
            End Get
        End Property

        Public Overridable ReadOnly Property CapVMarquee() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CapVMarquee", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CapVMarquee
            End Get
        End Property

        ''' <summary>
        ''' Only the current rate is exposed, and only for reading. CapBlinkRate above is a separate
        ''' read, and nothing here checks it before this one.
        ''' </summary>
        Public Overridable ReadOnly Property BlinkRate() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("BlinkRate", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.BlinkRate
            End Get
        End Property

        ''' <summary>
        ''' The active character set comes back as an Integer. CharacterSetList below holds the
        ''' choices as one String, which this class does not split.
        ''' </summary>
        Public Overridable ReadOnly Property CharacterSet() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CharacterSet", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CharacterSet
            End Get
        End Property

        Public Overridable ReadOnly Property CharacterSetList() As String
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CharacterSetList", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CharacterSetList
            End Get
        End Property

        ''' <summary>
        ''' Columns is read separately from DeviceColumns and DeviceRows below; the wrapper neither
        ''' compares nor relates the two pairs.
        ''' </summary>
        Public Overridable ReadOnly Property Columns() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("Columns", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.Columns
            End Get
        End Property

        ''' <summary>
        ''' The window, cursor row and cursor column are all plain Integer reads, and none of them
        ''' can be set through this class.
        ''' </summary>
        Public Overridable ReadOnly Property CurrentWindow() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CurrentWindow", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CurrentWindow
            End Get
        End Property

        Public Overridable ReadOnly Property CursorColumn() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CursorColumn", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CursorColumn
            End Get
        End Property

        Public Overridable ReadOnly Property CursorRow() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CursorRow", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CursorRow
            End Get
        End Property

        Public Overridable ReadOnly Property CursorType() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CursorType", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CursorType
            End Get
        End Property

        Public Overridable ReadOnly Property CursorUpdate() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CursorUpdate", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CursorUpdate
            End Get
        End Property

        ''' <summary>
        ''' The glyph list comes back as the single String the control provides; no parsing happens
        ''' here.
        ''' </summary>
        Public Overridable ReadOnly Property CustomGlyphList() As String
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("CustomGlyphList", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.CustomGlyphList
            End Get
        End Property

        ''' <summary>
        ''' This is an Integer as the control reports it; the wrapper offers no way to change the
        ''' value.
        ''' </summary>
        Public Overridable ReadOnly Property DeviceBrightness() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DeviceBrightness", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.DeviceBrightness
            End Get
        End Property

        Public Overridable ReadOnly Property DeviceColumns() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DeviceColumns", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.DeviceColumns
            End Get
        End Property

        Public Overridable ReadOnly Property DeviceDescriptors() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DeviceDescriptors", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.DeviceDescriptors
            End Get
        End Property

        Public Overridable ReadOnly Property DeviceRows() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DeviceRows", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.DeviceRows
            End Get
        End Property

        Public Overridable ReadOnly Property DeviceWindows() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("DeviceWindows", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.DeviceWindows
            End Get
        End Property

        ''' <summary>
        ''' GlyphHeight and GlyphWidth are independent Integer reads; nothing here checks one
        ''' against the other.
        ''' </summary>
        Public Overridable ReadOnly Property GlyphHeight() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("GlyphHeight", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.GlyphHeight
            End Get
        End Property

        Public Overridable ReadOnly Property GlyphWidth() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("GlyphWidth", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.GlyphWidth
            End Get
        End Property

        ''' <summary>
        ''' The wrapper neither waits by itself nor applies this value to its DisplayText calls.
        ''' </summary>
        Public Overridable ReadOnly Property InterCharacterWait() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("InterCharacterWait", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.InterCharacterWait
            End Get
        End Property

        ''' <summary>
        ''' This is a Boolean setting read from the control, and it is read-only here even though it
        ''' is a setting rather than a capability.
        ''' </summary>
        Public Overridable ReadOnly Property MapCharacterSet() As Boolean
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("MapCharacterSet", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.MapCharacterSet
            End Get
        End Property

        ''' <summary>
        ''' The four marquee properties from here on are separate Integer reads with no setters, so
        ''' a marquee cannot be configured through this wrapper.
        ''' </summary>
        Public Overridable ReadOnly Property MarqueeFormat() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("MarqueeFormat", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.MarqueeFormat
            End Get
        End Property

        Public Overridable ReadOnly Property MarqueeRepeatWait() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("MarqueeRepeatWait", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.MarqueeRepeatWait
            End Get
        End Property

        Public Overridable ReadOnly Property MarqueeType() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("MarqueeType", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.MarqueeType
            End Get
        End Property

        Public Overridable ReadOnly Property MarqueeUnitWait() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("MarqueeUnitWait", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.MarqueeUnitWait
            End Get
        End Property

        ''' <summary>
        ''' MaximumX and MaximumY are read separately; nothing here checks glyph sizes or text
        ''' against them.
        ''' </summary>
        Public Overridable ReadOnly Property MaximumX() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("MaximumX", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.MaximumX
            End Get
        End Property

        Public Overridable ReadOnly Property MaximumY() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("MaximumY", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.MaximumY
            End Get
        End Property

        ''' <summary>
        ''' OposSampleFormTests expects the CheckLD click to log Rows : 2. WrapperTests reads Rows
        ''' on an unattached instance to check that the exception text names Rows.
        ''' </summary>
        Public Overridable ReadOnly Property Rows() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("Rows", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.Rows
            End Get
        End Property

        ''' <summary>
        ''' ScreenMode is the current mode as an Integer. ScreenModeList below gives the choices as
        ''' one String that this class does not parse.
        ''' </summary>
        Public Overridable ReadOnly Property ScreenMode() As Integer
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("ScreenMode", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.ScreenMode
            End Get
        End Property

        Public Overridable ReadOnly Property ScreenModeList() As String
            Get
                If (Me.ocx Is Nothing) Then
                    Throw New AxHost.InvalidActiveXStateException("ScreenModeList", AxHost.ActiveXInvokeKind.PropertyGet)
                End If
                Return Me.ocx.ScreenModeList
            End Get
        End Property

        ''' <summary>
        ''' The only place ocx is set. If the created control is not an IOPOSLineDisplay, the cast fails, ocx
        ''' stays Nothing and every member throws InvalidActiveXStateException.
        ''' </summary>
        Protected Overrides Sub AttachInterfaces()
            ' Every exception raised inside the Try, whether from GetOcx or from the cast, is
            ' caught and dropped, so failures surface only when a member is called.
            Try
                Me.ocx = CType(Me.GetOcx(), OposLineDisplay_CCO.IOPOSLineDisplay)
            Catch ex As System.Exception
            End Try
        End Sub
    End Class

End Namespace
