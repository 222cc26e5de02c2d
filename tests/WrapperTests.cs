/*
 * Checks that fiscal printer and electronic journal wrappers, made without ActiveXSite.Connect,
 * throw AxHost.InvalidActiveXStateException naming the member, and turns off parallel runs for the
 * whole test assembly.
 */
using System.Windows.Forms;
using AxOposElectronicJournal_CCO;
using AxOposFiscalPrinter_CCO;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class WrapperTests
{
    [Fact]
    public void MembersCalledWithoutAControlThrowNamingTheMember()
    {
        var printer = new AxOPOSFiscalPrinter();
        var journal = new AxOPOSElectronicJournal();

        // Covers both a method call and a property setter.
        var call = Assert.Throws<AxHost.InvalidActiveXStateException>(() => printer.PrintZReport());
        var set = Assert.Throws<AxHost.InvalidActiveXStateException>(() => journal.DeviceEnabled = true);

        Assert.Contains("PrintZReport", call.ToString());
        Assert.Contains("DeviceEnabled", set.ToString());
    }
}
