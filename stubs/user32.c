/* Stand-in for the Windows DLL user32, built as libuser32.so for Mono: only the functions Form1
   calls. There is no system menu here (DisableCloseButton's calls do nothing) and no other window
   (FindWindowA finds none, SendMessageA does nothing). */
#include <stdint.h>

void *GetSystemMenu(void *hWnd, int bRevert)
{
    return 0;
}

int GetMenuItemCount(void *hMenu)
{
    return 0;
}

void *RemoveMenu(void *hMenu, int nPosition, int wFlags)
{
    return 0;
}

int DrawMenuBar(void *hWnd)
{
    return 0;
}

int FindWindowA(const char *lpClassName, const char *lpWindowName)
{
    return 0;
}

int SendMessageA(intptr_t hWnd, int wMsg, intptr_t wParam, intptr_t lParam)
{
    return 0;
}
