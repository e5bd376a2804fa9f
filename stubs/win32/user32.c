/*
 * user32.c - stand-in for the Windows DLL user32.dll, for running SWXHelper under Mono on
 * Linux. Built as libuser32.so and placed next to SWXHelper.exe, Mono loads it for
 * `Lib "user32.dll"` and `<DllImport("user32.dll")>`.
 *
 * There is no native window list here (Mono's WinForms windows are not Win32 windows), so
 * each call does what it can without one: no window is ever found or in the foreground,
 * calls on a window handle change nothing and report so, and the DPI is the 96 of 100 %.
 *
 * Widths follow the declarations in src/: VB Long = 64 bits, Integer = 32 bits,
 * Boolean = 4-byte BOOL, IntPtr = pointer, UInteger = unsigned 32 bits.
 */

#include <stdint.h>
#include <stddef.h>

#define EXPORT __attribute__((visibility("default")))

/* DpiHelper.vb, mDPIHelper.vb:
 * <DllImport("user32.dll")> Function GetDpiForProcess(hProcess As IntPtr) As UInteger */
EXPORT uint32_t GetDpiForProcess(void *hProcess)
{
    (void)hProcess;
    return 96;
}

/* mMainModule.vb: Declare Function SetProcessDPIAware Lib "user32.dll" () As Boolean */
EXPORT int32_t SetProcessDPIAware(void)
{
    return 1;
}

/* mOpenSubsAndFunctions.vb: Declare Function FindWindow Lib "user32.dll" Alias "FindWindowA"
 *   (lpClassName As String, lpWindowName As String) As Long
 * No window list: nothing is found. */
EXPORT int64_t FindWindowA(const char *lpClassName, const char *lpWindowName)
{
    (void)lpClassName;
    (void)lpWindowName;
    return 0;
}

/* mOpenSubsAndFunctions.vb: Declare Function ShowWindow Lib "user32.dll"
 *   (hwnd As Long, nCmdShow As Long) As Long
 * 0 = the window was not visible before (there is no such window). */
EXPORT int64_t ShowWindow(int64_t hwnd, int64_t nCmdShow)
{
    (void)hwnd;
    (void)nCmdShow;
    return 0;
}

/* mOpenSubsAndFunctions.vb: Declare Function SetForegroundWindow Lib "user32.dll"
 *   (hwnd As Long) As Long
 * 0 = the window was not brought to the foreground. */
EXPORT int64_t SetForegroundWindow(int64_t hwnd)
{
    (void)hwnd;
    return 0;
}

/* mOpenSubsAndFunctions.vb: <DllImport("user32.dll", EntryPoint:="SendMessage")>
 *   Function SendMessage(hWnd As IntPtr, Msg As Integer, wParam As Integer,
 *   lParam As Integer) As Integer
 * No window receives the message: the result is 0. */
EXPORT int32_t SendMessage(void *hWnd, int32_t Msg, int32_t wParam, int32_t lParam)
{
    (void)hWnd;
    (void)Msg;
    (void)wParam;
    (void)lParam;
    return 0;
}

/* mOpenSubsAndFunctions.vb: <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
 *   Function ReleaseCapture() As Boolean
 * No native window holds the mouse capture; releasing it succeeds as on Windows. */
EXPORT int32_t ReleaseCapture(void)
{
    return 1;
}

/* NativeMethods (called from mOpenSubsAndFunctions.GetActiveProcess):
 *   Function GetForegroundWindow() As IntPtr
 * No window list: no foreground window, 0. */
EXPORT void *GetForegroundWindow(void)
{
    return NULL;
}

/* NativeMethods: Function GetWindowThreadProcessId(hWnd As IntPtr,
 *   ByRef lpdwProcessId As UInteger) As UInteger
 * No window: the process id is set to 0 and the thread id returned is 0. */
EXPORT uint32_t GetWindowThreadProcessId(void *hWnd, uint32_t *lpdwProcessId)
{
    (void)hWnd;
    if (lpdwProcessId) *lpdwProcessId = 0;
    return 0;
}
