/* Stand-in for the Windows API functions (user32, gdi32) that the tools' Declare lines call,
 * answered from X. Mono's dllmap (the programs' App.config) sends those Declare lines here.
 * Under Mono a control's Handle is its X client window; a form's place is its top-level frame's. */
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

/* The window above w in the tree, or 0 at the root. */
static Window parent_of(Window w)
{
    Window root, parent, *children;
    unsigned int n;
    if (!XQueryTree(display(), w, &root, &parent, &children, &n)) return 0;
    if (children) XFree(children);
    return parent == root ? 0 : parent;
}

/* The title of w's top-level window: the first window up the tree that carries one. */
static void title_of(Window w, char **title)
{
    *title = NULL;
    while (w && !XFetchName(display(), w, title)) w = parent_of(w);
}

/* The top-level frame of w: its ancestor just below the root (the window manager's frame). */
static Window frame_of(Window w)
{
    Window up;
    while (w && (up = parent_of(w))) w = up;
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
    title_of((Window)(unsigned int)hwnd, &title);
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
    title_of((Window)(unsigned int)hwnd, &title);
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
    int x, y;
    if (!dpy) return 0;
    top = frame_of((Window)(unsigned int)hwnd);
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
