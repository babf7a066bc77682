/* Stand-in for the Windows library user32.dll, of which 007's WizardView calls only
 * SetForegroundWindow (DllImport "user32.dll"; Mono finds it as libuser32.so on LD_LIBRARY_PATH).
 * Under Mono the forms are X11 windows that Mono's own driver stacks and activates, so there is
 * no Windows window to bring forward: the call reports success, as Windows does for a window of
 * the calling process. */
#include <stdint.h>

int SetForegroundWindow(intptr_t hWnd)
{
    return hWnd != 0;
}
