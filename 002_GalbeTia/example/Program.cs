using System;
using System.Drawing;
using System.Windows.Forms;
using GalbeTia;

// Does what the CAD program does with its licence module: checks the licence for its own window,
// reads the licence data, checks on update, shows the licence dialog and closes the module.
static class Program
{
    static void Main()
    {
        var window = new Form { Text = "CAD host", Icon = SystemIcons.Application };
        window.Show();
        IGalbeTia module = new cApp();
        int result = 0, daysLeft = 0;
        string name = null, company = null, type = null, code = null, expiration = null;
        module.CheckForLicense(window, window.Icon, ref result);
        Console.WriteLine("CheckForLicense result: " + result);
        module.GetLicenseeName(ref name);
        module.GetCompanyName(ref company);
        module.GetTypeOfLicense(ref type);
        module.GetNumberDaysLeft(ref daysLeft);
        module.GetLockingCode(ref code);
        module.GetExpirationText(ref expiration);
        Console.WriteLine("Licensee: " + name + "\nCompany: " + company + "\nType of licence: " + type);
        Console.WriteLine("Days left: " + daysLeft + "\nLocking code: " + code + "\nExpiration: " + expiration);
        module.CheckOnUpdate(ref result);
        Console.WriteLine("CheckOnUpdate result: " + result);
        module.LicenseInfo();
        module.Close();
    }
}
