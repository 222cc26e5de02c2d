// Stand-in for the interop assembly of the OPOS fiscal printer control object (COM type library
// OposFiscalPrinter_CCO), which cannot be had here. It holds only the members that
// AxOposFiscalPrinter_CCO.AxOPOSFiscalPrinter calls, typed as the wrapper uses them.
namespace OposFiscalPrinter_CCO
{
    /// <summary>
    /// A plain managed interface in this stub, unlike the interop assembly, where it is a COM
    /// import bound to the control object's type library.
    /// </summary>
    public interface IOPOSFiscalPrinter
    {
        int OpenResult { get; }
        int BinaryConversion { get; set; }
        int CapPowerReporting { get; }
        string CheckHealthText { get; }
        bool Claimed { get; }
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
        int AmountDecimalPlaces { get; }
        bool AsyncMode { get; set; }
        bool CapAdditionalLines { get; }
        bool CapAmountAdjustment { get; }
        bool CapAmountNotPaid { get; }
        bool CapCheckTotal { get; }
        bool CapCoverSensor { get; }
        bool CapDoubleWidth { get; }
        bool CapDuplicateReceipt { get; }
        bool CapFixedOutput { get; }
        bool CapHasVatTable { get; }
        bool CapIndependentHeader { get; }
        bool CapItemList { get; }
        bool CapJrnEmptySensor { get; }
        bool CapJrnNearEndSensor { get; }
        bool CapJrnPresent { get; }
        bool CapNonFiscalMode { get; }
        bool CapOrderAdjustmentFirst { get; }
        bool CapPercentAdjustment { get; }
        bool CapPositiveAdjustment { get; }
        bool CapPowerLossReport { get; }
        bool CapPredefinedPaymentLines { get; }
        bool CapReceiptNotPaid { get; }
        bool CapRecEmptySensor { get; }
        bool CapRecNearEndSensor { get; }
        bool CapRecPresent { get; }
        bool CapRemainingFiscalMemory { get; }
        bool CapReservedWord { get; }
        bool CapSetHeader { get; }
        bool CapSetPOSID { get; }
        bool CapSetStoreFiscalID { get; }
        bool CapSetTrailer { get; }
        bool CapSetVatTable { get; }
        bool CapSlpEmptySensor { get; }
        bool CapSlpFiscalDocument { get; }
        bool CapSlpFullSlip { get; }
        bool CapSlpNearEndSensor { get; }
        bool CapSlpPresent { get; }
        bool CapSlpValidation { get; }
        bool CapSubAmountAdjustment { get; }
        bool CapSubPercentAdjustment { get; }
        bool CapSubtotal { get; }
        bool CapTrainingMode { get; }
        bool CapValidateJournal { get; }
        bool CapXReport { get; }
        bool CheckTotal { get; set; }
        int CountryCode { get; }
        bool CoverOpen { get; }
        bool DayOpened { get; }
        int DescriptionLength { get; }
        bool DuplicateReceipt { get; set; }
        int ErrorLevel { get; }
        int ErrorOutID { get; }
        int ErrorState { get; }
        int ErrorStation { get; }
        string ErrorString { get; }
        bool FlagWhenIdle { get; set; }
        bool JrnEmpty { get; }
        bool JrnNearEnd { get; }
        int MessageLength { get; }
        int NumHeaderLines { get; }
        int NumTrailerLines { get; }
        int NumVatRates { get; }
        string PredefinedPaymentLines { get; }
        int PrinterState { get; }
        int QuantityDecimalPlaces { get; }
        int QuantityLength { get; }
        bool RecEmpty { get; }
        bool RecNearEnd { get; }
        int RemainingFiscalMemory { get; }
        string ReservedWord { get; }
        int SlipSelection { get; set; }
        bool SlpEmpty { get; }
        bool SlpNearEnd { get; }
        bool TrainingModeActive { get; }
        int ActualCurrency { get; }
        string AdditionalHeader { get; set; }
        string AdditionalTrailer { get; set; }
        bool CapAdditionalHeader { get; }
        bool CapAdditionalTrailer { get; }
        bool CapChangeDue { get; }
        bool CapEmptyReceiptIsVoidable { get; }
        bool CapFiscalReceiptStation { get; }
        bool CapFiscalReceiptType { get; }
        bool CapMultiContractor { get; }
        bool CapOnlyVoidLastItem { get; }
        bool CapPackageAdjustment { get; }
        bool CapPostPreLine { get; }
        bool CapSetCurrency { get; }
        bool CapTotalizerType { get; }
        string ChangeDue { get; set; }
        int ContractorId { get; set; }
        int DateType { get; set; }
        int FiscalReceiptStation { get; set; }
        int FiscalReceiptType { get; set; }
        int MessageType { get; set; }
        string PostLine { get; set; }
        string PreLine { get; set; }
        int TotalizerType { get; set; }
        bool CapStatisticsReporting { get; }
        bool CapUpdateStatistics { get; }
        bool CapCompareFirmwareVersion { get; }
        bool CapUpdateFirmware { get; }
        bool CapPositiveSubtotalAdjustment { get; }
        int PrintRecCash(decimal amount);
        int PrintRecItemFuel(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName, decimal specialTax, string specialTaxName);
        int PrintRecItemFuelVoid(string description, decimal price, int vatInfo, decimal specialTax);
        int PrintRecPackageAdjustment(int adjustmentType, string description, string vatAdjustment);
        int PrintRecPackageAdjustVoid(int adjustmentType, string vatAdjustment);
        int PrintRecRefundVoid(string description, decimal amount, int vatInfo);
        int PrintRecSubtotalAdjustVoid(int adjustmentType, decimal amount);
        int PrintRecTaxID(string taxID);
        int SetCurrency(int newCurrency);
        int ResetStatistics(string statisticsBuffer);
        int RetrieveStatistics(ref string pStatisticsBuffer);
        int UpdateStatistics(string statisticsBuffer);
        int CompareFirmwareVersion(string firmwareFileName, out int pResult);
        int UpdateFirmware(string firmwareFileName);
        int PrintRecItemAdjustmentVoid(int adjustmentType, string description, decimal amount, int vatInfo);
        int PrintRecItemVoid(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName);
        int PrintRecItemRefund(string description, decimal amount, int quantity, int vatInfo, decimal unitAmount, string unitName);
        int PrintRecItemRefundVoid(string description, decimal amount, int quantity, int vatInfo, decimal unitAmount, string unitName);
        int SetStoreFiscalID(string id);
        int SetTrailerLine(int lineNumber, string text, bool doubleWidth);
        int SetVatTable();
        int SetVatValue(int vatID, string vatValue);
        int VerifyItem(string itemName, int vatID);
        int EndInsertion();
        int EndItemList();
        int EndNonFiscal();
        int EndRemoval();
        int EndTraining();
        int GetData(int dataItem, out int optArgs, out string data);
        int GetDate(out string date);
        int GetTotalizer(int vatID, int optArgs, out string data);
        int GetVatEntry(int vatID, int optArgs, out int vatRate);
        int PrintDuplicateReceipt();
        int PrintFiscalDocumentLine(string documentLine);
        int PrintFixedOutput(int documentType, int lineNumber, string data);
        int PrintNormal(int station, string data);
        int PrintPeriodicTotalsReport(string date1, string date2);
        int PrintPowerLossReport();
        int PrintRecItem(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName);
        int PrintRecItemAdjustment(int adjustmentType, string description, decimal amount, int vatInfo);
        int PrintRecMessage(string message);
        int PrintRecNotPaid(string description, decimal amount);
        int PrintRecRefund(string description, decimal amount, int vatInfo);
        int PrintRecSubtotal(decimal amount);
        int PrintRecSubtotalAdjustment(int adjustmentType, string description, decimal amount);
        int PrintRecTotal(decimal total, decimal payment, string description);
        int PrintRecVoid(string description);
        int PrintRecVoidItem(string description, decimal amount, int quantity, int adjustmentType, decimal adjustment, int vatInfo);
        int PrintReport(int reportType, string startNum, string endNum);
        int PrintXReport();
        int PrintZReport();
        int ResetPrinter();
        int SetDate(string date);
        int SetHeaderLine(int lineNumber, string text, bool doubleWidth);
        int SetPOSID(string posID, string cashierID);
        int BeginFiscalDocument(int documentAmount);
        int BeginFiscalReceipt(bool printHeader);
        int BeginFixedOutput(int station, int documentType);
        int BeginInsertion(int timeout);
        int BeginItemList(int vatID);
        int BeginNonFiscal();
        int BeginRemoval(int timeout);
        int BeginTraining();
        int ClearError();
        int EndFiscalDocument();
        int EndFiscalReceipt(bool printHeader);
        int EndFixedOutput();
        int Close();
        int DirectIO(int command, ref int pData, ref string pString);
        int Open(string deviceName);
        int ReleaseDevice();
        void SODataDummy(int status);
        void SODirectIO(int eventNumber, ref int pData, ref string pString);
        void SOError(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse);
        void SOOutputComplete(int outputID);
        void SOStatusUpdate(int data);
        int SOProcessID();
        int CheckHealth(int level);
        int ClaimDevice(int timeout);
        int ClearOutput();
    }

    /// <summary>
    /// A plain managed interface here; in the interop assembly it is an IDispatch event source
    /// interface whose members carry dispatch IDs.
    /// </summary>
    public interface _IOPOSFiscalPrinterEvents
    {
        void DirectIOEvent(int eventNumber, ref int pData, ref string pString);
        void ErrorEvent(int resultCode, int resultCodeExtended, int errorLocus, ref int pErrorResponse);
        void OutputCompleteEvent(int outputID);
        void StatusUpdateEvent(int data);
    }
}
