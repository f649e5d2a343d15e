/* Stand-in for the Windows DLL user32.dll, for running under Mono on Linux.
 * Holds ShowWindow, which FrmSlipEntry calls to bring the CCTV_Utility window forward. Mono gives
 * no native window handles (Process.MainWindowHandle is 0), so no window is known by its handle:
 * nothing is shown and 0 ("was not visible") is returned, as Windows does for a hidden window. */
/* Returns a 32-bit BOOL, as Windows does. */
int ShowWindow(void *hwnd, int nCmdShow)
{
    (void)hwnd; (void)nCmdShow;
    return 0;
}
