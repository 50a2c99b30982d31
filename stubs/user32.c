/* Stand-in for user32.dll (a Windows DLL, not to be had here): the two calls with which the
   borderless forms are dragged. The build compiles it to libuser32.so beside lorvorio.exe.
   Moving a window is the desktop's; these do nothing. */
int ReleaseCapture(void) { return 1; }
int SendMessageA(void *hWnd, int msg, int wParam, int lParam) { return 0; }
