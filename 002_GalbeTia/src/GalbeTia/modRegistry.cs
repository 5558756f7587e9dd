using Microsoft.VisualBasic;
using System.Runtime.InteropServices;

namespace GalbeTia
{
    internal static class modRegistry
    {

        internal static string RegistryName;

        //Registry Keys
        internal const int HKEY_CLASSES_ROOT = unchecked((int)0x80000000);
        internal const int HKEY_CURRENT_USER = unchecked((int)0x80000001);
        internal const int HKEY_LOCAL_MACHINE = unchecked((int)0x80000002);
        internal const int HKEY_USERS = unchecked((int)0x80000003);

        internal const int REGISTRY_VALUE_STRING = 1;  // Unicode nul terminated string
        internal const int REGISTRY_VALUE_LONG = 4;  // 32-bit number

        //Registry Actions
        internal const short ERROR_NONE = 0;
        internal const short ERROR_SUCCESS = 0;
        internal const short KEY_ALL_ACCESS = 0x3f; //This is the result of a bitwise or of all WIN32 security masks
        internal const short REG_OPTION_NON_VOLATILE = 0;   //Registry is nonvoltile
        internal const short REG_CREATED_NEW_KEY = 0x1;         //New Registry Key created
        internal const short REG_OPENED_EXISTING_KEY = 0x2;       //Existing Key opened
        internal const int KEY_READ = unchecked((int)0x20019);

        internal const int REG_SZ = 1; // Unicode nul terminated string

        internal const short EM_GETLINECOUNT = 0xba;

        /// <summary>
        /// ANSI ("A") entry points. VBByRefStr marshals the string by reference so the callee's
        /// writes come back into the managed string.
        /// </summary>
        [DllImport("advapi32.dll", EntryPoint = "RegOpenKeyExA", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
        public static extern int RegOpenKeyEx(int hKey, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpSubKey, int ulOptions, int samDesired, ref int phkResult);

        [DllImport("advapi32.dll", EntryPoint = "RegCloseKey", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
        public static extern int RegCloseKey(int hKey);

        [DllImport("advapi32.dll", EntryPoint = "RegCreateKeyExA", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
        public static extern int RegCreateKeyEx(int hKey, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpSubKey, int Reserved, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpClass, int dwOptions, int samDesired, int lpSecurityAttributes, ref int phkResult, ref int lpdwDisposition);

        [DllImport("advapi32.dll", EntryPoint = "RegDeleteKeyA", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
        public static extern int RegDeleteKey(int hKey, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpSubKey);

        [DllImport("advapi32.dll", EntryPoint = "RegQueryValueExA", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
        public static extern int RegQueryValueEx(int hKey, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpValueName, int lpReserved, ref int lpType, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpData, ref int lpcbData);

        [DllImport("advapi32.dll", EntryPoint = "RegSetValueExA", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
        public static extern int RegSetValueEx(int hKey, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpValueName, int Reserved, int dwType, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpValue, int cbData);

        internal static int RegistryCreateNewKey(ref int rootkey, ref string newkey)
        {
            int result = 0;

            string lpClass = null; int lpdwDisposition = 0; int hKey = 0;

            // Returns 0 when the key cannot be created or opened.
            if (RegCreateKeyEx(rootkey, ref newkey, 0, ref lpClass, REG_OPTION_NON_VOLATILE, KEY_ALL_ACCESS, 0, ref hKey, ref lpdwDisposition) == ERROR_SUCCESS)
            {
                if (lpdwDisposition == REG_CREATED_NEW_KEY)
                {
                    result = REG_CREATED_NEW_KEY;
                }
                else
                {
                    result = REG_OPENED_EXISTING_KEY;
                }

                // The handle is closed at once; callers get only the disposition code, never an
                // open key.
                RegCloseKey(hKey);
            }

            return result;
        }

        internal static bool RegistryQueryValue(ref int rootkey, ref string qkey, ref string vname, ref string value)
        {
            int sz;
            int dType = 0;

            int hKey = 0;

            bool result = false;

            if (RegOpenKeyEx(rootkey, ref qkey, 0, KEY_READ, ref hKey) == ERROR_SUCCESS)
            {
                string vData = Strings.Space(512);

                // sz is in/out: buffer size in bytes on entry, bytes written on return. With ANSI
                // marshalling 512 characters equal 512 bytes.
                sz = 512;

                if (RegQueryValueEx(hKey, ref vname, 0, ref dType, ref vData, ref sz) == ERROR_SUCCESS)
                {
                    // Only REG_SZ values are accepted; any other type returns false and leaves
                    // value untouched.
                    if (dType == REG_SZ)
                    {
                        int i;
                        for (i = 1; i <= 512; i++)
                        {
                            // Finds the first nul written by the API. If none is found, i ends at
                            // 513 and all 512 characters are kept, including unused padding
                            // spaces.
                            if (Strings.Mid(vData, i, 1) == Constants.vbNullChar)
                            {
                                break;
                            }
                        }

                        // Mid and Left are 1-based, so i - 1 is the length before the nul.
                        value = Strings.Left(vData, i - 1);

                        result = true;
                    }

                }
                RegCloseKey(hKey);
            }

            return result;
        }

        internal static bool RegistryEditValue(ref int rootkey, ref string ekey, ref string vname, ref string value)
        {
            int hKey = 0;

            bool result = false;

            // OR-ing 1 into 0x3f changes nothing, because bit 0 is already set.
            if (RegOpenKeyEx(rootkey, ref ekey, 0, KEY_ALL_ACCESS | 1, ref hKey) == ERROR_SUCCESS)
            {
                // cbData counts the value's ANSI bytes and its terminating nul byte.
                if (RegSetValueEx(hKey, ref vname, 0, REG_SZ, ref value, System.Text.Encoding.Default.GetByteCount(value) + 1) == ERROR_SUCCESS)
                {
                    result = true;
                }

                RegCloseKey(hKey);
            }

            return result;
        }

        internal static bool RegistryDeleteKey(ref int rootkey, ref string delkey)
        {
            int hKey = 0;

            bool result = false;

            string nullPtr = null;

            // A null subkey opens rootkey itself, so delkey is resolved relative to the root.
            // RegDeleteKey fails if delkey still has subkeys.
            if (RegOpenKeyEx(rootkey, ref nullPtr, 0, KEY_ALL_ACCESS, ref hKey) == ERROR_SUCCESS)
            {
                if (RegDeleteKey(hKey, ref delkey) == ERROR_SUCCESS)
                {
                    result = true;
                }

                RegCloseKey(hKey);
            }

            return result;
        }
    }
}
