// Stand-in for the OPOS fiscal printer control object and its device.
using System.Runtime.InteropServices;

namespace OposDevices
{
    [Guid("ccb90072-b81e-11d2-ab74-0040054c3719")]
    public class FiscalPrinter : OposDevice, OposFiscalPrinter_CCO.IOPOSFiscalPrinter
    {
        public FiscalPrinter() : base("fiscal printer")
        {
        }

        public int AmountDecimalPlaces { get { return 2; } }
        public bool CapAdditionalLines { get { return false; } }
        public bool CapAmountAdjustment { get { return true; } }
        public bool CapAmountNotPaid { get { return true; } }
        public bool CapCheckTotal { get { return true; } }
        public bool CapCoverSensor { get { return false; } }
        public bool CapDoubleWidth { get { return false; } }
        public bool CapDuplicateReceipt { get { return false; } }
        public bool CapFixedOutput { get { return false; } }
        public bool CapHasVatTable { get { return false; } }
        public bool CapIndependentHeader { get { return false; } }
        public bool CapItemList { get { return false; } }
        public bool CapJrnEmptySensor { get { return false; } }
        public bool CapJrnNearEndSensor { get { return false; } }
        public bool CapJrnPresent { get { return false; } }
        public bool CapNonFiscalMode { get { return true; } }
        public bool CapOrderAdjustmentFirst { get { return false; } }
        public bool CapPercentAdjustment { get { return false; } }
        public bool CapPositiveAdjustment { get { return true; } }
        public bool CapPowerLossReport { get { return false; } }
        public bool CapPredefinedPaymentLines { get { return false; } }
        public bool CapReceiptNotPaid { get { return true; } }
        public bool CapRecEmptySensor { get { return false; } }
        public bool CapRecNearEndSensor { get { return false; } }
        public bool CapRecPresent { get { return true; } }
        public bool CapRemainingFiscalMemory { get { return false; } }
        public bool CapReservedWord { get { return false; } }
        public bool CapSetHeader { get { return false; } }
        public bool CapSetPOSID { get { return false; } }
        public bool CapSetStoreFiscalID { get { return false; } }
        public bool CapSetTrailer { get { return false; } }
        public bool CapSetVatTable { get { return false; } }
        public bool CapSlpEmptySensor { get { return false; } }
        public bool CapSlpFiscalDocument { get { return false; } }
        public bool CapSlpFullSlip { get { return false; } }
        public bool CapSlpNearEndSensor { get { return false; } }
        public bool CapSlpPresent { get { return false; } }
        public bool CapSlpValidation { get { return false; } }
        public bool CapSubAmountAdjustment { get { return true; } }
        public bool CapSubPercentAdjustment { get { return false; } }
        public bool CapSubtotal { get { return true; } }
        public bool CapTrainingMode { get { return false; } }
        public bool CapValidateJournal { get { return false; } }
        public bool CapXReport { get { return false; } }
        public bool CheckTotal { get; set; } = true;
        public int CountryCode { get { return 0; } }
        public bool CoverOpen { get { return false; } }
        public bool DayOpened { get { return false; } }
        public int DescriptionLength { get { return 20; } }
        public bool DuplicateReceipt { get; set; }
        public int ErrorLevel { get { return 1; } }
        public int ErrorOutID { get { return 0; } }
        public int ErrorState { get { return 0; } }
        public int ErrorStation { get { return 0; } }
        public string ErrorString { get { return ""; } }
        public bool JrnEmpty { get { return false; } }
        public bool JrnNearEnd { get { return false; } }
        public int MessageLength { get { return 40; } }
        public int NumHeaderLines { get { return 0; } }
        public int NumTrailerLines { get { return 0; } }
        public int NumVatRates { get { return 0; } }
        public string PredefinedPaymentLines { get { return ""; } }
        public int PrinterState { get { return 1; } }
        public int QuantityDecimalPlaces { get { return 3; } }
        public int QuantityLength { get { return 10; } }
        public bool RecEmpty { get { return false; } }
        public bool RecNearEnd { get { return false; } }
        public int RemainingFiscalMemory { get { return 0; } }
        public string ReservedWord { get { return ""; } }
        public int SlipSelection { get; set; }
        public bool SlpEmpty { get { return false; } }
        public bool SlpNearEnd { get { return false; } }
        public bool TrainingModeActive { get { return false; } }
        public int ActualCurrency { get { return 0; } }
        public string AdditionalHeader { get; set; } = "";
        public string AdditionalTrailer { get; set; } = "";
        public bool CapAdditionalHeader { get { return false; } }
        public bool CapAdditionalTrailer { get { return false; } }
        public bool CapChangeDue { get { return false; } }
        public bool CapEmptyReceiptIsVoidable { get { return false; } }
        public bool CapFiscalReceiptStation { get { return false; } }
        public bool CapFiscalReceiptType { get { return false; } }
        public bool CapMultiContractor { get { return false; } }
        public bool CapOnlyVoidLastItem { get { return false; } }
        public bool CapPackageAdjustment { get { return false; } }
        public bool CapPostPreLine { get { return false; } }
        public bool CapSetCurrency { get { return false; } }
        public bool CapTotalizerType { get { return false; } }
        public string ChangeDue { get; set; } = "";
        public int ContractorId { get; set; }
        public int DateType { get; set; }
        public int FiscalReceiptStation { get; set; }
        public int FiscalReceiptType { get; set; }
        public int MessageType { get; set; }
        public string PostLine { get; set; } = "";
        public string PreLine { get; set; } = "";
        public int TotalizerType { get; set; }
        public bool CapPositiveSubtotalAdjustment { get { return true; } }

        public int PrintRecCash(decimal amount) { return Result(Illegal); }
        public int PrintRecItemFuel(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName, decimal specialTax, string specialTaxName) { return Result(Illegal); }
        public int PrintRecItemFuelVoid(string description, decimal price, int vatInfo, decimal specialTax) { return Result(Illegal); }
        public int PrintRecPackageAdjustment(int adjustmentType, string description, string vatAdjustment) { return Result(Illegal); }
        public int PrintRecPackageAdjustVoid(int adjustmentType, string vatAdjustment) { return Result(Illegal); }
        public int PrintRecRefundVoid(string description, decimal amount, int vatInfo) { return Result(Illegal); }
        public int PrintRecSubtotalAdjustVoid(int adjustmentType, decimal amount) { return Result(Illegal); }
        public int PrintRecTaxID(string taxID) { return Result(Illegal); }
        public int SetCurrency(int newCurrency) { return Result(Illegal); }
        public int PrintRecItemAdjustmentVoid(int adjustmentType, string description, decimal amount, int vatInfo) { return Result(Illegal); }
        public int PrintRecItemVoid(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName) { return Result(Illegal); }
        public int PrintRecItemRefund(string description, decimal amount, int quantity, int vatInfo, decimal unitAmount, string unitName) { return Result(Illegal); }
        public int PrintRecItemRefundVoid(string description, decimal amount, int quantity, int vatInfo, decimal unitAmount, string unitName) { return Result(Illegal); }
        public int SetStoreFiscalID(string iD) { return Result(Illegal); }
        public int SetTrailerLine(int lineNumber, string text, bool doubleWidth) { return Result(Illegal); }
        public int SetVatTable() { return Result(Illegal); }
        public int SetVatValue(int vatID, string vatValue) { return Result(Illegal); }
        public int VerifyItem(string itemName, int vatID) { return Result(Illegal); }
        public int EndInsertion() { return Result(Illegal); }
        public int EndItemList() { return Result(Illegal); }
        public int EndNonFiscal() { return Result(Illegal); }
        public int EndRemoval() { return Result(Illegal); }
        public int EndTraining() { return Result(Illegal); }
        public int GetData(int dataItem, out int optArgs, out string data)
        {
            optArgs = 0;
            data = "";
            return Result(Illegal);
        }

        public int GetDate(out string date)
        {
            date = "";
            return Result(Illegal);
        }

        public int GetTotalizer(int vatID, int optArgs, out string data)
        {
            data = "";
            return Result(Illegal);
        }

        public int GetVatEntry(int vatID, int optArgs, out int vatRate)
        {
            vatRate = 0;
            return Result(Illegal);
        }

        public int PrintDuplicateReceipt() { return Result(Illegal); }
        public int PrintFiscalDocumentLine(string documentLine) { return Result(Illegal); }
        public int PrintFixedOutput(int documentType, int lineNumber, string data) { return Result(Illegal); }
        public int PrintNormal(int station, string data) { return Result(Illegal); }
        public int PrintPeriodicTotalsReport(string date1, string date2) { return Result(Illegal); }
        public int PrintPowerLossReport() { return Result(Illegal); }
        public int PrintRecItem(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName) { return Result(Illegal); }
        public int PrintRecItemAdjustment(int adjustmentType, string description, decimal amount, int vatInfo) { return Result(Illegal); }
        public int PrintRecMessage(string message) { return Result(Illegal); }
        public int PrintRecNotPaid(string description, decimal amount) { return Result(Illegal); }
        public int PrintRecRefund(string description, decimal amount, int vatInfo) { return Result(Illegal); }
        public int PrintRecSubtotal(decimal amount) { return Result(Illegal); }
        public int PrintRecSubtotalAdjustment(int adjustmentType, string description, decimal amount) { return Result(Illegal); }
        public int PrintRecTotal(decimal total, decimal payment, string description) { return Result(Illegal); }
        public int PrintRecVoid(string description) { return Result(Illegal); }
        public int PrintRecVoidItem(string description, decimal amount, int quantity, int adjustmentType, decimal adjustment, int vatInfo) { return Result(Illegal); }
        public int PrintReport(int reportType, string startNum, string endNum) { return Result(Illegal); }
        public int PrintXReport() { return Result(Illegal); }
        public int PrintZReport() { return Result(Illegal); }
        public int ResetPrinter() { return Result(Illegal); }
        public int SetDate(string date) { return Result(Illegal); }
        public int SetHeaderLine(int lineNumber, string text, bool doubleWidth) { return Result(Illegal); }
        public int SetPOSID(string pOSID, string cashierID) { return Result(Illegal); }
        public int BeginFiscalDocument(int documentAmount) { return Result(Illegal); }
        public int BeginFiscalReceipt(bool printHeader) { return Result(Illegal); }
        public int BeginFixedOutput(int station, int documentType) { return Result(Illegal); }
        public int BeginInsertion(int timeout) { return Result(Illegal); }
        public int BeginItemList(int vatID) { return Result(Illegal); }
        public int BeginNonFiscal() { return Result(Illegal); }
        public int BeginRemoval(int timeout) { return Result(Illegal); }
        public int BeginTraining() { return Result(Illegal); }
        public int ClearError() { return Result(Illegal); }
        public int EndFiscalDocument() { return Result(Illegal); }
        public int EndFiscalReceipt(bool printHeader) { return Result(Illegal); }
        public int EndFixedOutput() { return Result(Illegal); }
        public void SODataDummy(int status)
        {
        }

    }
}
