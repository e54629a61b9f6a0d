/* Stand-in for the Windows entry points that the add-in's jobs reach (user32.dll and kin), written
 * for this project: Windows DLLs can't be had under Mono, which looks for libuser32.so by the
 * DLL's name. Each answers what "nothing pressed / no such window / nothing done" means. */

/* GetKeyState: no key is down, so the high-order bit is clear. */
short GetKeyState(int virtualKey) { return 0; }
