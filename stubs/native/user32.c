/* Stand-in for the Windows user32.dll, which can't be had here: the functions that the program
 * declares, and nothing more. No Access, Excel or other Windows window exists on this machine, so
 * FindWindow and FindWindowEx find none (0) and the window calls change nothing. */
int FindWindowA(const char *class_name, const char *window_name) { return 0; }
int FindWindowExA(int parent, int child_after, const char *class_name, const char *window_name) { return 0; }
int SetWindowPos(int hwnd, int insert_after, int x, int y, int cx, int cy, int flags) { return 0; }
int BringWindowToTop(int hwnd) { return 0; }
int GetWindowTextA(int hwnd, char *text, int max_count) { if (max_count > 0) text[0] = 0; return 0; }
int PostMessageA(int hwnd, int msg, int wparam, int lparam) { return 0; }
int GetWindowLongA(int hwnd, int index) { return 0; }
int SetWindowLongA(int hwnd, int index, int new_long) { return 0; }
short GetSystemMenu(int hwnd, short revert) { return 0; }
short DeleteMenu(short menu, short position, short flags) { return 0; }
int DefWindowProcA(int hwnd, int msg, int wparam, int lparam) { return 0; }
int CallWindowProcA(int prev, int hwnd, int msg, int wparam, int lparam) { return 0; }
