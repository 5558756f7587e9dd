using System;
using System.IO;

namespace GalbeTia
{
    internal static class xProject
    {
        /// <summary>
        /// The program's folder under the user's local application data.
        /// </summary>
        internal static string LocalApplicationDataPath
        {
            get
            {
                return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ZenleLixXCAD", "18");
            }
        }
    }

    internal struct S_Licensee
    {
        public string name;
        public string Company;
    }

    internal struct S_LMLicenseInfo
    {
        public void Initialize()
        {
        }
    }
}
