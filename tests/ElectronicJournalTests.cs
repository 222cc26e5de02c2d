using AxOposElectronicJournal_CCO;
using OposDevices;
using Xunit;

/// <summary>The marker rules that Query Content rests on, on the default medium, through the wrapper and the site.</summary>
public class ElectronicJournalTests
{
    private readonly AxOPOSElectronicJournal journal = new AxOPOSElectronicJournal();

    public ElectronicJournalTests()
    {
        ActiveXSite.Connect(journal);
        journal.Open("ElectronicJournal1");
        journal.ClaimDevice(10);
        journal.DeviceEnabled = true;
    }

    [Fact]
    public void ADayAloneGivesItsFirstOrLastDocument()
    {
        Assert.Equal(0, journal.RetrieveMarkerByDateTime(1, "20140130235959", "", out string first));
        Assert.Equal(0, journal.RetrieveMarkerByDateTime(2, "20140130000000", "", out string last));
        Assert.Equal(106, journal.RetrieveMarkerByDateTime(3, "20140130000000", "", out _));

        Assert.Equal("0001300114", first);
        Assert.Equal("0004300114", last);
    }

    [Fact]
    public void ADayWithANumberGivesThatDocumentOnly()
    {
        Assert.Equal(0, journal.RetrieveMarkerByDateTime(2, "20140129000000", "0007", out string marker));
        Assert.Equal(106, journal.RetrieveMarkerByDateTime(1, "20140130000000", "0007", out _));

        Assert.Equal("0007290114", marker);
    }

    [Fact]
    public void ADayOrMarkerWithNoDocumentIsAnError()
    {
        Assert.Equal(106, journal.RetrieveMarkerByDateTime(1, "20140131000000", "", out _));
        Assert.Equal(106, journal.PrintContent("310114", "310114"));
        Assert.Equal(106, journal.QueryContent("unused.txt", "0001300114", "0009300114"));
        Assert.Equal(106, journal.ResultCode);
    }
}
