/* Stands in for the user32.dll window functions that the VB code calls, answered from the X11 display. */
#include <string.h>
#include <unistd.h>
#include <X11/Xlib.h>

static Display *dpy;

/* The display, opened on the first call; NULL when there is none. */
static Display *display(void)
{
    static int tried;
    if (!tried) {
        tried = 1;
        dpy = XOpenDisplay(NULL);
    }
    return dpy;
}

static int ignore(Display *d, XErrorEvent *e) { (void)d; (void)e; return 0; }

/* Property name of window w, or of its nearest ancestor below the root that has it: the data (to XFree)
   and its number of items in *n; NULL when there is none, also when the window is gone. */
static unsigned char *property(Window w, const char *name, unsigned long *n)
{
    int (*old)(Display *, XErrorEvent *) = XSetErrorHandler(ignore);
    Atom a = XInternAtom(dpy, name, False), type;
    unsigned char *data = NULL;
    unsigned long after;
    Window root, parent, *kids;
    unsigned int nkids;
    int format;

    while (w) {
        if (XGetWindowProperty(dpy, w, a, 0, 1024, False, AnyPropertyType, &type, &format, n, &after, &data) == Success && data && *n)
            break;
        if (data)
            XFree(data);
        data = NULL;
        if (!XQueryTree(dpy, w, &root, &parent, &kids, &nkids))
            break;
        if (kids)
            XFree(kids);
        w = parent == root ? 0 : parent;
    }
    XSync(dpy, False);
    XSetErrorHandler(old);
    return data;
}

void *GetForegroundWindow(void)
{
    unsigned long n;
    unsigned char *d;
    Window w = 0;
    int revert;

    if (!display())
        return 0;
    if ((d = property(DefaultRootWindow(dpy), "_NET_ACTIVE_WINDOW", &n))) {
        w = *(unsigned long *)d;
        XFree(d);
    }
    if (!w)
        XGetInputFocus(dpy, &w, &revert);
    return (void *)(w == PointerRoot ? 0 : w);
}

int GetWindowText(void *hwnd, char *buf, int max)
{
    unsigned long n = 0;
    unsigned char *d = NULL;

    if (max <= 0)
        return 0;
    buf[0] = 0;
    if (!display() || !hwnd)
        return 0;
    if (!(d = property((Window)hwnd, "_NET_WM_NAME", &n)) && !(d = property((Window)hwnd, "WM_NAME", &n)))
        return 0;
    if (n > (unsigned long)max - 1)
        for (n = max - 1; n && (d[n] & 0xC0) == 0x80; n--)   /* do not cut a UTF-8 character */
            ;
    memcpy(buf, d, n);
    buf[n] = 0;
    XFree(d);
    return n;
}

int GetWindowTextA(void *hwnd, char *buf, int max) { return GetWindowText(hwnd, buf, max); }

/* The window's process id (its _NET_WM_PID, else this process's) goes to *pid; returns a thread id. */
int GetWindowThreadProcessId(void *hwnd, int *pid)
{
    unsigned long n;
    unsigned char *d = display() && hwnd ? property((Window)hwnd, "_NET_WM_PID", &n) : NULL;
    int p = d ? (int)*(unsigned long *)d : getpid();

    if (d)
        XFree(d);
    if (pid)
        *pid = p;
    return dpy && hwnd ? p : 0;
}

int IsZoomed(void *hwnd)
{
    unsigned long n, i;
    Atom *a, vert, horz;
    int v = 0, h = 0;

    if (!display() || !hwnd || !(a = (Atom *)property((Window)hwnd, "_NET_WM_STATE", &n)))
        return 0;
    vert = XInternAtom(dpy, "_NET_WM_STATE_MAXIMIZED_VERT", False);
    horz = XInternAtom(dpy, "_NET_WM_STATE_MAXIMIZED_HORZ", False);
    for (i = 0; i < n; i++) {
        v |= a[i] == vert;
        h |= a[i] == horz;
    }
    XFree(a);
    return v && h;
}

int FindWindowA(const char *cls, const char *name) { (void)cls; (void)name; return 0; }
int FindWindowExA(int parent, int after, const char *cls, const char *name) { (void)parent; (void)after; (void)cls; (void)name; return 0; }
