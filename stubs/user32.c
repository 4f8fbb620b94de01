/* Stand-in for the Windows API user32 GetWindow, which Mono does not have: a window here has
 * no child window, so it answers NULL (IntPtr.Zero). */
void *GetWindow(void *hwnd, int cmd) { (void)hwnd; (void)cmd; return 0; }
