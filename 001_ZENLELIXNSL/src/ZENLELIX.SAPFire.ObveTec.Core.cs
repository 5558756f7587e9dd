/*
 * Managed side of a native licensing layer. Interaction holds a pointer to a 520-byte native state
 * block and answers license-status questions by passing that pointer to Module1 helpers, while
 * message state and text translation go to an optional ICallbackCore. The response classes carry
 * an error code and a message, and follow the standard Dispose pattern, where each level runs its
 * own cleanup before the base. ShutdownHandlers is a process-wide stack of EventHandlers that run
 * under a lock when the domain unloads or the process exits. The many NativeRecord structs are
 * opaque fixed-size blocks: their Size attribute, not their single field, sets how much memory
 * they span, so they can be passed to native code by pointer.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.ConstrainedExecution;
using System.Runtime.ExceptionServices;
using System.Runtime.InteropServices;
using System.Security;
using System.Threading;

namespace ZENLELIX.NSL {
    public partial class Interaction : IDisposable {
        /// <summary>
        /// Pointer to the native state block. Each license-status property passes it to Module1.e,
        /// and Dispose(true) hands off to FreeNativeState.
        /// </summary>
        private unsafe NativeRecord520* nativeState;
        private ICallbackCore callback;
        public bool MessageShown {
            [return: MarshalAs(UnmanagedType.U1)]
            get {
                // The field is copied to a local, so the null check and the call below use the
                // same reference even if the field changes between them.
                ICallbackCore callbackCore = callback;
                if (callbackCore != null) {
                    return callbackCore.MessageShown;
                }
                // With no callback attached, no message is reported as shown.
                return false;
            }
        }
        public unsafe bool UsingTrialLicense {
            [return: MarshalAs(UnmanagedType.U1)]
            get {
                // A status of 2 is the trial case. For example, a result of 2 gives true here,
                // while ExpiredTrialLicense and ComputerIDAlreadyActivated both give false. Each
                // of the three properties makes its own native call rather than sharing a cached
                // value.
                bool result = Module1.e(nativeState) == 2;
                // Keeps this instance reachable until the native call has returned, so the object
                // that owns nativeState can't be collected while the call is still using the
                // pointer.
                GC.KeepAlive(this);
                return result;
            }
        }
        public unsafe bool ExpiredTrialLicense {
            [return: MarshalAs(UnmanagedType.U1)]
            get {
                int result = Module1.e(nativeState);
                GC.KeepAlive(this);
                // True only for a status of exactly -113. Any other value, including 2, gives
                // false.
                return result == -113;
            }
        }
        public unsafe bool ComputerIDAlreadyActivated {
            [return: MarshalAs(UnmanagedType.U1)]
            get {
                int result = Module1.e(nativeState);
                GC.KeepAlive(this);
                // True only for a status of exactly -112.
                return result == -112;
            }
        }
        public string Translate(string text) {
            ICallbackCore callbackCore = callback;
            if (callbackCore != null) {
                // Uses the GT(int, string) overload with key 0. When no callback is set, the input
                // is returned unchanged, so a null text stays null.
                return callbackCore.GT(0, text);
            }
            return text;
        }
        protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing) {
            // Native state is released only on explicit disposal. A call with disposing false does
            // nothing here.
            if (disposing) {
                FreeNativeState();
            }
        }
        public void Dispose() {
            Dispose(true);
            // Tells the runtime not to finalize this object after it has been disposed explicitly.
            GC.SuppressFinalize(this);
        }
    }
    public class Util {
        /// <summary>
        /// Both overloads turn a pointer to a native 32-byte string record into a managed string.
        /// The two record types are distinct structs, so each has its own Module1 converter.
        /// </summary>
        public static unsafe string to_String(NativeRecord32F* str) {
            return Module1.fc(str);
        }
        public unsafe static string to_String(NativeRecord32E* str) {
            return Module1.ez(str);
        }
        public Util() {
        }
    }
    public partial class NSLResponseBase : IDisposable {
        /// <summary>
        /// Plain public fields with no validation. A new response starts with a null
        /// ExternalMessage and an ErrorCode of 0.
        /// </summary>
        public string ExternalMessage;
        public int ErrorCode;
        public NSLResponseBase() {
        }
        /// <summary>
        /// Empty, so disposing a base response releases nothing. Each derived class has its own
        /// private Cleanup, which this class does not call.
        /// </summary>
        private void Cleanup() {
        }
        protected virtual void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing) {
            if (disposing) {
                Cleanup();
            }
        }
        public void Dispose() {
            Dispose(true);
            GC.SuppressFinalize(this);
        }
    }
    public class NSLLicenseResponse : NSLResponseBase {
        public NSLLicenseResponse() {
        }
        private void Cleanup() {
        }
        internal unsafe void LoadFromNative(NativeRecord160* content) {
            // The 160-byte license record is cast to a pointer to the 120-byte base record type,
            // so the base loader reads from the start of the same memory.
            base.LoadFromNative((NativeRecord120*)content);
        }
        [HandleProcessCorruptedStateExceptions]
        protected override void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing) {
            if (disposing) {
                // The finally makes base disposal run even if this class's Cleanup throws. The
                // disposing false path skips Cleanup and only forwards to the base.
                try {
                    Cleanup();
                } finally {
                    base.Dispose(true);
                }
            } else {
                base.Dispose(false);
            }
        }
    }
    public class NSLProcessesResponse : NSLResponseBase {
        /// <summary>
        /// Both fields start at 0 on a new instance.
        /// </summary>
        public int Maximum;
        public int Available;
        public NSLProcessesResponse() {
        }
        private void Cleanup() {
        }
        [HandleProcessCorruptedStateExceptions]
        protected override void Dispose([MarshalAs(UnmanagedType.U1)] bool disposing) {
            if (disposing) {
                try {
                    Cleanup();
                } finally {
                    base.Dispose(true);
                }
            } else {
                base.Dispose(false);
            }
        }
    }
}
[StructLayout(LayoutKind.Sequential, Size = 8)]
[NativeCppClass]
internal struct NativeHandleValue {
    /// <summary>
    /// Marks only the start of the 8-byte block. The Size attribute sets the real layout.
    /// </summary>
    long value;
    [SpecialName]
    public static unsafe void Release(NativeHandleValue* handle) {
        // Passes the handle's address, not a copy of its value, to Module1.b.
        Module1.b(handle);
    }
}
/// <summary>
/// Stack enumeration starts at the top, so handlers fire in reverse order of registration.
/// Registering A and then B runs B before A.
/// </summary>
internal class ShutdownHandlers : Stack {
    static object syncRoot;
    /// <summary>
    /// Created in the static constructor after syncRoot, so the lock object exists before anyone
    /// can call Register.
    /// </summary>
    internal static ShutdownHandlers Instance;
    [SecuritySafeCritical]
    internal void Register(EventHandler handler) {
        bool lockTaken = false;
        // Marks the following try as a constrained region, so the finally that releases the lock
        // is prepared ahead of time.
        RuntimeHelpers.PrepareConstrainedRegions();
        try {
            Monitor.Enter(syncRoot, ref lockTaken);
            // Prepares the handler ahead of time, so it can run at shutdown without first needing
            // that work.
            RuntimeHelpers.PrepareDelegate(handler);
            Push(handler);
        } finally {
            // The ref flag is set only once Monitor.Enter has actually taken the lock, so Exit is
            // never called for a lock that isn't held.
            if (lockTaken) {
                Monitor.Exit(syncRoot);
            }
        }
    }
    [SecurityCritical]
    static ShutdownHandlers() {
        syncRoot = new object();
        Instance = new ShutdownHandlers();
    }
    [SecuritySafeCritical]
    private ShutdownHandlers() {
        EventHandler eventHandler = new EventHandler(OnShutdown);
        // The same handler is attached to both events, and the stack is never popped. If both
        // events are raised, each registered handler runs again.
        AppDomain.CurrentDomain.DomainUnload += eventHandler;
        AppDomain.CurrentDomain.ProcessExit += eventHandler;
    }
    [PrePrepareMethod]
    [SecurityCritical]
    void OnShutdown(object sender, EventArgs e) {
        bool lockTaken = false;
        RuntimeHelpers.PrepareConstrainedRegions();
        try {
            Monitor.Enter(syncRoot, ref lockTaken);
            // The lock is held while the handlers run, so Register blocks until all of them have
            // finished. A handler that throws stops the ones after it.
            foreach (EventHandler handler in this) {
                handler(sender, e);
            }
        } finally {
            if (lockTaken) {
                Monitor.Exit(syncRoot);
            }
        }
    }
}
/// <summary>
/// Opaque native blocks. Only the first field is declared, and the StructLayout Size gives the full
/// byte count that native code reads and writes through pointers.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size = 20)]
[NativeCppClass]
internal struct NativeRecord20A {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 36)]
[NativeCppClass]
internal struct NativeRecord36A {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 36)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord36B {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 20)]
[NativeCppClass]
internal struct NativeRecord20B {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 12)]
[NativeCppClass]
internal struct NativeRecord12 {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 16)]
[NativeCppClass]
internal struct NativeRecord16A {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 28)]
[NativeCppClass]
internal struct NativeRecord28A {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 28)]
[NativeCppClass]
internal struct NativeRecord28B {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 32)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord32A {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 40)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord40A {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 8)]
[NativeCppClass]
internal struct NativeRecord8A {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 16)]
[NativeCppClass]
internal struct NativeRecord16B {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 72)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord72 {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 16)]
[NativeCppClass]
internal struct NativeRecord16C {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 40)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord40B {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 16)]
[NativeCppClass]
internal struct NativeRecord16D {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 32)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord32B {
    long data;
    /// <summary>
    /// Nested 16-byte block with explicit layout, its one field at offset 0.
    /// </summary>
    [StructLayout(LayoutKind.Explicit, Size = 16)]
    [CLSCompliant(false)]
    [NativeCppClass]
    [UnsafeValueType]
    public struct Overlay16 {
        [FieldOffset(0)]
        long data;
    }
}
[StructLayout(LayoutKind.Sequential, Size = 32)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord32C {
    long data;
    [CLSCompliant(false)]
    [StructLayout(LayoutKind.Explicit, Size = 16)]
    [UnsafeValueType]
    [NativeCppClass]
    public struct Overlay16 {
        [FieldOffset(0)]
        long data;
    }
}
[StructLayout(LayoutKind.Sequential, Size = 24)]
[NativeCppClass]
internal struct NativeRecord24 {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 47)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord47 {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 36)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord36C {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 28)]
[NativeCppClass]
internal struct NativeRecord28C {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 32)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord32D {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 16)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord16E {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 8)]
[NativeCppClass]
internal struct NativeRecord8B {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 8)]
[NativeCppClass]
internal struct NativeRecord8C {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 35)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord35 {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 8)]
[NativeCppClass]
internal struct NativeRecord8D {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 8)]
[NativeCppClass]
internal struct NativeRecord8E {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 16)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord16F {
    int data;
}
[StructLayout(LayoutKind.Sequential, Size = 16)]
[NativeCppClass]
internal struct NativeRecord16G {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 64)]
[NativeCppClass]
internal struct NativeRecord64 {
    long data;
}
/// <summary>
/// The block that Interaction.nativeState points to.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size = 520)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord520 {
    long data;
}
/// <summary>
/// Public, unlike most of the records, because Util's public to_String methods take pointers to it
/// and to NativeRecord32F.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size = 32)]
[NativeCppClass]
[UnsafeValueType]
public struct NativeRecord32E {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 32)]
[NativeCppClass]
[UnsafeValueType]
public struct NativeRecord32F {
    long data;
}
/// <summary>
/// The base record type that NSLLicenseResponse.LoadFromNative casts its 160-byte record to.
/// </summary>
[StructLayout(LayoutKind.Sequential, Size = 120)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord120 {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 160)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord160 {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 128)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord128 {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 16)]
[NativeCppClass]
internal struct NativeRecord16H {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 16)]
[NativeCppClass]
internal struct NativeRecord16I {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 384)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord384 {
    long data;
}
[StructLayout(LayoutKind.Sequential, Size = 232)]
[NativeCppClass]
[UnsafeValueType]
internal struct NativeRecord232 {
    long data;
}
namespace ZENLELIX.NSL {
    /// <summary>
    /// Optional UI and text service used by Interaction. When none is set, Interaction reports that
    /// no message was shown and returns text untranslated.
    /// </summary>
    public interface ICallbackCore {
        void Initialize(Interaction interaction);
        int ActivateProductUI([MarshalAs(UnmanagedType.U1)] bool onlyIfUINotShown);
        int ActiveLicenseUI([MarshalAs(UnmanagedType.U1)] bool onlyIfUINotShown);
        int LicenseExpiringUI();
        int MaintenanceExpiringUI();
        string UserRegistrationUI();
        void LicenseInformationUI([MarshalAs(UnmanagedType.U1)] bool manage);
        int ShowErrorMessage(string text, string caption);
        int ShowInfoMessage(string text, string caption);
        bool MessageShown {
            // U1 marshals the bool as a single byte, as on the other bool members here.
            [return: MarshalAs(UnmanagedType.U1)]
            get;
        }
        bool TrialLicenseRegistered {
            [return: MarshalAs(UnmanagedType.U1)]
            get;
        }
        string AESRead(string input);
        string GT(string text, string key);
        /// <summary>
        /// Of the four GT overloads, Interaction.Translate calls only the (int, string) one.
        /// </summary>
        string GT(int key, string text1, string text2);
        string GT(int key, string text1);
        string GT(int key);
        int GetNumberRunningProcesses();
    }
    [StructLayout(LayoutKind.Sequential, Size = 8)]
    [NativeCppClass]
    [CLSCompliant(false)]
    public struct cHandle {
        long data;
    }
}
