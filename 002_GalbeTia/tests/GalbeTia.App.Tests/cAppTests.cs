using System;
using System.IO;
using GalbeTia;
using Xunit;

public class cAppTests
{
    const string Key = "HKEY_LOCAL_MACHINE/Software/Computers and Structures, Inc./ZenleLixXCAD/18";

    // A fresh registry stand-in folder, holding the given values under the licensee's key.
    static void UseRegistry(string userName, string companyName)
    {
        string root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        Environment.SetEnvironmentVariable("REGISTRY_ROOT", root);
        if (userName == null) return;
        Directory.CreateDirectory(Path.Combine(root, Key));
        File.WriteAllText(Path.Combine(root, Key, "User Name"), userName + "\n");
        File.WriteAllText(Path.Combine(root, Key, "Company Name"), companyName);
    }

    static IGalbeTia CheckedApp(out int result)
    {
        IGalbeTia app = new cApp();
        result = -1;
        Assert.Equal(0, app.CheckForLicense(null, null, ref result));
        return app;
    }

    static string[] Licensee(IGalbeTia app)
    {
        string name = null, company = null;
        app.GetLicenseeName(ref name);
        app.GetCompanyName(ref company);
        return new[] { name, company };
    }

    [Fact]
    public void CheckForLicenseReadsTheLicenseeAndFindsNoLicence()
    {
        UseRegistry("Jane Doe", "Example Ltd");
        IGalbeTia app = CheckedApp(out int result);
        Assert.Equal(0, result);
        Assert.Equal(new[] { "Jane Doe", "Example Ltd" }, Licensee(app));
        Assert.True(Directory.Exists(xProject.LocalApplicationDataPath));
    }

    [Fact]
    public void MissingOrOverlongRegistryValuesGiveEmptyLicensee()
    {
        UseRegistry(null, null);
        Assert.Equal(new[] { "", "" }, Licensee(CheckedApp(out _)));
        UseRegistry(new string('x', 513), "Example Ltd");
        Assert.Equal(new[] { "", "Example Ltd" }, Licensee(CheckedApp(out _)));
    }

    [Fact]
    public void LicenceDataComesFromTheLicenceManager()
    {
        IGalbeTia app = new cApp();
        int result = 0, days = -1;
        string type = null, code = null, expiration = null;
        app.CheckOnUpdate(ref result);
        app.GetTypeOfLicense(ref type);
        app.GetNumberDaysLeft(ref days);
        app.GetLockingCode(ref code);
        app.GetExpirationText(ref expiration);
        Assert.Equal(1, result);
        Assert.Equal(new[] { "", "", "" }, new[] { type, code, expiration });
        Assert.Equal(0, days);
    }

    [Fact]
    public void ExecutableFilePathIsTheAssemblysFolder()
    {
        UseRegistry(null, null);
        CheckedApp(out _);
        string folder = Path.GetDirectoryName(typeof(cApp).Assembly.Location);
        Assert.Equal(folder, cApp.ExecutableFilePathNoBackslash);
        Assert.Equal(folder + "\\", cApp.GetExecutableFilePath);
    }

    [Fact]
    public void RegistryEditValueWritesTheWholeValue()
    {
        UseRegistry("Jane Doe", "Example Ltd");
        int root = modRegistry.HKEY_LOCAL_MACHINE;
        string key = Key.Substring(Key.IndexOf('/') + 1).Replace('/', '\\'), name = "Company Name", value = "M\u00fcller GmbH";
        Assert.True(modRegistry.RegistryEditValue(ref root, ref key, ref name, ref value));
        Assert.Equal(new[] { "Jane Doe", "M\u00fcller GmbH" }, Licensee(CheckedApp(out _)));
    }

    [Fact]
    public void CloseUnloadsTheBasicInteraction()
    {
        Assert.Equal(0, new cApp().Close());
        Assert.Null(BasicInteractionProvider.BasicInteraction);
        Assert.Null(BasicInteractionProvider.BasicTranslation);
    }
}
