using System;
using System.Runtime.InteropServices;
using Xunit;
using ZENLELIX.NSL;

public class InteractionTests {
    class Callback : ICallbackCore {
        public Interaction Initialized;
        public int Key = -1;
        public void Initialize(Interaction interaction) { Initialized = interaction; }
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
        public string GT(string text, string key) => null;
        public string GT(int key, string text1, string text2) => null;
        public string GT(int key, string text1) { Key = key; return "T:" + text1; }
        public string GT(int key) => null;
        public int GetNumberRunningProcesses() => 0;
    }

    [Fact]
    public void StatusIsRefusedByTheEngine() {
        using (var interaction = new Interaction()) {
            Assert.False(interaction.UsingTrialLicense);
            Assert.False(interaction.ExpiredTrialLicense);
            Assert.False(interaction.ComputerIDAlreadyActivated);
        }
    }

    [Fact]
    public void CallbackIsInitializedAndAnswers() {
        var callback = new Callback();
        using (var interaction = new Interaction(callback)) {
            Assert.Same(interaction, callback.Initialized);
            Assert.True(interaction.MessageShown);
            Assert.Equal("T:hello", interaction.Translate("hello"));
            Assert.Equal(0, callback.Key);
        }
    }

    [Fact]
    public void WithoutCallbackNothingIsShownOrTranslated() {
        using (var interaction = new Interaction()) {
            Assert.False(interaction.MessageShown);
            Assert.Equal("hello", interaction.Translate("hello"));
        }
    }

    [Fact]
    public unsafe void DisposeFreesTheNativeStateOnce() {
        var interaction = new Interaction();
        var field = typeof(Interaction).GetField("nativeState", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance);
        interaction.Dispose();
        Assert.Equal(IntPtr.Zero, (IntPtr)System.Reflection.Pointer.Unbox(field.GetValue(interaction)));
        interaction.Dispose();
    }

    [Fact]
    public unsafe void NativeStringRecordsBecomeStrings() {
        IntPtr ansi = Marshal.StringToHGlobalAnsi("ansi text"), wide = Marshal.StringToHGlobalUni("wide text");
        try {
            NativeRecord32F f; *(IntPtr*)&f = ansi;
            NativeRecord32E e; *(IntPtr*)&e = wide;
            Assert.Equal("ansi text", Util.to_String(&f));
            Assert.Equal("wide text", Util.to_String(&e));
        } finally {
            Marshal.FreeHGlobal(ansi);
            Marshal.FreeHGlobal(wide);
        }
    }

    [Fact]
    public unsafe void LicenseResponseLoadsFromNative() {
        IntPtr message = Marshal.StringToHGlobalUni("licence refused");
        NativeRecord160 record;
        *(int*)&record = -1;
        *(IntPtr*)((byte*)&record + 8) = message;
        var response = new NSLLicenseResponse();
        response.LoadFromNative(&record);
        Marshal.FreeHGlobal(message);
        Assert.Equal(-1, response.ErrorCode);
        Assert.Equal("licence refused", response.ExternalMessage);
        response.Dispose();
    }
}
