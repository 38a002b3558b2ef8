/*
 * Stand-in for the two user32 calls of the activation program (004), GetWindowRect and
 * MoveWindow, which do not exist outside Windows. Mono maps "user32.dll" to this library
 * (CWActivationUI.exe.config). Under Mono's X11 driver a window handle is an X window; these
 * read and move the top-level window that holds it, through libX11 opened at run time, so no
 * X11 headers are needed to build: gcc -shared -fPIC -o libuser32.so user32.c -ldl
 */
#include <dlfcn.h>
#include <stdlib.h>

typedef unsigned long XWindow;
typedef void Display;

/* The Win32 RECT that GetWindowRect fills: edges, not width and height. */
typedef struct { int left, top, right, bottom; } RECT;

static void *x11;
static Display *(*pXOpenDisplay)(const char *);
static int (*pXCloseDisplay)(Display *);
static int (*pXQueryTree)(Display *, XWindow, XWindow *, XWindow *, XWindow **, unsigned int *);
static int (*pXFree)(void *);
static int (*pXGetGeometry)(Display *, XWindow, XWindow *, int *, int *, unsigned int *, unsigned int *, unsigned int *, unsigned int *);
static int (*pXMoveResizeWindow)(Display *, XWindow, int, int, unsigned int, unsigned int);
static int (*pXSync)(Display *, int);

static int load(void)
{
    if (x11)
        return 1;
    void *lib = dlopen("libX11.so.6", RTLD_NOW);
    if (!lib)
        return 0;
    pXOpenDisplay = dlsym(lib, "XOpenDisplay");
    pXCloseDisplay = dlsym(lib, "XCloseDisplay");
    pXQueryTree = dlsym(lib, "XQueryTree");
    pXFree = dlsym(lib, "XFree");
    pXGetGeometry = dlsym(lib, "XGetGeometry");
    pXMoveResizeWindow = dlsym(lib, "XMoveResizeWindow");
    pXSync = dlsym(lib, "XSync");
    x11 = lib;
    return 1;
}

/* The ancestor of the window that is a direct child of the root window, or 0. */
static XWindow toplevel(Display *d, XWindow w)
{
    XWindow root, parent, *children;
    unsigned int n;
    for (;;) {
        if (!pXQueryTree(d, w, &root, &parent, &children, &n))
            return 0;
        if (children)
            pXFree(children);
        if (parent == root || parent == 0)
            return w;
        w = parent;
    }
}

/* Opens the display and finds the top-level window of the handle; 0 when either fails. */
static Display *open_toplevel(void *hWnd, XWindow *top)
{
    if (!load() || !hWnd)
        return NULL;
    Display *d = pXOpenDisplay(NULL);
    if (!d)
        return NULL;
    *top = toplevel(d, (XWindow)hWnd);
    if (!*top) {
        pXCloseDisplay(d);
        return NULL;
    }
    return d;
}

int GetWindowRect(void *hWnd, RECT *rect)
{
    XWindow top, root;
    int x, y;
    unsigned int w, h, border, depth;
    Display *d = open_toplevel(hWnd, &top);
    if (!d)
        return 0;
    int ok = pXGetGeometry(d, top, &root, &x, &y, &w, &h, &border, &depth);
    pXCloseDisplay(d);
    if (!ok)
        return 0;
    rect->left = x;
    rect->top = y;
    rect->right = x + (int)w;
    rect->bottom = y + (int)h;
    return 1;
}

int MoveWindow(void *hWnd, int X, int Y, int nWidth, int nHeight, int bRepaint)
{
    XWindow top;
    Display *d = open_toplevel(hWnd, &top);
    if (!d || nWidth <= 0 || nHeight <= 0) {
        if (d)
            pXCloseDisplay(d);
        return 0;
    }
    pXMoveResizeWindow(d, top, X, Y, (unsigned int)nWidth, (unsigned int)nHeight);
    pXSync(d, 0);
    pXCloseDisplay(d);
    return 1;
}
