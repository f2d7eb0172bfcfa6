/* Stand-in for the Windows API functions (user32, gdi32) that the tools' Declare lines call,
 * answered from X. Mono's dllmap (the programs' App.config) sends those Declare lines here.
 * Under Mono a control's Handle is its X client window; a form's parent is its top-level window. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <stdlib.h>
#include <string.h>

typedef struct { int left, top, right, bottom; } RECT;
typedef struct { int x, y; } POINT;
typedef struct { int length, flags, showCmd; POINT ptMinPosition, ptMaxPosition; RECT rcNormalPosition; } WINDOWPLACEMENT;

#define LOGPIXELSX 88
#define SB_GETRECT (0x400 + 10)

static Display *display(void)
{
    static Display *dpy;
    if (!dpy) dpy = XOpenDisplay(NULL);
    return dpy;
}

/* The top-level window of w: the first window up the tree that carries a title. */
static Window toplevel(Window w, char **title)
{
    Display *dpy = display();
    Window root, parent, *children;
    unsigned int n;
    *title = NULL;
    while (w && !XFetchName(dpy, w, title)) {
        if (!XQueryTree(dpy, w, &root, &parent, &children, &n)) return 0;
        if (children) XFree(children);
        if (parent == root) return w;
        w = parent;
    }
    return w;
}

int GetDesktopWindow(void) { return display() ? (int)DefaultRootWindow(display()) : 0; }

int GetDC(int hwnd) { return display() ? 1 : 0; }

int ReleaseDC(int hwnd, int hdc) { return 1; }

int GetDeviceCaps(int hdc, int index)
{
    char *dpi;
    if (index != LOGPIXELSX) return 0;
    dpi = display() ? XGetDefault(display(), "Xft", "dpi") : NULL;
    return dpi ? (int)(atof(dpi) + 0.5) : 96;
}

int GetWindowTextA(int hwnd, char *text, int max)
{
    char *title;
    int len = 0;
    if (!display() || max <= 0) return 0;
    toplevel((Window)(unsigned int)hwnd, &title);
    if (title) {
        len = (int)strlen(title);
        if (len > max - 1) len = max - 1;
        memcpy(text, title, len);
        XFree(title);
    }
    text[len] = 0;
    return len;
}

int GetWindowTextLengthA(int hwnd)
{
    char *title;
    int len = 0;
    if (!display()) return 0;
    toplevel((Window)(unsigned int)hwnd, &title);
    if (title) { len = (int)strlen(title); XFree(title); }
    return len;
}

int IsWindowVisible(int hwnd)
{
    XWindowAttributes a;
    if (!display() || !XGetWindowAttributes(display(), (Window)(unsigned int)hwnd, &a)) return 0;
    return a.map_state == IsViewable;
}

int GetWindowPlacement(int hwnd, WINDOWPLACEMENT *wp)
{
    Display *dpy = display();
    XWindowAttributes a;
    Window top, child;
    char *title;
    int x, y;
    if (!dpy) return 0;
    top = toplevel((Window)(unsigned int)hwnd, &title);
    if (title) XFree(title);
    if (!top || !XGetWindowAttributes(dpy, top, &a)) return 0;
    XTranslateCoordinates(dpy, top, DefaultRootWindow(dpy), 0, 0, &x, &y, &child);
    wp->length = sizeof(WINDOWPLACEMENT);
    wp->flags = 0;
    wp->showCmd = 1;
    wp->ptMinPosition.x = wp->ptMinPosition.y = wp->ptMaxPosition.x = wp->ptMaxPosition.y = -1;
    wp->rcNormalPosition.left = x;
    wp->rcNormalPosition.top = y;
    wp->rcNormalPosition.right = x + a.width;
    wp->rcNormalPosition.bottom = y + a.height;
    return 1;
}

/* Only SB_GETRECT: the window's client rectangle. */
long long SendMessageA(int hwnd, int msg, int wParam, RECT *rect)
{
    XWindowAttributes a;
    if (msg != SB_GETRECT || !display() || !XGetWindowAttributes(display(), (Window)(unsigned int)hwnd, &a)) return 0;
    rect->left = rect->top = 0;
    rect->right = a.width;
    rect->bottom = a.height;
    return 1;
}
