/* Stand-in for user32's GetDC/ReleaseDC (011 RenmeTra asks for the screen's device context before converting a finger
   image): a handle is handed out per GetDC and taken back by ReleaseDC; ReleaseDC returns 1 for a handle it gave, else 0. */
#include <pthread.h>

enum { MAX_DC = 64 };
static int em_uso[MAX_DC];
static pthread_mutex_t trava = PTHREAD_MUTEX_INITIALIZER;

int GetDC(int hwnd)
{
    (void)hwnd;
    int dc = 0;
    pthread_mutex_lock(&trava);
    for (int i = 0; i < MAX_DC && !dc; i++) if (!em_uso[i]) { em_uso[i] = 1; dc = 0x100 + i; }
    pthread_mutex_unlock(&trava);
    return dc;
}

int ReleaseDC(int hwnd, int hdc)
{
    (void)hwnd;
    int i = hdc - 0x100, r = 0;
    pthread_mutex_lock(&trava);
    if (i >= 0 && i < MAX_DC && em_uso[i]) { em_uso[i] = 0; r = 1; }
    pthread_mutex_unlock(&trava);
    return r;
}
