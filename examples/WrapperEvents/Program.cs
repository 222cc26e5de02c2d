using System;
using AxOposElectronicJournal_CCO;
using AxOposFiscalPrinter_CCO;
using OposDevices;

/// <summary>
/// Example of the two wrapper libraries' events: connects a fiscal printer wrapper and an
/// electronic journal wrapper through the ActiveX site, subscribes to their events, calls their SO
/// methods with the number and the text given on the command line, and prints what each event
/// delivers. The DirectIO and Error handlers add 1 to the ref values they are handed.
/// </summary>
public static class Program
{
    public static void Main(string[] args)
    {
        int number = int.Parse(args[0]);
        string text = args[1];

        var printer = new AxOPOSFiscalPrinter();
        var journal = new AxOPOSElectronicJournal();
        ActiveXSite.Connect(printer);
        ActiveXSite.Connect(journal);

        printer.DirectIOEvent += (s, e) => { Console.WriteLine($"FiscalPrinter DirectIOEvent: eventNumber={e.eventNumber} pData={e.pData} pString={e.pString}"); e.pData++; };
        printer.ErrorEvent += (s, e) => { Console.WriteLine($"FiscalPrinter ErrorEvent: resultCode={e.resultCode} resultCodeExtended={e.resultCodeExtended} errorLocus={e.errorLocus} pErrorResponse={e.pErrorResponse}"); e.pErrorResponse++; };
        printer.OutputCompleteEvent += (s, e) => Console.WriteLine($"FiscalPrinter OutputCompleteEvent: outputID={e.outputID}");
        printer.StatusUpdateEvent += (s, e) => Console.WriteLine($"FiscalPrinter StatusUpdateEvent: data={e.data}");
        journal.DataEvent += (s, e) => Console.WriteLine($"ElectronicJournal DataEvent: status={e.status}");
        journal.DirectIOEvent += (s, e) => { Console.WriteLine($"ElectronicJournal DirectIOEvent: eventNumber={e.eventNumber} pData={e.pData} pString={e.pString}"); e.pData++; };
        journal.ErrorEvent += (s, e) => { Console.WriteLine($"ElectronicJournal ErrorEvent: resultCode={e.resultCode} resultCodeExtended={e.resultCodeExtended} errorLocus={e.errorLocus} pErrorResponse={e.pErrorResponse}"); e.pErrorResponse++; };
        journal.OutputCompleteEvent += (s, e) => Console.WriteLine($"ElectronicJournal OutputCompleteEvent: outputID={e.outputID}");
        journal.StatusUpdateEvent += (s, e) => Console.WriteLine($"ElectronicJournal StatusUpdateEvent: data={e.data}");

        int data = number, response = number;
        string reply = text;
        printer.SODirectIO(number, ref data, ref reply);
        printer.SOError(number, number, number, ref response);
        printer.SOOutputComplete(number);
        printer.SOStatusUpdate(number);
        Console.WriteLine($"FiscalPrinter handed back: pData={data} pErrorResponse={response}");

        data = number;
        response = number;
        journal.SOData(number);
        journal.SODirectIO(number, ref data, ref reply);
        journal.SOError(number, number, number, ref response);
        journal.SOOutputComplete(number);
        journal.SOStatusUpdate(number);
        Console.WriteLine($"ElectronicJournal handed back: pData={data} pErrorResponse={response}");
    }
}
