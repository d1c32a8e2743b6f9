/* Stand-in for Windows' user32.dll, which this machine lacks: the window-menu calls of
 * SysMenuOptions.RemoveCloseButton and the SendMessage of Confirm's shield, built as
 * libuser32.so, where Mono looks for "user32.dll". Nothing is drawn. */
#include <stdint.h>
#include <stdlib.h>

#define MF_BYPOSITION 0x400
#define BCM_SETSHIELD 0x160C

/* The default window menu: Restore, Move, Size, Minimize, Maximize, a separator, Close. */
#define DEFAULT_COUNT 7

typedef struct menu {
    void *hwnd;
    int count;
    struct menu *next;
} menu;

static menu *menus;

static menu *find_menu(void *hwnd)
{
    menu *m;
    for (m = menus; m != NULL; m = m->next)
        if (m->hwnd == hwnd)
            return m;
    return NULL;
}

/* The window's own copy of its menu, made on the first call; the callers pass revert = FALSE. */
void *GetSystemMenu(void *hwnd, int32_t revert)
{
    menu *m = find_menu(hwnd);
    (void)revert;
    if (m == NULL) {
        m = calloc(1, sizeof *m);
        if (m == NULL)
            return NULL;
        m->hwnd = hwnd;
        m->count = DEFAULT_COUNT;
        m->next = menus;
        menus = m;
    }
    return m;
}

int32_t GetMenuItemCount(menu *m)
{
    return m == NULL ? -1 : m->count;
}

int32_t RemoveMenu(menu *m, uint32_t position, uint32_t flags)
{
    if (m == NULL || !(flags & MF_BYPOSITION) || position >= (uint32_t)m->count)
        return 0;
    m->count--;
    return 1;
}

int32_t DrawMenuBar(void *hwnd)
{
    return find_menu(hwnd) != NULL;
}

intptr_t SendMessage(void *hwnd, uint32_t msg, intptr_t wparam, intptr_t lparam)
{
    (void)hwnd; (void)wparam; (void)lparam;
    return msg == BCM_SETSHIELD;
}
