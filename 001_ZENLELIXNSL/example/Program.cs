using System;
using ZENLELIX.NSL;

// A caller of ZENLELIX.NSL: hands in its own callback, reads the licence status and translates
// the texts given on the command line.
class Program : ICallbackCore {
    static void Main(string[] args) {
        using (var interaction = new Interaction(new Program())) {
            Console.WriteLine("UsingTrialLicense: " + interaction.UsingTrialLicense);
            Console.WriteLine("ExpiredTrialLicense: " + interaction.ExpiredTrialLicense);
            Console.WriteLine("ComputerIDAlreadyActivated: " + interaction.ComputerIDAlreadyActivated);
            Console.WriteLine("MessageShown: " + interaction.MessageShown);
            foreach (string text in args) {
                Console.WriteLine("Translate(" + text + "): " + interaction.Translate(text));
            }
        }
    }
    public void Initialize(Interaction interaction) { }
    public int ActivateProductUI(bool onlyIfUINotShown) => 0;
    public int ActiveLicenseUI(bool onlyIfUINotShown) => 0;
    public int LicenseExpiringUI() => 0;
    public int MaintenanceExpiringUI() => 0;
    public string UserRegistrationUI() => null;
    public void LicenseInformationUI(bool manage) { }
    public int ShowErrorMessage(string text, string caption) => 0;
    public int ShowInfoMessage(string text, string caption) => 0;
    public bool MessageShown => true;
    public bool TrialLicenseRegistered => false;
    public string AESRead(string input) => input;
    public string GT(string text, string key) => text;
    public string GT(int key, string text1, string text2) => text1;
    public string GT(int key, string text1) => "<" + text1 + ">";
    public string GT(int key) => null;
    public int GetNumberRunningProcesses() => 0;
}
