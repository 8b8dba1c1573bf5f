/* Stand-in for the two User32.dll calls that HotKeyMod declares. This machine has no Windows
 * window manager and no global hotkeys, so both calls answer 0, which is what Windows answers
 * when a hotkey cannot be registered or was not registered. Built into libUser32.so beside the exe. */
int RegisterHotKey(void *hwnd, int id, int fsModifiers, int vk) { return 0; }
int UnregisterHotKey(void *hwnd, int id) { return 0; }
