// Stand-in for the OPOS fiscal printer control object and its device: fiscal receipts (with return
// documents and voids), non-fiscal documents and Z reports, kept in memory and printed on standard
// output behind the device name. The environment variable STANDIN_FISCAL_RT_TYPE (a letter, the RT
// type) makes it an RT model; its DirectIO commands are the ones OposSampleForm sends.
using System;
using System.Collections.Generic;
using System.Globalization;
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
        public int PrintRecTaxID(string taxID) { return Result(Illegal); }
        public int SetCurrency(int newCurrency) { return Result(Illegal); }
        public int SetStoreFiscalID(string id) { return Result(Illegal); }
        public int SetTrailerLine(int lineNumber, string text, bool doubleWidth) { return Result(Illegal); }
        public int SetVatTable() { return Result(Illegal); }
        public int SetVatValue(int vatID, string vatValue) { return Result(Illegal); }
        public int VerifyItem(string itemName, int vatID) { return Result(Illegal); }
        public int EndInsertion() { return Result(Illegal); }
        public int EndItemList() { return Result(Illegal); }
        public int EndRemoval() { return Result(Illegal); }
        public int EndTraining() { return Result(Illegal); }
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
        /// <summary>
        /// PrintPeriodicTotalsReport and PrintReport only return Result(Illegal) here. The OPOS
        /// control prints the fiscal report for the given dates or range.
        /// </summary>
        public int PrintPeriodicTotalsReport(string date1, string date2) { return Result(Illegal); }
        public int PrintPowerLossReport() { return Result(Illegal); }
        /// <summary>
        /// PrintRecVoid only returns Result(Illegal) in this stub, whereas the OPOS control cancels
        /// the open fiscal receipt.
        /// </summary>
        public int PrintRecVoid(string description) { return Result(Illegal); }
        public int PrintRecVoidItem(string description, decimal amount, int quantity, int adjustmentType, decimal adjustment, int vatInfo) { return Result(Illegal); }
        public int PrintReport(int reportType, string startNum, string endNum) { return Result(Illegal); }
        public int PrintXReport() { return Result(Illegal); }
        /// <summary>
        /// SetDate only returns Result(Illegal) here, while the OPOS control sets the printer's
        /// date and time. GetDate in this stub therefore keeps giving the host's clock.
        /// </summary>
        public int SetDate(string date) { return Result(Illegal); }
        public int SetHeaderLine(int lineNumber, string text, bool doubleWidth) { return Result(Illegal); }
        public int SetPOSID(string posID, string cashierID) { return Result(Illegal); }
        public int BeginFiscalDocument(int documentAmount) { return Result(Illegal); }
        public int BeginFixedOutput(int station, int documentType) { return Result(Illegal); }
        public int BeginInsertion(int timeout) { return Result(Illegal); }
        public int BeginItemList(int vatID) { return Result(Illegal); }
        public int BeginRemoval(int timeout) { return Result(Illegal); }
        public int BeginTraining() { return Result(Illegal); }
        public int ClearError() { return Result(Illegal); }
        public int EndFiscalDocument() { return Result(Illegal); }
        public int EndFixedOutput() { return Result(Illegal); }
        /// <summary>The fiscal printer has no data event.</summary>
        public void SODataDummy(int status)
        {
        }

        // The receipt model: PrinterState is one of Monitor, Receipt, ReceiptTotal (part paid),
        // ReceiptEnding (paid) and NonFiscal; amount and paid belong to the open receipt.
        private const int Monitor = 1, Receipt = 2, ReceiptTotal = 3, ReceiptEnding = 4, NonFiscal = 9;
        private const string PrinterId = "ST99000001";

        private readonly string rtType = Environment.GetEnvironmentVariable("STANDIN_FISCAL_RT_TYPE");
        private readonly List<Document> documents = new List<Document>();
        private decimal amount, paid;
        private bool returnDocument;
        private Document refunded, returnPending;
        private int lastZReport, lastReceipt;
        private decimal daySales, dayReturns, dayVoids, grandReturns, grandVoids;

        /// <summary>A fiscal document of the stand-in's memory, named as the form's 9205 request names it.</summary>
        private class Document
        {
            public string Key;
            public decimal Amount;
            public bool IsReturn, Returned, Voided;

            /// <summary>A sale that is neither returned nor voided yet.</summary>
            public bool CanBeReturnedOrVoided { get { return !IsReturn && !Returned && !Voided; } }
        }

        public bool DayOpened { get { return lastReceipt > 0; } }
        public int PrinterState { get; private set; } = Monitor;

        /// <summary>
        /// printHeader is ignored here, and in EndFiscalReceipt too. The OPOS control prints the
        /// header lines when it is true.
        /// </summary>
        public int BeginFiscalReceipt(bool printHeader)
        {
            int rc = InState(Monitor);
            if (rc != Success) return rc;
            PrinterState = Receipt;
            amount = paid = 0;
            returnDocument = returnPending != null;
            refunded = returnPending;
            returnPending = null;
            Print(returnDocument ? "RETURN DOCUMENT" : "FISCAL RECEIPT");
            return Success;
        }

        public int PrintRecItem(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName)
        {
            return Line(description, LineAmount(price, quantity, unitPrice));
        }

        public int PrintRecItemVoid(string description, decimal price, int quantity, int vatInfo, decimal unitPrice, string unitName)
        {
            return Line(description, -LineAmount(price, quantity, unitPrice));
        }

        public int PrintRecItemRefund(string description, decimal amount, int quantity, int vatInfo, decimal unitAmount, string unitName)
        {
            return Line(description, Refund(LineAmount(amount, quantity, unitAmount)));
        }

        public int PrintRecItemRefundVoid(string description, decimal amount, int quantity, int vatInfo, decimal unitAmount, string unitName)
        {
            return Line(description, -Refund(LineAmount(amount, quantity, unitAmount)));
        }

        public int PrintRecRefund(string description, decimal amount, int vatInfo)
        {
            return Line(description, Refund(amount));
        }

        public int PrintRecRefundVoid(string description, decimal amount, int vatInfo)
        {
            return Line(description, -Refund(amount));
        }

        public int PrintRecItemAdjustment(int adjustmentType, string description, decimal amount, int vatInfo)
        {
            return Adjustment(adjustmentType, description, amount);
        }

        public int PrintRecItemAdjustmentVoid(int adjustmentType, string description, decimal amount, int vatInfo)
        {
            return Adjustment(adjustmentType, description, -amount);
        }

        public int PrintRecSubtotalAdjustment(int adjustmentType, string description, decimal amount)
        {
            return Adjustment(adjustmentType, description, amount);
        }

        public int PrintRecSubtotalAdjustVoid(int adjustmentType, decimal amount)
        {
            return Adjustment(adjustmentType, "VOID ADJUSTMENT", -amount);
        }

        public int PrintRecMessage(string message)
        {
            int rc = Result(Ready());
            if (rc != Success) return rc;
            if (PrinterState < Receipt || PrinterState > ReceiptEnding) return Result(Illegal);
            Print(message);
            return Success;
        }

        public int PrintRecSubtotal(decimal amount)
        {
            int rc = InState(Receipt);
            if (rc == Success) Print("SUBTOTAL " + Money(this.amount));
            return rc;
        }

        public int PrintRecTotal(decimal total, decimal payment, string description)
        {
            int rc = Result(Ready());
            if (rc != Success) return rc;
            if ((PrinterState != Receipt && PrinterState != ReceiptTotal) || (CheckTotal && total != amount)) return Result(Illegal);
            if (PrinterState == Receipt) Print("TOTAL " + Money(amount));
            return Payment(description, payment);
        }

        public int PrintRecNotPaid(string description, decimal amount)
        {
            int rc = InState(ReceiptTotal);
            return rc == Success ? Payment(description, amount) : rc;
        }

        public int EndFiscalReceipt(bool printHeader)
        {
            int rc = InState(ReceiptEnding);
            if (rc != Success) return rc;
            lastReceipt++;
            documents.Add(new Document { Key = DocumentKey(lastReceipt.ToString("D4"), (lastZReport + 1).ToString("D4"), DateTime.Now.ToString("ddMMyyyy")), Amount = amount, IsReturn = returnDocument });
            if (returnDocument)
            {
                refunded.Returned = true;
                dayReturns += amount;
                grandReturns += amount;
            }
            else
            {
                daySales += amount;
            }
            PrinterState = Monitor;
            Print((returnDocument ? "RETURN DOCUMENT " : "FISCAL RECEIPT ") + lastReceipt.ToString("D4") + " END");
            return Success;
        }

        /// <summary>Cancels an open receipt or non-fiscal document.</summary>
        public int ResetPrinter()
        {
            int rc = Result(Ready());
            if (rc != Success) return rc;
            if (PrinterState != Monitor) Print("DOCUMENT CANCELLED");
            PrinterState = Monitor;
            return Success;
        }

        public int BeginNonFiscal()
        {
            int rc = InState(Monitor);
            if (rc == Success) PrinterState = NonFiscal;
            return rc;
        }

        /// <summary>
        /// The station argument is ignored in this stub. The OPOS control prints on the station it
        /// names.
        /// </summary>
        public int PrintNormal(int station, string data)
        {
            int rc = InState(NonFiscal);
            if (rc == Success) Print(data);
            return rc;
        }

        public int EndNonFiscal()
        {
            int rc = InState(NonFiscal);
            if (rc == Success) PrinterState = Monitor;
            return rc;
        }

        /// <summary>Prints the day's totals, advances the Z report number and starts a new day.</summary>
        public int PrintZReport()
        {
            int rc = InState(Monitor);
            if (rc != Success) return rc;
            lastZReport++;
            Print("Z REPORT " + lastZReport.ToString("D4") + ": RECEIPTS " + lastReceipt + ", SALES " + Money(daySales) + ", RETURNS " + Money(dayReturns) + ", VOIDS " + Money(dayVoids));
            lastReceipt = 0;
            daySales = dayReturns = dayVoids = 0;
            return Success;
        }

        public int GetDate(out string date)
        {
            // The date comes from the host's clock here, while the OPOS control reads the fiscal
            // printer's own clock.
            date = DateTime.Now.ToString("ddMMyyyyHHmm");
            return Result(Ready());
        }

        public int GetData(int dataItem, out int optArgs, out string data)
        {
            optArgs = 0;
            data = dataItem == 7 ? lastZReport.ToString("D4") : dataItem == 9 ? PrinterId : dataItem == 20 ? lastReceipt.ToString("D4") : "";
            int rc = Ready();
            return Result(rc == Success && data.Length == 0 ? Illegal : rc);
        }

        /// <summary>The command number comes in pData and the text in pString, as the form calls it.</summary>
        public override int DirectIO(int command, ref int pData, ref string pString)
        {
            int rc = Result(Ready());
            if (rc != Success) return rc;
            switch (pData)
            {
                case 1138:
                    pString = "01" + rtType + PrinterState.ToString("D2") + lastReceipt.ToString("D4") + lastZReport.ToString("D4");
                    if (rtType != null) pString = pString.PadRight(30, '0');
                    return Success;
                case 1075:
                    Print("BARCODE " + pString);
                    return Success;
                case 1078:
                    return ReturnOrVoid(pString);
                case 9205:
                    Document document = pString.Length > 0 ? Find(pString.Substring(1)) : null;
                    bool can = document != null && document.CanBeReturnedOrVoided && (pString[0] == '1' || pString[0] == '2');
                    pString = can ? "0" : "1";
                    return Success;
                case 2050:
                    decimal? total = pString == "3600" ? dayReturns : pString == "3800" ? grandReturns : pString == "3700" ? dayVoids : pString == "3900" ? grandVoids : (decimal?)null;
                    if (total == null) return Result(Illegal);
                    pString = Money(total.Value);
                    return Success;
            }
            return Result(Illegal);
        }

        /// <summary>"0140001REFUND z receipt date printerId" makes the next receipt its return; VOID voids it.</summary>
        private int ReturnOrVoid(string line)
        {
            string[] words = line.Substring(Math.Min(7, line.Length)).Split(' ');
            Document document = words.Length == 5 ? Find(words[4] + words[3] + words[2] + words[1]) : null;
            if (document == null || !document.CanBeReturnedOrVoided || (words[0] != "REFUND" && words[0] != "VOID")) return Result(Illegal);
            Print(line);
            if (words[0] == "REFUND")
            {
                returnPending = document;
                return Success;
            }
            document.Voided = true;
            dayVoids += document.Amount;
            grandVoids += document.Amount;
            return Success;
        }

        /// <summary>A document named by printer id (with the RT type, as the form builds it), date, receipt number and Z number.</summary>
        private Document Find(string key)
        {
            return documents.Find(d => d.Key == key);
        }

        private string DocumentKey(string receipt, string zReport, string date)
        {
            return PrinterId.Substring(2, 2) + rtType + PrinterId.Substring(0, 2) + PrinterId.Substring(4) + date + receipt + zReport;
        }

        private int InState(int state)
        {
            int rc = Ready();
            return Result(rc != Success ? rc : PrinterState != state ? Illegal : Success);
        }

        /// <summary>Unit price times quantity (in thousandths) where a unit price is given, else the price.</summary>
        private decimal LineAmount(decimal price, int quantity, decimal unitPrice)
        {
            return unitPrice != 0 ? unitPrice * quantity / 1000 : price;
        }

        /// <summary>A refund takes from a sale and makes the total of a return document.</summary>
        private decimal Refund(decimal amount)
        {
            return returnDocument ? amount : -amount;
        }

        private int Line(string description, decimal lineAmount)
        {
            int rc = InState(Receipt);
            if (rc != Success) return rc;
            amount += lineAmount;
            Print(description + " " + Money(lineAmount));
            return Success;
        }

        /// <summary>Type 1 is an amount discount and 2 an amount surcharge; percentages are not modelled.</summary>
        private int Adjustment(int adjustmentType, string description, decimal adjustment)
        {
            if (adjustmentType != 1 && adjustmentType != 2) return Result(Illegal);
            return Line(description, adjustmentType == 1 ? -adjustment : adjustment);
        }

        private int Payment(string description, decimal payment)
        {
            paid += payment;
            PrinterState = paid >= amount ? ReceiptEnding : ReceiptTotal;
            Print(description + " " + Money(payment));
            return Success;
        }

        private static string Money(decimal value)
        {
            return value.ToString("0.00", CultureInfo.InvariantCulture);
        }

    }
}
