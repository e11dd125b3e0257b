/* Stand-in for coredll, the Windows CE system library that frmUpdate calls through
   DllImport("coredll"). A plain stand-in for the device: each call returns 0 and does nothing.
   Built into libcoredll.so beside JALNELIO.exe, where Mono finds it. */
void *GetCapture(void) { return 0; }
int GetWindowLong(void *hWnd, int nItem) { return 0; }
void SetWindowLong(void *hWnd, int nItem, int nValue) { }
void *MoveWindow(void *hWnd, int x, int y, int width, int height, int repaint) { return 0; }
