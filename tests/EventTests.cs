/*
 * Tests that the fiscal printer and electronic journal wrappers, once connected through
 * ActiveXSite, turn each service-object callback (SOData, SODirectIO, SOError, SOOutputComplete,
 * SOStatusUpdate) into the matching .NET event with the same arguments. The tests also check that
 * values a handler writes into the event args come back through the ref parameters of the SO call.
 * Each test records handler calls in a list and asserts their order and text after the calls.
 */
using System.Collections.Generic;
using AxOposElectronicJournal_CCO;
using AxOposFiscalPrinter_CCO;
using OposDevices;
using Xunit;

public class EventTests
{
    [Fact]
    public void FiscalPrinterEventsArriveWithTheValuesSentAndHandBackRefValues()
    {
        var printer = new AxOPOSFiscalPrinter();
        ActiveXSite.Connect(printer);
        var got = new List<string>();
        // The handler records what arrived, then overwrites pData and pString; the assertions on
        // data and text after the calls check that these writes reach the caller's ref variables.
        printer.DirectIOEvent += (s, e) => { got.Add($"DirectIO {e.eventNumber} {e.pData} {e.pString}"); e.pData = 7; e.pString = "reply"; };
        printer.ErrorEvent += (s, e) => { got.Add($"Error {e.resultCode} {e.resultCodeExtended} {e.errorLocus} {e.pErrorResponse}"); e.pErrorResponse = 12; };
        printer.OutputCompleteEvent += (s, e) => got.Add($"OutputComplete {e.outputID}");
        printer.StatusUpdateEvent += (s, e) => got.Add($"StatusUpdate {e.data}");

        // The starting values 5 and 11 are what the handlers must see: "DirectIO 3 5 sent" and
        // "Error 111 2 1 11".
        int data = 5, response = 11;
        string text = "sent";
        printer.SODirectIO(3, ref data, ref text);
        printer.SOError(111, 2, 1, ref response);
        printer.SOOutputComplete(4);
        printer.SOStatusUpdate(2001);

        // The expected list follows the order of the SO calls above, so each event must be raised
        // during its own call.
        Assert.Equal(new[] { "DirectIO 3 5 sent", "Error 111 2 1 11", "OutputComplete 4", "StatusUpdate 2001" }, got);
        Assert.Equal(7, data);
        Assert.Equal("reply", text);
        Assert.Equal(12, response);
    }

    [Fact]
    public void ElectronicJournalEventsArriveWithTheValuesSentAndHandBackRefValues()
    {
        var journal = new AxOPOSElectronicJournal();
        ActiveXSite.Connect(journal);
        var got = new List<string>();
        journal.DataEvent += (s, e) => got.Add($"Data {e.status}");
        journal.DirectIOEvent += (s, e) => { got.Add($"DirectIO {e.eventNumber} {e.pData} {e.pString}"); e.pData = 8; e.pString = "back"; };
        journal.ErrorEvent += (s, e) => { got.Add($"Error {e.resultCode} {e.resultCodeExtended} {e.errorLocus} {e.pErrorResponse}"); e.pErrorResponse = 13; };
        journal.OutputCompleteEvent += (s, e) => got.Add($"OutputComplete {e.outputID}");
        journal.StatusUpdateEvent += (s, e) => got.Add($"StatusUpdate {e.data}");

        int data = 6, response = 12;
        string text = "in";
        // The journal also has SOData, which must raise DataEvent with status 9; the printer test
        // has no data event to check.
        journal.SOData(9);
        journal.SODirectIO(4, ref data, ref text);
        journal.SOError(112, 3, 2, ref response);
        journal.SOOutputComplete(5);
        journal.SOStatusUpdate(2002);

        Assert.Equal(new[] { "Data 9", "DirectIO 4 6 in", "Error 112 3 2 12", "OutputComplete 5", "StatusUpdate 2002" }, got);
        Assert.Equal(8, data);
        Assert.Equal("back", text);
        Assert.Equal(13, response);
    }
}
