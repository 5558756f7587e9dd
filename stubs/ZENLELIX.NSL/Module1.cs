// Stand-in for the native licensing engine of the mixed-mode ZENLELIX.NSL assembly, which
// can't be had. The engine grants nothing: every licence check is refused.
using System.Runtime.InteropServices;

internal static unsafe class Module1 {
    // -1: no licence (none of trial 2, expired trial -113, computer already activated -112).
    internal static int e(NativeRecord520* state) {
        return -1;
    }
    // A native string record holds in its first 8 bytes the pointer to its text.
    internal static string fc(NativeRecord32F* str) {
        return Marshal.PtrToStringAnsi(*(System.IntPtr*)str);
    }
    internal static string ez(NativeRecord32E* str) {
        return Marshal.PtrToStringUni(*(System.IntPtr*)str);
    }
    internal static void b(NativeHandleValue* handle) {
        *(long*)handle = 0;
    }
}
