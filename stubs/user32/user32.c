/* Stand-in for the Windows window system (user32.dll), which can't be had here: the five calls
 * that clsWinAPI declares, done on X11, where a handle is an X window id as Mono's
 * Control.Handle is. Window longs are only kept in a table, as no X window has them. */
#include <X11/Xlib.h>

typedef struct { int left, top, right, bottom; } RECT;

#define SWP_SHOWWINDOW 0x40
#define MAX_LONGS 64

static struct { int hwnd, index, value; } longs[MAX_LONGS];
static int used;

static Display *display(void)
{
    static Display *d;
    if (!d)
        d = XOpenDisplay(NULL);
    return d;
}

int GetClientRect(int hwnd, RECT *rect)
{
    XWindowAttributes a;
    if (!XGetWindowAttributes(display(), hwnd, &a))
        return 0;
    rect->left = rect->top = 0;
    rect->right = a.width;
    rect->bottom = a.height;
    return 1;
}

static int find_long(int hwnd, int index)
{
    int i;
    for (i = 0; i < used; i++)
        if (longs[i].hwnd == hwnd && longs[i].index == index)
            return i;
    return -1;
}

int GetWindowLongA(int hwnd, int index)
{
    int i = find_long(hwnd, index);
    return i < 0 ? 0 : longs[i].value;
}

int SetWindowLongA(int hwnd, int index, int value)
{
    int previous, i = find_long(hwnd, index);
    if (i < 0) {
        if (used == MAX_LONGS)
            return 0;
        i = used++;
        longs[i].hwnd = hwnd;
        longs[i].index = index;
        longs[i].value = 0;
    }
    previous = longs[i].value;
    longs[i].value = value;
    return previous;
}

int SetParent(int child, int parent)
{
    Window root, old_parent, *children;
    unsigned int count;
    if (!XQueryTree(display(), child, &root, &old_parent, &children, &count))
        return 0;
    if (children)
        XFree(children);
    XReparentWindow(display(), child, parent, 0, 0);
    XSync(display(), False);
    return (int)old_parent;
}

int SetWindowPos(int hwnd, int after, int x, int y, int cx, int cy, int flags)
{
    XMoveResizeWindow(display(), hwnd, x, y, cx, cy);
    if (flags & SWP_SHOWWINDOW)
        XMapWindow(display(), hwnd);
    XSync(display(), False);
    return 1;
}
