// Stand-in for the licence server's web-form clients (GetLicenseStatus, GetTcData, GetRegData, PostRegData) that the
// programs call: as a licence server it always refuses. Nothing is sent over the network; CallWebForm returns False
// with the error code of a server that cannot be reached.
using System;

namespace com.softwarekey.Client.Compatibility.ProtectionPLUS4
{
    public abstract class LicenseWebForm
    {
        // The error code of a call that reached no licence server.
        public const int ServerUnreachable = 9105;

        // The address of the licence server's web form; nothing is sent to it.
        protected LicenseWebForm(string url) { }

        public int LicenseID { get; set; }
        public string Password { get; set; } = "";
        public int AutomationClientErrorCode { get; private set; }

        public bool CallWebForm()
        {
            AutomationClientErrorCode = ServerUnreachable;
            return false;
        }
    }

    public class GetLicenseStatus : LicenseWebForm
    {
        public GetLicenseStatus(string url) : base(url) { }
        public string Status { get; private set; } = "";
    }

    public class GetTcData : LicenseWebForm
    {
        public GetTcData(string url) : base(url) { }
        public int UserCode1 { get; set; }
        public int UserCode2 { get; set; }
        public int ActivationCode1 { get; private set; }
        public int ActivationCode2 { get; private set; }
        public string LicenseUpdate { get; private set; } = "";
    }

    public class GetRegData : LicenseWebForm
    {
        public GetRegData(string url) : base(url) { }
        public string UserDefinedString5 { get; private set; } = "";
    }

    public class PostRegData : LicenseWebForm
    {
        public PostRegData(string url) : base(url) { }
        public string LastName { get; set; } = "";
        public string Phone { get; set; } = "";
        public string Email { get; set; } = "";
    }
}
