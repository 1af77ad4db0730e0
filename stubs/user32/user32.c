/* Stand-in for Windows' user32.dll, which Mono has not: the two calls the borderless forms make
   to be dragged. Moving the window is the window system's part and is not rebuilt here. */
long long ReleaseCapture(void) { return 1; }
int SendMessageA(int hwnd, int wMsg, int wParam, int lParam) { return 0; }
