using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace GalbeTia
{
    public class cApp : IGalbeTia
    {
        internal static string ApplicationFilesPath;
        internal static string ExecutableFilePath;
        internal static S_LMLicenseInfo LMLicense;
        internal static S_Licensee Licensee;

        /// <summary>
        /// Always returns true. Paths are set before the licensee is read.
        /// </summary>
        public static bool RMSNew()
        {
            LMLicense = default(S_LMLicenseInfo);

            LMLicense.Initialize();

            InitializePaths();

            SetApplicationFilesPath();

            InitializeLicensee();

            return true;
        }

        public static bool RMSUpdate()
        {
            return true;
        }

        private static bool InitializePaths()
        {
            var fileSystem = My.MyProject.Computer.FileSystem;

            // CreateDirectory also creates any missing parent folders.
            if (!fileSystem.DirectoryExists(xProject.LocalApplicationDataPath))
            {
                fileSystem.CreateDirectory(xProject.LocalApplicationDataPath);
            }

            return true;
        }

        private static void SetApplicationFilesPath()
        {
            // CurDir has no trailing separator except at a drive root, so one is added to let file
            // names be appended directly.
            ApplicationFilesPath = FileSystem.CurDir();

            if (Strings.Right(ApplicationFilesPath, 1) != "\\")
            {
                ApplicationFilesPath += "\\";
            }

            // ExecutableFilePath is still null here, so the getter resolves it from the assembly
            // location; it is kept without the backslash that GetExecutableFilePath appends.
            ExecutableFilePath = ExecutableFilePathNoBackslash;
        }

        private static void InitializeLicensee()
        {
            string ssubkey;
            string name;
            string rv = null;

            ref S_Licensee licensee = ref Licensee;

            licensee.name = "";
            licensee.Company = "";

            ssubkey = "Software\\Computers and Structures, Inc.\\";

            name = "User Name";

            modRegistry.RegistryName = "ZenleLixXCAD";

            ssubkey = ssubkey + modRegistry.RegistryName + "\\18";

            int rootkey = modRegistry.HKEY_LOCAL_MACHINE;

            // rv is reused for both lookups. A field is set only when its own query succeeds;
            // otherwise it stays "".
            if (modRegistry.RegistryQueryValue(ref rootkey, ref ssubkey, ref name, ref rv))
            {
                licensee.name = rv;
            }

            name = "Company Name";

            if (modRegistry.RegistryQueryValue(ref rootkey, ref ssubkey, ref name, ref rv))
            {
                licensee.Company = rv;
            }
        }

        public int CheckForLicense(Form parentForm, System.Drawing.Icon icon, ref int result)
        {
            RMSNew();

            result = 0;

            if (!string.IsNullOrEmpty(LMInterface.TypeOfLicense))
            {
                result = 1;

                if (AppLicense.ShowMessage)
                {
                    using (var message = new fLicenseMsg())
                    {
                        message.Icon = icon;
                        message.ShowDialog(parentForm);
                    }
                }
            }

            return 0;
        }

        public int CheckOnUpdate(ref int result)
        {
            result = RMSUpdate() ? 1 : 0;
            return 0;
        }

        public int LicenseInfo()
        {
            using (var form = new fLicenseInfoForm())
            {
                form.ShowDialog();
            }
            return 0;
        }

        public int GetLockingCode(ref string lockingCode)
        {
            lockingCode = LMInterface.LockingCode;
            return 0;
        }

        public int GetTypeOfLicense(ref string licenseType)
        {
            licenseType = LMInterface.TypeOfLicense;
            return 0;
        }

        public int GetNumberDaysLeft(ref int daysLeft)
        {
            daysLeft = AppLicense.NumberDaysLeft;
            return 0;
        }

        public int GetExpirationText(ref string expirationText)
        {
            expirationText = LMInterface.ExpirationText;
            return 0;
        }

        public int GetCompanyName(ref string companyName)
        {
            companyName = Licensee.Company;
            return 0;
        }

        public int GetLicenseeName(ref string licenseeName)
        {
            licenseeName = Licensee.name;
            return 0;
        }

        public int Close()
        {
            BasicInteractionProvider.UnloadBasicInteraction();
            return 0;
        }

        public static string GetExecutableFilePath
        {
            get
            {
                return ExecutableFilePathNoBackslash + "\\";
            }
        }

        public static string ExecutableFilePathNoBackslash
        {
            get
            {
                if (ExecutableFilePath == null)
                {
                    string s = System.Reflection.Assembly.GetExecutingAssembly().CodeBase;

                    Uri u = new Uri(s);
                    ExecutableFilePath = System.IO.Path.GetDirectoryName(u.LocalPath);
                    // GetDirectoryName keeps the separator only for a root such as "C:\", so it is
                    // trimmed to "C:" and callers add it back.
                    if (Strings.Right(ExecutableFilePath, 1) == "\\")
                    {
                        ExecutableFilePath = ExecutableFilePath.Substring(0, ExecutableFilePath.Length - 1);
                    }
                }
                return ExecutableFilePath;
            }
        }
    }
}
