// Stand-in for the OPOS cash drawer control object and its device: OpenDrawer opens the drawer and
// says so on standard output. No one closes it here, so DrawerOpened stays true once it opened.
using System.Runtime.InteropServices;

namespace OposDevices
{
    [Guid("ccb90042-b81e-11d2-ab74-0040054c3719")]
    public class CashDrawer : OposDevice, OposCashDrawer_CCO.IOPOSCashDrawer
    {
        public CashDrawer() : base("cash drawer")
        {
        }

        public bool CapStatus { get { return true; } }
        public bool CapStatusMultiDrawerDetect { get { return false; } }
        public bool DrawerOpened { get; private set; }

        public int OpenDrawer()
        {
            int rc = Ready();
            if (rc != Success) return Result(rc);
            DrawerOpened = true;
            Print("drawer opened");
            return Result(Success);
        }
    }
}
