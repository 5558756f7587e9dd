Imports System.IO
Imports Xunit

Public Class RegistryTests
    <Fact>
    Public Sub SetKeyValueWritesTheWholeValue()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' REGISTRY_ROOT points at a fresh random temp folder, and the key's path is created
        ' beneath it as the hive folder and then the key folders.
        Environment.SetEnvironmentVariable("REGISTRY_ROOT", folder)
        Directory.CreateDirectory(Path.Combine(folder, "HKEY_LOCAL_MACHINE", "Software", "Example"))
        Dim root As Integer = ModuleRegistryManager.HKEY_LOCAL_MACHINE
        ' The non-ASCII ü checks that the value comes back whole, character for character, after a
        ' write and a read.
        Dim key As String = "Software\Example", name As String = "Company Name", value As String = "Müller GmbH", read As String = Nothing
        Assert.True(ModuleRegistryManager.SetKeyValue(root, key, name, value))
        Assert.True(ModuleRegistryManager.QueryValue(root, key, name, read))
        Assert.Equal("Müller GmbH", read)
    End Sub
End Class
