Imports System.IO
Imports System.Windows.Forms
Imports GalbeTia
Imports Xunit

Public Class FormTests
    <Fact>
    Public Sub LicenseInfoFormShowsTheLicenceManagerAndOKCloses()
        Dim form As New fLicenseInfoForm()
        form.Show()
        Application.DoEvents()
        Assert.NotNull(form.Icon)
        ' Any label whose Text still starts with "lbl" was never filled in; the label's Name
        ' becomes the failure message.
        For Each label As Label In {form.lblFeature, form.lblVersion, form.lblType, form.lblDays, form.lblCriteria, form.lblSelector, form.lblCode, form.lblServer, form.lblTotal}
            Assert.False(label.Text.StartsWith("lbl"), label.Name)
        Next
        ' LMInterface.NumberDaysLeft is 0, so the days label must show exactly "0".
        Assert.Equal("0", form.lblDays.Text)
        ' The click plus DoEvents lets the OK handler run, and the form must end up disposed, not
        ' just hidden.
        form.cmdOK.PerformClick()
        Application.DoEvents()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub PrintLeavesAPdfFromTheDefaultPrinter()
        ' Set one second early to leave a margin when compared with the PDF's last write time.
        Dim started As DateTime = DateTime.Now.AddSeconds(-1)
        Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Using form As New fLicenseInfoForm()
            form.Show()
            Application.DoEvents()
            form.cmdPrint.PerformClick()
        End Using
        ' Polls every 500 ms for up to 60 seconds until a non-empty PDF written since started
        ' appears.
        Dim deadline As DateTime = DateTime.Now.AddSeconds(60)
        Do Until DateTime.Now > deadline OrElse (Directory.Exists(folder) AndAlso Directory.GetFiles(folder, "*.pdf").Any(Function(f) File.GetLastWriteTime(f) >= started AndAlso New FileInfo(f).Length > 0))
            Threading.Thread.Sleep(500)
        Loop
        Assert.True(Directory.GetFiles(folder, "*.pdf").Any(Function(f) File.GetLastWriteTime(f) >= started))
    End Sub

    <Fact>
    Public Sub LicenseMsgWithoutALicenceClosesItself()
        Dim form As New fLicenseMsg()
        form.Show()
        ' One message pump is enough for the form to dispose itself when no licence is present.
        Application.DoEvents()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub BasicInteractionPassesTextThroughAndUnloads()
        Dim translation As ZENLELIX.NSL.UI.ITranslation = BasicInteractionProvider.BasicTranslation
        ' The text comes back unchanged whatever the context.
        Assert.Equal("text", translation.GetTranslation("text", "context"))
        Assert.NotNull(BasicInteractionProvider.BasicInteraction)
        ' Unloading must clear both the interaction and the translation.
        BasicInteractionProvider.UnloadBasicInteraction()
        Assert.Null(BasicInteractionProvider.BasicInteraction)
        Assert.Null(BasicInteractionProvider.BasicTranslation)
    End Sub
End Class
