using AxOposFiscalPrinter_CCO;
using OposDevices;
using Xunit;

/// <summary>The receipt rules the form's fiscal printer jobs rest on, through the wrapper and the site.</summary>
public class FiscalPrinterTests
{
    private static AxOPOSFiscalPrinter OpenPrinter()
    {
        var printer = new AxOPOSFiscalPrinter();
        ActiveXSite.Connect(printer);
        printer.Open("FiscalPrinter1");
        printer.ClaimDevice(10);
        printer.DeviceEnabled = true;
        return printer;
    }

    [Fact]
    public void PrintRecCallsOutsideAReceiptOrInTheWrongStateAreRefused()
    {
        var printer = OpenPrinter();

        Assert.Equal(106, printer.PrintRecItem("Article", 1, 1000, 0, 0, ""));
        Assert.Equal(106, printer.PrintRecTotal(0, 0, "Cash"));
        Assert.Equal(106, printer.EndFiscalReceipt(false));
        Assert.Equal(0, printer.BeginFiscalReceipt(false));
        Assert.Equal(106, printer.BeginNonFiscal());
        Assert.Equal(106, printer.PrintRecItemAdjustment(3, "Percent", 10, 0));
        Assert.Equal(106, printer.ResultCode);
    }

    [Fact]
    public void PaymentsAndNotPaidAmountsThatReachTheTotalEndTheReceipt()
    {
        var printer = OpenPrinter();
        printer.BeginFiscalReceipt(false);
        printer.PrintRecItem("Article", 0, 2000, 0, 2.5m, "");
        printer.PrintRecItemAdjustment(1, "Discount", 1, 0);

        Assert.Equal(106, printer.PrintRecTotal(5, 1, "Cash"));
        Assert.Equal(0, printer.PrintRecTotal(4, 1, "Cash"));
        Assert.Equal(3, printer.PrinterState);
        Assert.Equal(106, printer.EndFiscalReceipt(false));
        Assert.Equal(0, printer.PrintRecNotPaid("Not paid", 3));
        Assert.Equal(4, printer.PrinterState);
        Assert.Equal(0, printer.EndFiscalReceipt(false));
        Assert.Equal(0, printer.GetData(20, out _, out string receipt));
        Assert.Equal("0001", receipt);

        printer.CheckTotal = false;
        printer.BeginFiscalReceipt(false);
        printer.PrintRecItem("Article", 7, 1000, 0, 0, "");
        Assert.Equal(0, printer.PrintRecTotal(99, 7, "Cash"));
        Assert.Equal(4, printer.PrinterState);
    }

    [Fact]
    public void ResetPrinterCancelsAnOpenReceipt()
    {
        var printer = OpenPrinter();
        printer.BeginFiscalReceipt(false);
        printer.PrintRecItem("Article", 5, 1000, 0, 0, "");

        Assert.Equal(0, printer.ResetPrinter());

        Assert.Equal(1, printer.PrinterState);
        Assert.Equal(106, printer.PrintRecTotal(5, 5, "Cash"));
        printer.GetData(20, out _, out string receipt);
        Assert.Equal("0000", receipt);
        Assert.False(printer.DayOpened);
    }
}
