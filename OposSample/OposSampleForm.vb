''' <summary>
''' Drives four OPOS device controls (fiscal printer, line display, cash drawer and electronic
''' journal) from button clicks on a Windows form, and writes the steps and results into the list
''' box List1. Handlers store device return codes in the shared field rc and mostly pass them to
''' DispErr, which logs OK or ERROR and sets FiscErr. The fiscal printer and line display stay open
''' between clicks. OpenFP_Click or OpenLD_Click therefore has to run before the printing, display
''' and health-check handlers, and CloseFP_Click or CloseLD_Click afterwards. The cash drawer and
''' electronic journal handlers instead open, use and close their device within a single click.
''' </summary>
Friend Class OposSampleForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Error flag written only by DispErr: 0 after a zero return code, 1 after any non-zero code,
    ''' including 114, which DispErr does not print.
    ''' </summary>
    Dim FiscErr As Short
    ''' <summary>
    ''' Return code of the most recent device call, shared by every handler. Each call overwrites
    ''' it, so after a chain such as Open then ClaimDevice it holds only the last result.
    ''' </summary>
    Dim rc As Short


    ''' <summary>
    ''' Runs the fiscal printer's health check and then dumps its common and fiscal-specific
    ''' properties into List1. It opens nothing itself, so it reads the control in whatever state
    ''' OpenFP_Click or CloseFP_Click left it.
    ''' </summary>
    Private Sub CheckFP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckFP.Click
        List1.Items.Add("<< CHECK HEALTH FP >>")

        ' The level argument 3 selects which health check the service runs. The outcome goes to
        ' DispErr here, and its text appears below through CheckHealthText.
        rc = OPOSFiscalPrinter1.CheckHealth(3)
        DispErr(rc)

        ' From here on, each line calls a property getter on the control at the moment it runs and
        ' turns the value into text with &. Boolean properties show as True or False and numbers
        ' in their plain form; the order of lines is only the order of the log.
        List1.Items.Add("************************************************************************")
        List1.Items.Add("Common Properties")
        List1.Items.Add("CapCompareFirmwareVersion : " & OPOSFiscalPrinter1.CapCompareFirmwareVersion)
        List1.Items.Add("CapPowerReporting : " & OPOSFiscalPrinter1.CapPowerReporting)
        List1.Items.Add("CapStatisticsReporting : " & OPOSFiscalPrinter1.CapStatisticsReporting)
        List1.Items.Add("CapUpdateFirmware : " & OPOSFiscalPrinter1.CapUpdateFirmware)
        List1.Items.Add("CapUpdateStatistics : " & OPOSFiscalPrinter1.CapUpdateStatistics)
        List1.Items.Add("CheckHealthText : " & OPOSFiscalPrinter1.CheckHealthText)
        List1.Items.Add("Claimed : " & OPOSFiscalPrinter1.Claimed)
        List1.Items.Add("DeviceEnabled : " & OPOSFiscalPrinter1.DeviceEnabled)
        List1.Items.Add("FreezeEvents : " & OPOSFiscalPrinter1.FreezeEvents)
        List1.Items.Add("PowerNotify : " & OPOSFiscalPrinter1.PowerNotify)
        List1.Items.Add("PowerState : " & OPOSFiscalPrinter1.PowerState)
        ' Four log labels differ from the properties they read: DeviceControl* shows
        ' ControlObject*, DeviceService* shows ServiceObject*, and PhysicalDeviceDescription shows
        ' DeviceDescription. Search by the property name, not the label.
        List1.Items.Add("DeviceControlDescription : " & OPOSFiscalPrinter1.ControlObjectDescription)
        List1.Items.Add("DeviceControlVersion : " & OPOSFiscalPrinter1.ControlObjectVersion)
        List1.Items.Add("DeviceServiceDescription : " & OPOSFiscalPrinter1.ServiceObjectDescription)
        List1.Items.Add("DeviceServiceVersion : " & OPOSFiscalPrinter1.ServiceObjectVersion)
        List1.Items.Add("PhysicalDeviceDescription : " & OPOSFiscalPrinter1.DeviceDescription)
        List1.Items.Add("************************************************************************")
        List1.Items.Add("Specific Properties")
        List1.Items.Add("CapAdditionalHeader : " & OPOSFiscalPrinter1.CapAdditionalHeader)
        List1.Items.Add("CapAdditionalLines : " & OPOSFiscalPrinter1.CapAdditionalLines)
        List1.Items.Add("CapAdditionalTrailer : " & OPOSFiscalPrinter1.CapAdditionalTrailer)
        List1.Items.Add("CapAmountAdjustment : " & OPOSFiscalPrinter1.CapAmountAdjustment)
        List1.Items.Add("CapChangeDue : " & OPOSFiscalPrinter1.CapChangeDue)
        List1.Items.Add("CapCheckTotal : " & OPOSFiscalPrinter1.CapCheckTotal)
        List1.Items.Add("CapCoverSensor : " & OPOSFiscalPrinter1.CapCoverSensor)
        List1.Items.Add("CapDoubleWidth : " & OPOSFiscalPrinter1.CapDoubleWidth)
        List1.Items.Add("CapDuplicateReceipt : " & OPOSFiscalPrinter1.CapDuplicateReceipt)
        List1.Items.Add("CapEmptyReceiptIsVoidable : " & OPOSFiscalPrinter1.CapEmptyReceiptIsVoidable)
        List1.Items.Add("CapFiscalReceiptStation : " & OPOSFiscalPrinter1.CapFiscalReceiptStation)
        List1.Items.Add("CapFiscalReceiptType : " & OPOSFiscalPrinter1.CapFiscalReceiptType)
        List1.Items.Add("CapFixedOutput : " & OPOSFiscalPrinter1.CapFixedOutput)
        List1.Items.Add("CapHasVatTable : " & OPOSFiscalPrinter1.CapHasVatTable)
        List1.Items.Add("CapIndependentHeader : " & OPOSFiscalPrinter1.CapIndependentHeader)
        List1.Items.Add("CapItemList : " & OPOSFiscalPrinter1.CapItemList)
        List1.Items.Add("CapJrnEmptySensor : " & OPOSFiscalPrinter1.CapJrnEmptySensor)
        List1.Items.Add("CapJrnNearEndSensor : " & OPOSFiscalPrinter1.CapJrnNearEndSensor)
        List1.Items.Add("CapJrnPresent : " & OPOSFiscalPrinter1.CapJrnPresent)
        List1.Items.Add("CapMultiContractor : " & OPOSFiscalPrinter1.CapMultiContractor)
        List1.Items.Add("CapNonFiscalMode : " & OPOSFiscalPrinter1.CapNonFiscalMode)
        List1.Items.Add("CapOnlyVoidLastItem : " & OPOSFiscalPrinter1.CapOnlyVoidLastItem)
        List1.Items.Add("CapOrderAdjustmentFirst : " & OPOSFiscalPrinter1.CapOrderAdjustmentFirst)
        List1.Items.Add("CapPackageAdjustment : " & OPOSFiscalPrinter1.CapPackageAdjustment)
        List1.Items.Add("CapPercentAdjustment : " & OPOSFiscalPrinter1.CapPercentAdjustment)
        List1.Items.Add("CapPositiveAdjustment : " & OPOSFiscalPrinter1.CapPositiveAdjustment)
        List1.Items.Add("CapPositiveSubtotalAdjustment : " & OPOSFiscalPrinter1.CapPositiveSubtotalAdjustment)
        List1.Items.Add("CapPostPreLine : " & OPOSFiscalPrinter1.CapPostPreLine)
        List1.Items.Add("CapPowerLossReport : " & OPOSFiscalPrinter1.CapPowerLossReport)
        List1.Items.Add("CapPredefinedPaymentLines : " & OPOSFiscalPrinter1.CapPredefinedPaymentLines)
        List1.Items.Add("CapReceiptNotPaid : " & OPOSFiscalPrinter1.CapReceiptNotPaid)
        List1.Items.Add("CapRecEmptySensor : " & OPOSFiscalPrinter1.CapRecEmptySensor)
        List1.Items.Add("CapRecNearEndSensor : " & OPOSFiscalPrinter1.CapRecNearEndSensor)
        List1.Items.Add("CapRecPresent : " & OPOSFiscalPrinter1.CapRecPresent)
        List1.Items.Add("CapRemainingFiscalMemory : " & OPOSFiscalPrinter1.CapRemainingFiscalMemory)
        List1.Items.Add("CapReservedWord : " & OPOSFiscalPrinter1.CapReservedWord)
        List1.Items.Add("CapSetCurrency : " & OPOSFiscalPrinter1.CapSetCurrency)
        List1.Items.Add("CapSetHeader : " & OPOSFiscalPrinter1.CapSetHeader)
        List1.Items.Add("CapSetPOSID : " & OPOSFiscalPrinter1.CapSetPOSID)
        List1.Items.Add("CapSetStoreFiscalID : " & OPOSFiscalPrinter1.CapSetStoreFiscalID)
        List1.Items.Add("CapSetTrailer : " & OPOSFiscalPrinter1.CapSetTrailer)
        List1.Items.Add("CapSetVatTable : " & OPOSFiscalPrinter1.CapSetVatTable)
        List1.Items.Add("CapSlpEmptySensor : " & OPOSFiscalPrinter1.CapSlpEmptySensor)
        List1.Items.Add("CapSlpFiscalDocument : " & OPOSFiscalPrinter1.CapSlpFiscalDocument)
        List1.Items.Add("CapSlpFullSlip : " & OPOSFiscalPrinter1.CapSlpFullSlip)
        List1.Items.Add("CapSlpNearEndSensor : " & OPOSFiscalPrinter1.CapSlpNearEndSensor)
        List1.Items.Add("CapSlpPresent : " & OPOSFiscalPrinter1.CapSlpPresent)
        List1.Items.Add("CapSlpValidation : " & OPOSFiscalPrinter1.CapSlpValidation)
        List1.Items.Add("CapSubAmountAdjustment : " & OPOSFiscalPrinter1.CapSubAmountAdjustment)
        List1.Items.Add("CapSubPercentAdjustment : " & OPOSFiscalPrinter1.CapSubPercentAdjustment)
        List1.Items.Add("CapSubtotal : " & OPOSFiscalPrinter1.CapSubtotal)
        List1.Items.Add("CapTotalizerType : " & OPOSFiscalPrinter1.CapTotalizerType)
        List1.Items.Add("CapTrainingMode : " & OPOSFiscalPrinter1.CapTrainingMode)
        List1.Items.Add("CapValidateJournal : " & OPOSFiscalPrinter1.CapValidateJournal)
        List1.Items.Add("CapXReport : " & OPOSFiscalPrinter1.CapXReport)
        List1.Items.Add("ActualCurrency : " & OPOSFiscalPrinter1.ActualCurrency)
        List1.Items.Add("AdditionalHeader : " & OPOSFiscalPrinter1.AdditionalHeader)
        List1.Items.Add("AdditionalTrailer : " & OPOSFiscalPrinter1.AdditionalTrailer)
        List1.Items.Add("AmountDecimalPlaces : " & OPOSFiscalPrinter1.AmountDecimalPlaces)
        List1.Items.Add("AsyncMode : " & OPOSFiscalPrinter1.AsyncMode)
        List1.Items.Add("ChangeDue : " & OPOSFiscalPrinter1.ChangeDue)
        List1.Items.Add("CheckTotal : " & OPOSFiscalPrinter1.CheckTotal)
        List1.Items.Add("ContractorId : " & OPOSFiscalPrinter1.ContractorId)
        List1.Items.Add("CountryCode : " & OPOSFiscalPrinter1.CountryCode)
        List1.Items.Add("CoverOpen : " & OPOSFiscalPrinter1.CoverOpen)
        List1.Items.Add("DateType : " & OPOSFiscalPrinter1.DateType)
        List1.Items.Add("DayOpened : " & OPOSFiscalPrinter1.DayOpened)
        List1.Items.Add("DescriptionLength : " & OPOSFiscalPrinter1.DescriptionLength)
        List1.Items.Add("DuplicateReceipt : " & OPOSFiscalPrinter1.DuplicateReceipt)
        List1.Items.Add("ErrorLevel : " & OPOSFiscalPrinter1.ErrorLevel)
        List1.Items.Add("ErrorOutID : " & OPOSFiscalPrinter1.ErrorOutID)
        List1.Items.Add("ErrorState : " & OPOSFiscalPrinter1.ErrorState)
        List1.Items.Add("ErrorStation : " & OPOSFiscalPrinter1.ErrorStation)
        List1.Items.Add("ErrorString : " & OPOSFiscalPrinter1.ErrorString)
        List1.Items.Add("FiscalReceiptStation : " & OPOSFiscalPrinter1.FiscalReceiptStation)
        List1.Items.Add("FiscalReceiptType : " & OPOSFiscalPrinter1.FiscalReceiptType)
        List1.Items.Add("FlagWhenIdle : " & OPOSFiscalPrinter1.FlagWhenIdle)
        List1.Items.Add("JrnEmpty : " & OPOSFiscalPrinter1.JrnEmpty)
        List1.Items.Add("JrnNearEnd : " & OPOSFiscalPrinter1.JrnNearEnd)
        List1.Items.Add("MessageLength : " & OPOSFiscalPrinter1.MessageLength)
        List1.Items.Add("MessageType : " & OPOSFiscalPrinter1.MessageType)
        List1.Items.Add("NumHeaderLines : " & OPOSFiscalPrinter1.NumHeaderLines)
        List1.Items.Add("NumTrailerLines : " & OPOSFiscalPrinter1.NumTrailerLines)
        List1.Items.Add("NumVatRates : " & OPOSFiscalPrinter1.NumVatRates)
        List1.Items.Add("PostLine : " & OPOSFiscalPrinter1.PostLine)
        List1.Items.Add("PredefinedPaymentLines : " & OPOSFiscalPrinter1.PredefinedPaymentLines)
        List1.Items.Add("PreLine : " & OPOSFiscalPrinter1.PreLine)
        List1.Items.Add("PrinterState : " & OPOSFiscalPrinter1.PrinterState)
        List1.Items.Add("QuantityDecimalPlaces : " & OPOSFiscalPrinter1.QuantityDecimalPlaces)
        List1.Items.Add("QuantityLength : " & OPOSFiscalPrinter1.QuantityLength)
        List1.Items.Add("RecEmpty : " & OPOSFiscalPrinter1.RecEmpty)
        List1.Items.Add("RecNearEnd : " & OPOSFiscalPrinter1.RecNearEnd)
        List1.Items.Add("RemainingFiscalMemory : " & OPOSFiscalPrinter1.RemainingFiscalMemory)
        List1.Items.Add("ReservedWord : " & OPOSFiscalPrinter1.ReservedWord)
        List1.Items.Add("SlpEmpty : " & OPOSFiscalPrinter1.SlpEmpty)
        List1.Items.Add("SlpNearEnd : " & OPOSFiscalPrinter1.SlpNearEnd)
        List1.Items.Add("SlipSelection : " & OPOSFiscalPrinter1.SlipSelection)
        List1.Items.Add("TotalizerType : " & OPOSFiscalPrinter1.TotalizerType)
        List1.Items.Add("TrainingModeActive : " & OPOSFiscalPrinter1.TrainingModeActive)

    End Sub

    ''' <summary>
    ''' Same health check and property dump as CheckFP_Click, applied to the line display.
    ''' OpenLD_Click is the handler that opens, claims and enables this control.
    ''' </summary>
    Private Sub CheckLD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckLD.Click
        List1.Items.Add("<< CHECK HEALTH LD >>")

        rc = OPOSLineDisplay1.CheckHealth(3)
        DispErr(rc)

        List1.Items.Add("************************************************************************")
        List1.Items.Add("Common Properties")
        List1.Items.Add("CapCompareFirmwareVersion : " & OPOSLineDisplay1.CapCompareFirmwareVersion)
        List1.Items.Add("CapPowerReporting : " & OPOSLineDisplay1.CapPowerReporting)
        List1.Items.Add("CapStatisticsReporting : " & OPOSLineDisplay1.CapStatisticsReporting)
        List1.Items.Add("CapUpdateFirmware : " & OPOSLineDisplay1.CapUpdateFirmware)
        List1.Items.Add("CapUpdateStatistics : " & OPOSLineDisplay1.CapUpdateStatistics)
        List1.Items.Add("CheckHealthText : " & OPOSLineDisplay1.CheckHealthText)
        List1.Items.Add("Claimed : " & OPOSLineDisplay1.Claimed)
        List1.Items.Add("DeviceEnabled : " & OPOSLineDisplay1.DeviceEnabled)
        List1.Items.Add("FreezeEvents : " & OPOSLineDisplay1.FreezeEvents)
        List1.Items.Add("PowerNotify : " & OPOSLineDisplay1.PowerNotify)
        List1.Items.Add("PowerState : " & OPOSLineDisplay1.PowerState)
        ' Labels map to ControlObject*, ServiceObject* and DeviceDescription the same way as in
        ' the fiscal printer dump.
        List1.Items.Add("DeviceControlDescription : " & OPOSLineDisplay1.ControlObjectDescription)
        List1.Items.Add("DeviceControlVersion : " & OPOSLineDisplay1.ControlObjectVersion)
        List1.Items.Add("DeviceServiceDescription : " & OPOSLineDisplay1.ServiceObjectDescription)
        List1.Items.Add("DeviceServiceVersion : " & OPOSLineDisplay1.ServiceObjectVersion)
        List1.Items.Add("PhysicalDeviceDescription : " & OPOSLineDisplay1.DeviceDescription)
        List1.Items.Add("************************************************************************")
        List1.Items.Add("Specific Properties")
        ' Display-specific values follow. Rows and Columns here tell how much DisplayText_Click
        ' can address, since its second DisplayTextAt call writes to row 1.
        List1.Items.Add("CapBlink : " & OPOSLineDisplay1.CapBlink)
        List1.Items.Add("CapBitmap : " & OPOSLineDisplay1.CapBitmap)
        List1.Items.Add("CapBlinkRate : " & OPOSLineDisplay1.CapBlinkRate)
        List1.Items.Add("CapBrightness : " & OPOSLineDisplay1.CapBrightness)
        List1.Items.Add("CapCharacterSet : " & OPOSLineDisplay1.CapCharacterSet)
        List1.Items.Add("CapCursorType : " & OPOSLineDisplay1.CapCursorType)
        List1.Items.Add("CapCustomGlyph : " & OPOSLineDisplay1.CapCustomGlyph)
        List1.Items.Add("CapDescriptors : " & OPOSLineDisplay1.CapDescriptors)
        List1.Items.Add("CapHMarquee : " & OPOSLineDisplay1.CapHMarquee)
        List1.Items.Add("CapICharWait : " & OPOSLineDisplay1.CapICharWait)
        List1.Items.Add("CapMapCharacterSet : " & OPOSLineDisplay1.CapMapCharacterSet)
        List1.Items.Add("CapReadBack : " & OPOSLineDisplay1.CapReadBack)
        List1.Items.Add("CapReverse : " & OPOSLineDisplay1.CapReverse)
        List1.Items.Add("CapScreenMode : " & OPOSLineDisplay1.CapScreenMode)
        List1.Items.Add("CapVMarquee : " & OPOSLineDisplay1.CapVMarquee)
        List1.Items.Add("BlinkRate : " & OPOSLineDisplay1.BlinkRate)
        List1.Items.Add("CharacterSet : " & OPOSLineDisplay1.CharacterSet)
        List1.Items.Add("CharacterSetList : " & OPOSLineDisplay1.CharacterSetList)
        List1.Items.Add("Columns : " & OPOSLineDisplay1.Columns)
        List1.Items.Add("CurrentWindow : " & OPOSLineDisplay1.CurrentWindow)
        List1.Items.Add("CursorColumn : " & OPOSLineDisplay1.CursorColumn)
        List1.Items.Add("CursorRow : " & OPOSLineDisplay1.CursorRow)
        List1.Items.Add("CursorType : " & OPOSLineDisplay1.CursorType)
        List1.Items.Add("CursorUpdate : " & OPOSLineDisplay1.CursorUpdate)
        List1.Items.Add("CustomGlyphList : " & OPOSLineDisplay1.CustomGlyphList)
        List1.Items.Add("DeviceBrightness : " & OPOSLineDisplay1.DeviceBrightness)
        List1.Items.Add("DeviceColumns : " & OPOSLineDisplay1.DeviceColumns)
        List1.Items.Add("DeviceDescriptors : " & OPOSLineDisplay1.DeviceDescriptors)
        List1.Items.Add("DeviceRows : " & OPOSLineDisplay1.DeviceRows)
        List1.Items.Add("DeviceWindows : " & OPOSLineDisplay1.DeviceWindows)
        List1.Items.Add("GlyphHeight : " & OPOSLineDisplay1.GlyphHeight)
        List1.Items.Add("GlyphWidth : " & OPOSLineDisplay1.GlyphWidth)
        List1.Items.Add("InterCharacterWait : " & OPOSLineDisplay1.InterCharacterWait)
        List1.Items.Add("MapCharacterSet : " & OPOSLineDisplay1.MapCharacterSet)
        List1.Items.Add("MarqueeFormat : " & OPOSLineDisplay1.MarqueeFormat)
        List1.Items.Add("MarqueeRepeatWait : " & OPOSLineDisplay1.MarqueeRepeatWait)
        List1.Items.Add("MarqueeType : " & OPOSLineDisplay1.MarqueeType)
        List1.Items.Add("MarqueeUnitWait : " & OPOSLineDisplay1.MarqueeUnitWait)
        List1.Items.Add("MaximumX : " & OPOSLineDisplay1.MaximumX)
        List1.Items.Add("MaximumY : " & OPOSLineDisplay1.MaximumY)
        List1.Items.Add("Rows : " & OPOSLineDisplay1.Rows)
        List1.Items.Add("ScreenMode : " & OPOSLineDisplay1.ScreenMode)
        List1.Items.Add("ScreenModeList : " & OPOSLineDisplay1.ScreenModeList)

    End Sub

    ''' <summary>
    ''' Shuts the fiscal printer down in the reverse order of OpenFP_Click: disable, release the
    ''' claim, then close.
    ''' </summary>
    Private Sub CloseFP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CloseFP.Click

        List1.Items.Add("<< DISABLE-RELEASE-CLOSE FP >>")
        List1.Items.Add("Disable/Release/Close FiscalPrinter")
        ' Disabling comes first and is a property set with no return code, so its outcome is not
        ' logged.
        OPOSFiscalPrinter1.DeviceEnabled = False

        rc = OPOSFiscalPrinter1.ReleaseDevice()
        ' The rc from ReleaseDevice is overwritten here, so DispErr reports only the result of
        ' Close.
        rc = OPOSFiscalPrinter1.Close()
        DispErr(rc)

    End Sub

    ''' <summary>
    ''' Reverse of OpenLD_Click for the line display: disable, release, close.
    ''' </summary>
    Private Sub CloseLD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CloseLD.Click

        List1.Items.Add("<< DISABLE-RELEASE-CLOSE LD >>")
        List1.Items.Add("Disable/Release/Close LineDisplay")
        OPOSLineDisplay1.DeviceEnabled = False

        ' As in CloseFP_Click, only Close's return code reaches DispErr, because the next
        ' assignment replaces this one.
        rc = OPOSLineDisplay1.ReleaseDevice()
        rc = OPOSLineDisplay1.Close()
        DispErr(rc)

    End Sub

    ''' <summary>
    ''' Works the cash drawer within one click: open, claim, enable, log properties, fire the drawer
    ''' and close it again. No drawer state remains between clicks.
    ''' </summary>
    Private Sub OpenDrawer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenDrawer.Click

        List1.Items.Add("<< OPEN DRAWER >>")
        List1.Items.Add("Open/Claim/Enable CashDrawer")

        ' The string is the device name handed to Open, so it must match a cash drawer entry in
        ' the machine's OPOS configuration.
        rc = OPOSCashDrawer1.Open("CashDrawer1")
        ' The claim waits up to 1000 milliseconds for exclusive access, longer than the 10 used
        ' for the other devices.
        rc = OPOSCashDrawer1.ClaimDevice(1000)
        ' Enabling is a property set with no return code. The message box right after reads the
        ' value back as the only check of this step.
        OPOSCashDrawer1.DeviceEnabled = True

        ' MsgBox is modal, so the handler stops here until the user closes the box.
        MsgBox("Enabled CD = " & OPOSCashDrawer1.DeviceEnabled)

        ' The Success or Failure line tests the rc left by ClaimDevice, the last assignment before
        ' this check. For example, a claim returning 0 prints Success.
        If rc = 0 Then
            List1.Items.Add("Open/Claim/Enable CashDrawer = Success")
        Else
            List1.Items.Add("Open/Claim/Enable CashDrawer = Failure")
        End If

        List1.Items.Add("************************************************************************")
        List1.Items.Add("Common Properties")
        List1.Items.Add("CapCompareFirmwareVersion : " & OPOSCashDrawer1.CapCompareFirmwareVersion)
        List1.Items.Add("CapPowerReporting : " & OPOSCashDrawer1.CapPowerReporting)
        List1.Items.Add("CapStatisticsReporting : " & OPOSCashDrawer1.CapStatisticsReporting)
        List1.Items.Add("CapUpdateFirmware : " & OPOSCashDrawer1.CapUpdateFirmware)
        List1.Items.Add("CapUpdateStatistics : " & OPOSCashDrawer1.CapUpdateStatistics)
        List1.Items.Add("CheckHealthText : " & OPOSCashDrawer1.CheckHealthText)
        List1.Items.Add("Claimed : " & OPOSCashDrawer1.Claimed)
        List1.Items.Add("DeviceEnabled : " & OPOSCashDrawer1.DeviceEnabled)
        List1.Items.Add("FreezeEvents : " & OPOSCashDrawer1.FreezeEvents)
        List1.Items.Add("PowerNotify : " & OPOSCashDrawer1.PowerNotify)
        List1.Items.Add("PowerState : " & OPOSCashDrawer1.PowerState)
        List1.Items.Add("DeviceControlDescription : " & OPOSCashDrawer1.ControlObjectDescription)
        List1.Items.Add("DeviceControlVersion : " & OPOSCashDrawer1.ControlObjectVersion)
        List1.Items.Add("DeviceServiceDescription : " & OPOSCashDrawer1.ServiceObjectDescription)
        List1.Items.Add("DeviceServiceVersion : " & OPOSCashDrawer1.ServiceObjectVersion)
        List1.Items.Add("PhysicalDeviceDescription : " & OPOSCashDrawer1.DeviceDescription)
        List1.Items.Add("************************************************************************")
        List1.Items.Add("Specific Properties")
        ' Drawer-specific values. DrawerOpened is read here, before OpenDrawer runs below.
        List1.Items.Add("CapStatus : " & OPOSCashDrawer1.CapStatus)
        List1.Items.Add("CapStatusMultiDrawerDetect : " & OPOSCashDrawer1.CapStatusMultiDrawerDetect)
        List1.Items.Add("DrawerOpened : " & OPOSCashDrawer1.DrawerOpened)
        List1.Items.Add("************************************************************************")
        List1.Items.Add("Performing OpenDrawer() method")

        ' Fires the drawer; its return code is logged right away.
        rc = OPOSCashDrawer1.OpenDrawer()
        DispErr(rc)

        List1.Items.Add("************************************************************************")
        List1.Items.Add("Performing Close() method")

        ' Close ends the handler, so the next click reopens the drawer from scratch.
        rc = OPOSCashDrawer1.Close()
        DispErr(rc)

    End Sub

    ''' <summary>
    ''' Opens, claims and enables the fiscal printer and leaves it that way. The printing, Z report
    ''' and health-check handlers rely on this until CloseFP_Click runs.
    ''' </summary>
    Private Sub OpenFP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenFP.Click

        List1.Items.Add("<< OPEN-CLAIM-ENABLE FP >>")
        List1.Items.Add("Open/Claim/Enable FiscalPrinter")

        ' Device name looked up by the OPOS layer; it must match a configured fiscal printer
        ' entry.
        rc = OPOSFiscalPrinter1.Open("FiscalPrinter1")
        ' The claim waits at most 10 milliseconds for the device.
        rc = OPOSFiscalPrinter1.ClaimDevice(10)
        OPOSFiscalPrinter1.DeviceEnabled = True

        MsgBox("Enabled FP = " & OPOSFiscalPrinter1.DeviceEnabled)

        ' As in OpenDrawer_Click, the result line reflects rc from ClaimDevice only.
        If rc = 0 Then
            List1.Items.Add("Open/Claim/Enable FiscalPrinter = Success")
        Else
            List1.Items.Add("Open/Claim/Enable FiscalPrinter = Failure")
        End If

    End Sub

    ''' <summary>
    ''' Same open, claim and enable sequence as OpenFP_Click, for the line display that
    ''' DisplayText_Click and CheckLD_Click then use.
    ''' </summary>
    Private Sub OpenLD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenLD.Click

        List1.Items.Add("<< OPEN-CLAIM-ENABLE LD >> ")
        List1.Items.Add("Open/Claim/Enable LineDisplay")

        rc = OPOSLineDisplay1.Open("LineDisplay1")
        rc = OPOSLineDisplay1.ClaimDevice(10)
        OPOSLineDisplay1.DeviceEnabled = True

        MsgBox("Enabled LD = " & OPOSLineDisplay1.DeviceEnabled)

        If rc = 0 Then
            List1.Items.Add("Open/Claim/Enable LineDisplay = Success")
        Else
            List1.Items.Add("Open/Claim/Enable LineDisplay = Failure")
        End If

    End Sub

    ''' <summary>
    ''' Runs a whole electronic journal session in one click: open, claim, enable, property dump,
    ''' two PrintContent calls, two QueryContent calls and four marker lookups, then disable,
    ''' release and close.
    ''' </summary>
    Private Sub QueryContent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles QueryContent.Click

        ' Receive the marker strings returned by RetrieveMarkerByDateTime. Both start as Nothing,
        ' which & turns into an empty string if a call leaves them unset.
        Dim strFrom, strTo As String

        List1.Items.Add("<< OPEN-CLAIM-ENABLE EJ >>")
        List1.Items.Add("Open/Claim/Enable ElectronicJournal")

        ' Device name looked up in the OPOS configuration. The claim below uses the same
        ' 10-millisecond timeout as the printer and display.
        rc = OPOSElectronicJournal1.Open("ElectronicJournal1")
        rc = OPOSElectronicJournal1.ClaimDevice(10)
        OPOSElectronicJournal1.DeviceEnabled = True

        MsgBox("Enabled EJ = " & OPOSElectronicJournal1.DeviceEnabled)

        If rc = 0 Then
            List1.Items.Add("Open/Claim/Enable ElectronicJournal = Success")
        Else
            List1.Items.Add("Open/Claim/Enable ElectronicJournal = Failure")
        End If

        ' Property dump as in the other handlers; the same label-to-property mapping applies to
        ' the four Device and Physical lines.
        List1.Items.Add("************************************************************************")
        List1.Items.Add("Common Properties")
        List1.Items.Add("CapCompareFirmwareVersion : " & OPOSElectronicJournal1.CapCompareFirmwareVersion)
        List1.Items.Add("CapPowerReporting : " & OPOSElectronicJournal1.CapPowerReporting)
        List1.Items.Add("CapStatisticsReporting : " & OPOSElectronicJournal1.CapStatisticsReporting)
        List1.Items.Add("CapUpdateFirmware : " & OPOSElectronicJournal1.CapUpdateFirmware)
        List1.Items.Add("CapUpdateStatistics : " & OPOSElectronicJournal1.CapUpdateStatistics)
        List1.Items.Add("CheckHealthText : " & OPOSElectronicJournal1.CheckHealthText)
        List1.Items.Add("Claimed : " & OPOSElectronicJournal1.Claimed)
        List1.Items.Add("DeviceEnabled : " & OPOSElectronicJournal1.DeviceEnabled)
        List1.Items.Add("FreezeEvents : " & OPOSElectronicJournal1.FreezeEvents)
        List1.Items.Add("PowerNotify : " & OPOSElectronicJournal1.PowerNotify)
        List1.Items.Add("PowerState : " & OPOSElectronicJournal1.PowerState)
        List1.Items.Add("DeviceControlDescription : " & OPOSElectronicJournal1.ControlObjectDescription)
        List1.Items.Add("DeviceControlVersion : " & OPOSElectronicJournal1.ControlObjectVersion)
        List1.Items.Add("DeviceServiceDescription : " & OPOSElectronicJournal1.ServiceObjectDescription)
        List1.Items.Add("DeviceServiceVersion : " & OPOSElectronicJournal1.ServiceObjectVersion)
        List1.Items.Add("PhysicalDeviceDescription : " & OPOSElectronicJournal1.DeviceDescription)
        List1.Items.Add("************************************************************************")
        List1.Items.Add("Specific Properties")
        List1.Items.Add("AsyncMode : " & OPOSElectronicJournal1.AsyncMode)
        List1.Items.Add("CapAddMarker : " & OPOSElectronicJournal1.CapAddMarker)
        List1.Items.Add("CapErasableMedium : " & OPOSElectronicJournal1.CapErasableMedium)
        List1.Items.Add("CapInitializeMedium : " & OPOSElectronicJournal1.CapInitializeMedium)
        List1.Items.Add("CapMediumIsAvailable : " & OPOSElectronicJournal1.CapMediumIsAvailable)
        List1.Items.Add("CapPrintContent : " & OPOSElectronicJournal1.CapPrintContent)
        List1.Items.Add("CapPrintContentFile : " & OPOSElectronicJournal1.CapPrintContentFile)
        List1.Items.Add("CapRetrieveCurrentMarker : " & OPOSElectronicJournal1.CapRetrieveCurrentMarker)
        List1.Items.Add("CapRetrieveMarker : " & OPOSElectronicJournal1.CapRetrieveMarker)
        List1.Items.Add("CapRetrieveMarkerByDateTime : " & OPOSElectronicJournal1.CapRetrieveMarkerByDateTime)
        List1.Items.Add("CapRetrieveMarkersDateTime : " & OPOSElectronicJournal1.CapRetrieveMarkersDateTime)
        List1.Items.Add("CapStation : " & OPOSElectronicJournal1.CapStation)
        List1.Items.Add("CapStorageEnabled : " & OPOSElectronicJournal1.CapStorageEnabled)
        List1.Items.Add("CapSuspendPrintContent : " & OPOSElectronicJournal1.CapSuspendPrintContent)
        List1.Items.Add("CapSuspendQueryContent : " & OPOSElectronicJournal1.CapSuspendQueryContent)
        List1.Items.Add("CapWaterMark : " & OPOSElectronicJournal1.CapWaterMark)
        List1.Items.Add("FlagWhenIdle : " & OPOSElectronicJournal1.FlagWhenIdle)
        List1.Items.Add("MediumFreeSpace : " & OPOSElectronicJournal1.MediumFreeSpace)
        List1.Items.Add("MediumID : " & OPOSElectronicJournal1.MediumID)
        List1.Items.Add("MediumIsAvailable : " & OPOSElectronicJournal1.MediumIsAvailable)
        List1.Items.Add("MediumSize : " & OPOSElectronicJournal1.MediumSize)
        List1.Items.Add("Station : " & OPOSElectronicJournal1.Station)
        List1.Items.Add("StorageEnabled : " & OPOSElectronicJournal1.StorageEnabled)
        List1.Items.Add("Suspended : " & OPOSElectronicJournal1.Suspended)
        List1.Items.Add("WaterMark : " & OPOSElectronicJournal1.WaterMark)

        List1.Items.Add("<< PRINT CONTENT >>")

        List1.Items.Add("Performing PrintContent() DATE method")

        ' PrintContent takes a from marker and a to marker. This pair is six-character strings and
        ' the next pair ten-character ones; the log labels them DATE and NUMBER.
        rc = OPOSElectronicJournal1.PrintContent("300114", "300114")
        DispErr(rc)

        List1.Items.Add("Performing PrintContent() NUMBER method")

        rc = OPOSElectronicJournal1.PrintContent("0001300114", "0003300114")
        DispErr(rc)

        List1.Items.Add("<< QUERY CONTENT >>")

        List1.Items.Add("Performing QueryContent() DATE method")

        ' QueryContent takes a file name first and then the same from and to markers as the
        ' PrintContent calls above, so each range is both printed and written to a file.
        rc = OPOSElectronicJournal1.QueryContent("ejd300114.txt", "300114", "300114")
        DispErr(rc)

        List1.Items.Add("Performing QueryContent() NUMBER method")

        ' The NUMBER range is written under a different file name from the DATE query.
        rc = OPOSElectronicJournal1.QueryContent("ejn300114.txt", "0001300114", "0003300114")
        DispErr(rc)

        List1.Items.Add("<< RETRIEVE MARKER BY DATE TIME >>")

        List1.Items.Add("Performing RetrieveMarkerByDateTime() method")

        ' Arguments are marker type, a 14-character date-time string, a marker number and the
        ' string that receives the result. Type 1 fills strFrom and type 2 fills strTo.
        rc = OPOSElectronicJournal1.RetrieveMarkerByDateTime(1 _
                                                     , "20140130000000" _
                                                     , "" _
                                                     , strFrom)
        List1.Items.Add("RetrieveMarkerByDateTime - date - strFrom: " & strFrom)

        DispErr(rc)

        List1.Items.Add("Performing RetrieveMarkerByDateTime() method")

        rc = OPOSElectronicJournal1.RetrieveMarkerByDateTime(2 _
                                                     , "20140130000000" _
                                                     , "" _
                                                     , strTo)
        List1.Items.Add("RetrieveMarkerByDateTime - date - strTo: " & strTo)

        DispErr(rc)

        List1.Items.Add("Performing RetrieveMarkerByDateTime() method")

        ' Same lookup with a marker number given. The log labels these two calls number and the
        ' earlier two date; the third argument is the only difference between them. strFrom is
        ' overwritten, so the value from the first call survives only in the log.
        rc = OPOSElectronicJournal1.RetrieveMarkerByDateTime(1 _
                                                     , "20140130000000" _
                                                     , "0001" _
                                                     , strFrom)
        List1.Items.Add("RetrieveMarkerByDateTime - number - strFrom: " & strFrom)

        DispErr(rc)

        List1.Items.Add("Performing RetrieveMarkerByDateTime() method")

        ' Pairs with the call above: type 2 with 0003 fills strTo, mirroring type 1 with 0001.
        rc = OPOSElectronicJournal1.RetrieveMarkerByDateTime(2 _
                                                     , "20140130000000" _
                                                     , "0003" _
                                                     , strTo)
        List1.Items.Add("RetrieveMarkerByDateTime - number - strTo: " & strTo)

        DispErr(rc)

        List1.Items.Add("<< DISABLE-RELEASE-CLOSE EJ >>")
        List1.Items.Add("Disable/Release/Close ElectronicJournal")

        ' Shutdown mirrors CloseFP_Click: disable, release, close.
        OPOSElectronicJournal1.DeviceEnabled = False

        rc = OPOSElectronicJournal1.ReleaseDevice()
        ' Only Close's return code reaches DispErr, since it replaces the ReleaseDevice result in
        ' rc.
        rc = OPOSElectronicJournal1.Close()
        DispErr(rc)

    End Sub

    ''' <summary>
    ''' Writes test text to the line display, which must already be opened, claimed and enabled by
    ''' OpenLD_Click. Each call's code goes to DispErr.
    ''' </summary>
    Private Sub DisplayText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DisplayText.Click

        List1.Items.Add("<< CLEAR TEXT >>")
        List1.Items.Add("Performing ClearText() method")

        ' Clearing first means the text below is written on an empty display.
        rc = OPOSLineDisplay1.ClearText()
        DispErr(rc)

        List1.Items.Add("<< DISPLAY TEXT >>")
        List1.Items.Add("Performing DisplayText() method")

        ' DisplayText writes at the current cursor position. The last argument 0 is the attribute
        ' value, passed unchanged to all three writes.
        rc = OPOSLineDisplay1.DisplayText("TEST LINE DISPLAY", 0)
        DispErr(rc)

        List1.Items.Add("<< DISPLAY TEXT AT >>")
        List1.Items.Add("Performing DisplayTextAt() method")

        ' DisplayTextAt takes row, column, text and attribute, so this writes starting at row 0,
        ' column 0.
        rc = OPOSLineDisplay1.DisplayTextAt(0, 0, "TEST LINE DISPLAY 1", 0)
        DispErr(rc)
        List1.Items.Add("Performing DisplayTextAt() method")

        ' Row 1 needs a display with at least two rows, as reported by Rows in CheckLD_Click. The
        ' text is 19 characters long, to compare with Columns.
        rc = OPOSLineDisplay1.DisplayTextAt(1, 0, "TEST LINE DISPLAY 2", 0)
        DispErr(rc)
    End Sub

    ''' <summary>
    ''' Prints fiscal receipts along one of two fixed scripts, picked by the length of a DirectIO
    ''' status reply. The long-reply branch prints a sale and reads printer ID, date, Z counter and
    ''' receipt number. It builds requests from these, prints a return receipt and a second sale,
    ''' then queries four totals. The short-reply branch prints one receipt exercising item,
    ''' adjustment, refund, subtotal, payment and not-paid calls. Both finish by reading the printer
    ''' ID again.
    ''' </summary>
    Private Sub FiscalReceipt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FiscalReceipt.Click

        ' Scratch integer used for the incremented Z counter and for the numeric reply of each
        ' returnable or voidable check.
        Dim j As Integer
        ' Price and UnitPrice are equal, 1.5, so every item line is priced at one unit price.
        Dim Price As Decimal = 1.5D
        Dim UnitPrice As Decimal = 1.5D
        Dim RefundAmount As Decimal
        Dim Total As Decimal
        Dim AdjustmentAmount As Decimal
        Dim PaymentAmount, NotPaidAmount As Decimal

        Dim Data As String

        ' Set by the reply-length test below and decides which receipt branch runs. RTType is
        ' assigned only when this becomes True and is read only inside that branch.
        Dim RTModel As Boolean
        Dim RTType As String
        Dim PrinterId As String
        Dim ZRep As String
        Dim FiscalRec As String
        Dim PrinterDate As String

        List1.Items.Add("<< FISCAL RECEIPT >>")
        List1.Items.Add("Performing ResetPrinter() method")

        ' ResetPrinter comes first here, as in the non-fiscal and Z report handlers, so each
        ' script begins from the printer's reset state.
        rc = OPOSFiscalPrinter1.ResetPrinter()
        DispErr(rc)

        ' These amounts feed only the non-RT flow. Total 60 is split into 45 paid (PaymentAmount)
        ' and 15 not paid (NotPaidAmount), and 45 + 15 = 60.
        AdjustmentAmount = 0.5D
        RefundAmount = 15
        Total = 60
        PaymentAmount = 45
        NotPaidAmount = 15
        ' Defaults to the non-RT path; only a reply of 30 or more characters below switches it.
        RTModel = False


        'Check for RT nr. interface
        List1.Items.Add("Performing DirectIO() method - RT status")
        ' Data goes in as the request and comes back as the reply. DirectIO takes it by reference,
        ' which is why it is logged after the call as Object.
        Data = "01"
        rc = OPOSFiscalPrinter1.DirectIO(0, 1138, Data)
        DispErr(rc)

        List1.Items.Add("Object: " & Data)

        'Check the answer. If it's too short, probably lacks of the RT.
        If (Data.Length >= 30) Then
            ' The test is inclusive: a reply of exactly 30 characters takes this branch, one of 29
            ' takes the Else branch. DispErr above only logs, so a failing DirectIO still reaches
            ' this test with whatever Data holds.
            List1.Items.Add("Printer is RT model")
            RTModel = True

            'Get RT type and save it
            RTType = Data.Substring(2, 1)
            List1.Items.Add("RT type : " & RTType)
        Else
            List1.Items.Add("Printer is NOT RT model")
        End If

        ' Long-reply branch: each step feeds later ones, so reordering the GetData calls or the
        ' receipts changes the requests sent to the printer.
        If (RTModel) Then

            List1.Items.Add("Performing BeginFiscalReceipt() method")

            ' Each receipt below is bracketed by BeginFiscalReceipt and EndFiscalReceipt; items,
            ' refunds and totals are only sent between the two.
            rc = OPOSFiscalPrinter1.BeginFiscalReceipt(False)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItem() method")

            ' Arguments are description, price, quantity, VAT info, unit price and unit name. This
            ' branch passes quantity 1000 where the other branch passes 10000.
            rc = OPOSFiscalPrinter1.PrintRecItem("Article1", Price, 1000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecTotal() method")

            ' Total and payment are both Price, 1.5, so the payment covers the receipt exactly.
            rc = OPOSFiscalPrinter1.PrintRecTotal(Price, Price, "0Payment")
            DispErr(rc)

            List1.Items.Add("Performing EndFiscalReceipt() method")


            rc = OPOSFiscalPrinter1.EndFiscalReceipt(False)
            DispErr(rc)

            'Get Printer ID 
            List1.Items.Add("Performing GetData() method")

            ' GetData fills Data by reference; selector 9 is the read the log labels Printer ID.
            ' The reply is used only through fixed substrings, so it needs at least 10 characters
            ' or Substring throws ArgumentOutOfRangeException.
            rc = OPOSFiscalPrinter1.GetData(9, 0, Data)
            If rc = 0 Then List1.Items.Add("GetData - Printer ID: " & Data)
            DispErr(rc)

            ' Splits the reply by zero-based position into characters 0 to 1, 2 to 3, and 4 to 9.
            ' Anything from index 10 on is ignored.
            Dim PInfo_1 As String = Data.Substring(0, 2)
            Dim PInfo_3 As String = Data.Substring(4, 6)
            Dim PInfo_2 As String = Data.Substring(2, 2)

            ' Reorders the slices with RTType between them. For a reply AABBCCCCCC and RTType R
            ' the result is BBRAACCCCCC, eleven characters.
            PrinterId = PInfo_2 + RTType + PInfo_1 + PInfo_3
            List1.Items.Add("Printer Id: " & PrinterId)

            List1.Items.Add("Performing GetDate() method")

            rc = OPOSFiscalPrinter1.GetDate(Data)
            If rc = 0 Then List1.Items.Add("GetDate: " & Data)
            DispErr(rc)

            ' Keeps the first 8 characters of the GetDate reply; a shorter reply makes Substring
            ' throw. This value goes into both check requests and both DirectIO print lines.
            PrinterDate = Data.Substring(0, 8)
            List1.Items.Add("Date: " & PrinterDate)

            'Get Z Report, so that I can address VoidDocument
            List1.Items.Add("Performing GetData() method")

            ' Selector 7 is the read the log labels Z Report. The reply must be digits only,
            ' because it is converted to an integer below.
            rc = OPOSFiscalPrinter1.GetData(7, 0, Data)
            If rc = 0 Then List1.Items.Add("GetData - Z Report: " & Data)
            DispErr(rc)

            ZRep = Data

            'Increment Z Report number
            j = System.Convert.ToInt32(ZRep) + 1
            ' The counter is parsed, increased by one and padded with D4 to at least four digits:
            ' 0041 becomes 42 and then 0042, while 9999 becomes 10000 and stays five digits. A
            ' non-numeric reply makes Convert.ToInt32 throw FormatException. The incremented
            ' value, not the one read, is used in every request below.
            ZRep = j.ToString("D4")
            List1.Items.Add("Z Report: " & ZRep)

            'Get Fiscal Rec, so that I can check if the document is returnable
            List1.Items.Add("Performing GetData() method")

            ' Selector 20 returns the number the log calls Fiscal Rec. It is read after the first
            ' sale, so it refers to that receipt.
            rc = OPOSFiscalPrinter1.GetData(20, 0, Data)
            If rc = 0 Then List1.Items.Add("GetData - Fiscal Rec: " & Data)
            DispErr(rc)

            ' Used unchanged in the returnable request and the REFUND line, then read again after
            ' the second sale for the void requests.
            FiscalRec = Data
            List1.Items.Add("Rec Num: " & Data)

            'CHECK IF DOCUMENT CAN BE RETURNED
            List1.Items.Add("Performing DirectIO() method - Check document is returnable")

            ' The request concatenates a leading 1, PrinterId, date, receipt number and
            ' incremented Z counter with no separators. The later voidable check sends the same
            ' layout with a leading 2, the only difference between the two requests.
            Data = "1" & PrinterId & PrinterDate & FiscalRec & ZRep
            List1.Items.Add("strBuff: " & Data)

            ' The reply replaces Data and is parsed as an integer below.
            rc = OPOSFiscalPrinter1.DirectIO(0, 9205, Data)
            DispErr(rc)

            List1.Items.Add("Object: " & Data)

            'Interpret the answer
            j = System.Convert.ToInt32(Data)
            ' Only a reply parsing to exactly 0 counts as returnable; any other integer logs NOT
            ' returnable. Text that is not an integer makes Convert.ToInt32 throw before this
            ' test. The outcome is only logged, and the return receipt below is printed either
            ' way.
            If (j = 0) Then
                List1.Items.Add("Document returnable")
            Else
                List1.Items.Add("Document NOT returnable")
            End If

            'PRINT AND SEND DOCUMENT TO TXS
            List1.Items.Add("DirectIO (Return document print)")

            ' Built from a fixed prefix, the word REFUND and the four values used in the check,
            ' this time separated by single spaces. With Z counter 0042 and receipt 0005 it reads
            ' 0140001REFUND 0042 0005, followed by the date and printer ID.
            Data = "0140001" & "REFUND " & ZRep & " " & FiscalRec & " " & PrinterDate & " " & PrinterId
            List1.Items.Add("strBuff: " & Data)

            ' Sent with the same DirectIO command later used for the VOID line. Data is replaced
            ' by the reply, which is logged after the call.
            rc = OPOSFiscalPrinter1.DirectIO(0, 1078, Data)
            DispErr(rc)

            List1.Items.Add("Object: " & Data)

            'Start a return document
            List1.Items.Add("Performing BeginFiscalReceipt() method")

            ' The only BeginFiscalReceipt call passing True. The return receipt it starts is
            ' closed by EndFiscalReceipt three steps later.
            rc = OPOSFiscalPrinter1.BeginFiscalReceipt(True)
            DispErr(rc)

            'Print a refund of an article
            List1.Items.Add("Performing PrintRecRefund() method")

            ' Refunds Price, 1.5, matching the sale above, with VAT info 0 as in every item call
            ' here.
            rc = OPOSFiscalPrinter1.PrintRecRefund("Article1 refund", Price, 0)
            DispErr(rc)

            'Print relative total
            List1.Items.Add("Performing PrintRecTotal() method")

            ' Total and payment again equal Price, so the return receipt balances. The payment
            ' description differs from the one used on sales.
            rc = OPOSFiscalPrinter1.PrintRecTotal(Price, Price, "0Contante")
            DispErr(rc)

            'Close return document
            List1.Items.Add("Performing EndFiscalReceipt() method")
            rc = OPOSFiscalPrinter1.EndFiscalReceipt(False)
            DispErr(rc)

            '-- Create another document (full) --
            List1.Items.Add("Performing BeginFiscalReceipt() method")
            ' A second sale with the same arguments as the first. The receipt number read after it
            ' is the one the voidable check refers to.
            rc = OPOSFiscalPrinter1.BeginFiscalReceipt(False)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItem() method")

            rc = OPOSFiscalPrinter1.PrintRecItem("Article1", Price, 1000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecTotal() method")

            rc = OPOSFiscalPrinter1.PrintRecTotal(Price, Price, "0Payment")
            DispErr(rc)

            List1.Items.Add("Performing EndFiscalReceipt() method")


            rc = OPOSFiscalPrinter1.EndFiscalReceipt(False)
            DispErr(rc)

            'Get Fiscal Rec, so that I can check if the document is voidable
            List1.Items.Add("Performing GetData() method")

            ' Read again after the second sale, so the void requests carry this later value
            ' instead of the one used for the refund.
            rc = OPOSFiscalPrinter1.GetData(20, 0, Data)
            If rc = 0 Then List1.Items.Add("GetData - Fiscal Rec: " & Data)
            DispErr(rc)

            FiscalRec = Data
            List1.Items.Add("Rec Num: " & Data)

            'CHECK IF DOCUMENT CAN BE VOIDED
            List1.Items.Add("Performing DirectIO() method - Check document is voidable")

            ' Same layout as the returnable request, with a leading 2 instead of 1. ZRep is not
            ' reread, so both requests carry the same incremented counter.
            Data = "2" & PrinterId & PrinterDate & FiscalRec & ZRep
            List1.Items.Add("strBuff: " & Data)

            rc = OPOSFiscalPrinter1.DirectIO(0, 9205, Data)
            DispErr(rc)

            List1.Items.Add("Object: " & Data)

            'Interpret the answer
            j = System.Convert.ToInt32(Data)
            ' Same parsing rule as the returnable check: 0 means voidable, any other integer not,
            ' and non-integer text throws. The VOID line below is sent regardless of the answer.
            If (j = 0) Then
                List1.Items.Add("Document voidable")
            Else
                List1.Items.Add("Document NOT voidable")
            End If

            'PRINT AND SEND DOCUMENT TO TXS
            List1.Items.Add("DirectIO (Void document print)")

            ' Same layout as the REFUND line, with the word VOID and the newer receipt number.
            Data = "0140001" & "VOID " & ZRep & " " & FiscalRec & " " & PrinterDate & " " & PrinterId
            List1.Items.Add("strBuff: " & Data)

            rc = OPOSFiscalPrinter1.DirectIO(0, 1078, Data)
            DispErr(rc)

            List1.Items.Add("Object: " & Data)

            'Additional total
            Data = "3600"
            ' Each of the four reads resets Data to its request string, because the previous call
            ' replaced Data with its reply. Without the reset, the next call would send the old
            ' reply.
            rc = OPOSFiscalPrinter1.DirectIO(0, 2050, Data)
            DispErr(rc)
            List1.Items.Add("Total return - daily: " & Data)

            Data = "3800"
            rc = OPOSFiscalPrinter1.DirectIO(0, 2050, Data)
            DispErr(rc)
            List1.Items.Add("Total return - grand total: " & Data)

            Data = "3700"
            rc = OPOSFiscalPrinter1.DirectIO(0, 2050, Data)
            DispErr(rc)
            List1.Items.Add("Total void - daily: " & Data)

            Data = "3900"
            rc = OPOSFiscalPrinter1.DirectIO(0, 2050, Data)
            DispErr(rc)
            List1.Items.Add("Total void - grand total: " & Data)

        Else
            ' Short-reply branch: a single receipt in which most additions are followed by the
            ' matching void. Article1, Article2, Article4 and Article5 are left as sales.
            List1.Items.Add("Performing BeginFiscalReceipt() method")

            rc = OPOSFiscalPrinter1.BeginFiscalReceipt(False)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecMessage() method")

            ' Free-text lines go between item calls; the same message is printed four times along
            ' the receipt.
            rc = OPOSFiscalPrinter1.PrintRecMessage("*** PRINT REC MESSAGE ***")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItem() method")

            ' Quantity here is 10000, against 1000 in the RT sale; price and unit price are both
            ' 1.5.
            rc = OPOSFiscalPrinter1.PrintRecItem("Article1", Price, 10000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecMessage() method")

            rc = OPOSFiscalPrinter1.PrintRecMessage("*** PRINT REC MESSAGE ***")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecSubtotal() method")

            ' The first subtotal is passed Price, 1.5, after one item; the second, further down,
            ' is passed Total, 60.
            rc = OPOSFiscalPrinter1.PrintRecSubtotal(Price)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItem() method")

            rc = OPOSFiscalPrinter1.PrintRecItem("Article2", Price, 10000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItemAdjustment() method")

            ' Adjustment type 1 is sent with the discount text and type 2 with the surcharge text,
            ' each for 0.5. Each is cancelled right after by the void call with the same type and
            ' amount.
            rc = OPOSFiscalPrinter1.PrintRecItemAdjustment(1, "Amount Discount", AdjustmentAmount, 0)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItemAdjustmentVoid() method")

            rc = OPOSFiscalPrinter1.PrintRecItemAdjustmentVoid(1, "Void Amount Discount", AdjustmentAmount, 0)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItemAdjustment() method")

            rc = OPOSFiscalPrinter1.PrintRecItemAdjustment(2, "Amount Surcharge", AdjustmentAmount, 0)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItemAdjustmentVoid() method")

            rc = OPOSFiscalPrinter1.PrintRecItemAdjustmentVoid(2, "Void Amount Surcharge", AdjustmentAmount, 0)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItem() method")

            rc = OPOSFiscalPrinter1.PrintRecItem("Article3", Price, 10000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItemVoid() method")

            ' Voids Article3 with the same price, quantity, VAT info and unit price it was sold
            ' with.
            rc = OPOSFiscalPrinter1.PrintRecItemVoid("Void Article3", Price, 10000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItem() method")

            rc = OPOSFiscalPrinter1.PrintRecItem("Article4", Price, 10000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItemRefund() method")

            ' Refunds Article4 and then voids that refund with identical arguments, so Article4
            ' remains sold.
            rc = OPOSFiscalPrinter1.PrintRecItemRefund("Refund Article4", Price, 10000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItemRefundVoid() method")

            rc = OPOSFiscalPrinter1.PrintRecItemRefundVoid("Void Refund Article4", Price, 10000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecItem() method")

            rc = OPOSFiscalPrinter1.PrintRecItem("Article5", Price, 10000, 0, UnitPrice, "")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecRefund() method")

            ' Amount refund of RefundAmount, 15, voided straight after with the same amount.
            rc = OPOSFiscalPrinter1.PrintRecRefund("Refund Article5", RefundAmount, 0)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecRefundVoid() method")

            rc = OPOSFiscalPrinter1.PrintRecRefundVoid("Void Refund Article5", RefundAmount, 0)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecMessage() method")

            rc = OPOSFiscalPrinter1.PrintRecMessage("*** PRINT REC MESSAGE ***")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecSubtotal() method")

            ' Passes Total, 60, as the subtotal value.
            rc = OPOSFiscalPrinter1.PrintRecSubtotal(Total)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecSubtotalAdjustment() method")

            ' Subtotal adjustments follow the same pairing as the item adjustments: type 1
            ' discount and type 2 surcharge of 0.5. Each is undone by PrintRecSubtotalAdjustVoid
            ' with the same type and amount.
            rc = OPOSFiscalPrinter1.PrintRecSubtotalAdjustment(1, "Amount Discount", AdjustmentAmount)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecSubtotalAdjustVoid() method")

            rc = OPOSFiscalPrinter1.PrintRecSubtotalAdjustVoid(1, AdjustmentAmount)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecSubtotalAdjustment() method")

            rc = OPOSFiscalPrinter1.PrintRecSubtotalAdjustment(2, "Amount Surcharge", AdjustmentAmount)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecSubtotalAdjustVoid() method")

            rc = OPOSFiscalPrinter1.PrintRecSubtotalAdjustVoid(2, AdjustmentAmount)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecTotal() method")

            ' Total 60 with payment 45 leaves a balance of 15 on the receipt, which the not-paid
            ' line below records.
            rc = OPOSFiscalPrinter1.PrintRecTotal(Total, PaymentAmount, "Payment")
            DispErr(rc)

            List1.Items.Add("Performing PrintRecNotPaid() method")

            rc = OPOSFiscalPrinter1.PrintRecNotPaid("NOT PAID", NotPaidAmount)
            DispErr(rc)

            List1.Items.Add("Performing PrintRecMessage() method")

            rc = OPOSFiscalPrinter1.PrintRecMessage("*** PRINT REC MESSAGE ***")
            DispErr(rc)

            List1.Items.Add("Printing barcode")
            ' Goes through executeDirectIO, which logs its return code. The data string is a
            ' literal, so any reply written back is not kept.
            executeDirectIO(1075, "010803111200002801234567890")

            List1.Items.Add("Performing EndFiscalReceipt() method")


            ' Closes the single non-RT receipt after the barcode line.
            rc = OPOSFiscalPrinter1.EndFiscalReceipt(False)
            DispErr(rc)

        End If

        List1.Items.Add("<< GET DATA >>")

        ' Runs after either branch. Unlike the guarded reads in the RT branch, this one is not
        ' passed to DispErr and logs Data whatever rc is.
        rc = OPOSFiscalPrinter1.GetData(9, 0, Data)
        List1.Items.Add("GetData - Printer ID: " & Data)

    End Sub

    ''' <summary>
    ''' Prints a non-fiscal document: reset, BeginNonFiscal, five identical PrintNormal lines, then
    ''' EndNonFiscal. Each step is logged through DispErr.
    ''' </summary>
    Private Sub NonFiscalReceipt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NonFiscalReceipt.Click

        List1.Items.Add("Performing ResetPrinter() method")

        rc = OPOSFiscalPrinter1.ResetPrinter()
        DispErr(rc)

        List1.Items.Add("<< NON FISCAL RECEIPT >>")
        List1.Items.Add("Performing BeginNonFiscal() method")

        rc = OPOSFiscalPrinter1.BeginNonFiscal()
        DispErr(rc)

        List1.Items.Add("Performing PrintNormal() method")
        ' The first argument 2 is the station code passed to PrintNormal on every line. Only text
        ' sent between BeginNonFiscal and EndNonFiscal belongs to this document.
        rc = OPOSFiscalPrinter1.PrintNormal(2, "TEST NON FISCAL")
        DispErr(rc)
        rc = OPOSFiscalPrinter1.PrintNormal(2, "TEST NON FISCAL")
        DispErr(rc)
        rc = OPOSFiscalPrinter1.PrintNormal(2, "TEST NON FISCAL")
        DispErr(rc)
        rc = OPOSFiscalPrinter1.PrintNormal(2, "TEST NON FISCAL")
        DispErr(rc)
        rc = OPOSFiscalPrinter1.PrintNormal(2, "TEST NON FISCAL")
        DispErr(rc)

        List1.Items.Add("Performing EndNonFiscal() method")


        rc = OPOSFiscalPrinter1.EndNonFiscal()
        DispErr(rc)

    End Sub

    ''' <summary>
    ''' Resets the printer, logs its date and prints the Z report, with each call's code logged.
    ''' </summary>
    Private Sub ZReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ZReport.Click

        Dim PrinterDate As String

        List1.Items.Add("<< Z REPORT >>")
        List1.Items.Add("Performing ResetPrinter() method")


        rc = OPOSFiscalPrinter1.ResetPrinter()
        DispErr(rc)

        List1.Items.Add("Performing GetDate() method")

        ' GetDate fills PrinterDate by reference. The date is logged before DispErr reports the
        ' call's code, so the date line appears above OK or ERROR and is written even when the
        ' call failed.
        rc = OPOSFiscalPrinter1.GetDate(PrinterDate)
        List1.Items.Add("GetDate: " & PrinterDate)
        DispErr(rc)

        List1.Items.Add("Performing PrintZReport() method")

        rc = OPOSFiscalPrinter1.PrintZReport()
        DispErr(rc)

    End Sub

    ''' <summary>
    ''' Empties the log list only; device state and the shared rc and FiscErr are untouched.
    ''' </summary>
    Private Sub Clear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Clear.Click
        List1.Items.Clear()
    End Sub

    ''' <summary>
    ''' End stops the whole application at once. This handler does not disable, release or close
    ''' devices left open by OpenFP_Click or OpenLD_Click.
    ''' </summary>
    Private Sub Exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles [Exit].Click
        End
    End Sub

    ''' <summary>
    ''' Sends one DirectIO with the first argument fixed at 0, updates the shared rc and logs it
    ''' through DispErr. Data is ByRef, so a reply written by the printer reaches the caller's
    ''' variable. When the caller passes a literal, as the barcode call does, VB passes a temporary
    ''' and the reply is dropped.
    ''' </summary>
    Private Sub executeDirectIO(ByVal Command As Integer, ByRef Data As String)
        '*******************************************************************************
        '  executeDirectIO
        '
        '  Description: Executes the DirectIO
        '
        '  Parameters: Command - Command to be issued
        '  Data - Data to be delivered
        '
        '  Return Values: None
        '*******************************************************************************

        rc = OPOSFiscalPrinter1.DirectIO(0, Command, Data)
        DispErr(rc)
    End Sub

    ''' <summary>
    ''' Receives status updates from the fiscal printer control. The body is empty, so they cause no
    ''' log line or state change.
    ''' </summary>
    Private Sub OPOSFiscalPrinter1_StatusUpdateEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxOposFiscalPrinter_CCO._IOPOSFiscalPrinterEvents_StatusUpdateEventEvent) Handles OPOSFiscalPrinter1.StatusUpdateEvent

    End Sub

    ''' <summary>
    ''' Turns a return code into a log line and sets FiscErr. A code of 0 logs OK and leaves FiscErr
    ''' at 0. A code of 114 logs nothing but sets FiscErr to 1. Any other value, for example 106,
    ''' logs ERROR = 106 and sets FiscErr to 1.
    ''' </summary>
    Private Sub DispErr(ByVal Ret As Short)

        ' Cleared first, so a success after an earlier failure reports 0.
        FiscErr = 0

        If Ret = 0 Then
            List1.Items.Add("OK")
            Exit Sub
        End If

        ' The empty Then branch keeps 114 out of the log, but the code still falls through to set
        ' FiscErr.
        If Ret = 114 Then
        Else
            List1.Items.Add("ERROR = " & Ret)
        End If

        FiscErr = 1

        Exit Sub
    End Sub

End Class
