using System;
using System.Runtime.InteropServices;

namespace ZENLELIX.NSL {
    public partial class Interaction {
        public unsafe Interaction() {
            // The native state block is handed to the engine by the status properties.
            nativeState = (NativeRecord520*)Marshal.AllocHGlobal(sizeof(NativeRecord520));
            *nativeState = default(NativeRecord520);
        }
        public Interaction(ICallbackCore callback) : this() {
            this.callback = callback;
            callback.Initialize(this);
        }
        private unsafe void FreeNativeState() {
            // Frees the native state once; a repeated Dispose finds it gone.
            if (nativeState != null) {
                Marshal.FreeHGlobal((IntPtr)nativeState);
                nativeState = null;
            }
        }
    }
    public partial class NSLResponseBase {
        /// <summary>
        /// The native response record: the error code as a 4-byte int at offset 0, then at offset 8
        /// the external message as a UTF-16 string record (NativeRecord32E).
        /// </summary>
        internal unsafe void LoadFromNative(NativeRecord120* content) {
            ErrorCode = *(int*)content;
            ExternalMessage = Util.to_String((NativeRecord32E*)((byte*)content + 8));
        }
    }
}
namespace ZENLELIX.NSL.UI {
    public interface ITranslation {
        string GetTranslation(string sourceText, string context);
    }
}
