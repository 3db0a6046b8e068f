/* Stand-in for Windows' user32.dll on an X display (Xvfb), so that the program's Declares run
   under Mono. It exports only the entry points that the program declares. With no window
   manager, a window's top-level window is the child of the root that holds it, and the window
   in front is the topmost viewable one. Handles are taken as 32-bit values, so callers that
   pass an IntPtr and callers that pass an Integer both work. Build:
   gcc -shared -fPIC -o stubs/libuser32.so stubs/user32.c -lX11 */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <string.h>

static Display *dpy;
static int ignore(Display *d, XErrorEvent *e) { return 0; }

/* Opens the display once; X errors (a window that is gone) are ignored while we work. */
static XErrorHandler begin(void) {
    if (!dpy) dpy = XOpenDisplay(NULL);
    XSync(dpy, False);
    return XSetErrorHandler(ignore);
}
static void end(XErrorHandler old) { XSync(dpy, False); XSetErrorHandler(old); }

static Window toplevel(Window w) {
    Window root, parent, *kids;
    unsigned int n;
    while (XQueryTree(dpy, w, &root, &parent, &kids, &n)) {
        if (kids) XFree(kids);
        if (parent == root || parent == 0) return w;
        w = parent;
    }
    return 0;
}

static int viewable(Window w) {
    XWindowAttributes a;
    return XGetWindowAttributes(dpy, w, &a) && a.map_state == IsViewable;
}

unsigned long FindWindowA(const char *cls, const char *title) {
    XErrorHandler old = begin();
    Window root, parent, *kids, found = 0;
    unsigned int n;
    if (XQueryTree(dpy, DefaultRootWindow(dpy), &root, &parent, &kids, &n)) {
        for (unsigned int i = n; i-- > 0 && !found;) {
            char *name = NULL;
            XClassHint hint = {0};
            int ok = !title || (XFetchName(dpy, kids[i], &name) && strcmp(name, title) == 0);
            if (ok && cls) ok = XGetClassHint(dpy, kids[i], &hint) && strcmp(hint.res_class, cls) == 0;
            if (ok) found = kids[i];
            if (name) XFree(name);
            if (hint.res_name) XFree(hint.res_name);
            if (hint.res_class) XFree(hint.res_class);
        }
        if (kids) XFree(kids);
    }
    end(old);
    return found;
}

unsigned long GetForegroundWindow(void) {
    XErrorHandler old = begin();
    Window root, parent, *kids, front = 0;
    unsigned int n;
    if (XQueryTree(dpy, DefaultRootWindow(dpy), &root, &parent, &kids, &n)) {
        for (unsigned int i = n; i-- > 0 && !front;)
            if (viewable(kids[i])) front = kids[i];
        if (kids) XFree(kids);
    }
    end(old);
    return front;
}

int GetClassNameA(unsigned int hwnd, char *buf, int size) {
    XErrorHandler old = begin();
    XClassHint hint = {0};
    int len = 0;
    if (size > 0 && XGetClassHint(dpy, toplevel(hwnd), &hint)) {
        strncpy(buf, hint.res_class, size - 1);
        buf[size - 1] = 0;
        len = strlen(buf);
        XFree(hint.res_name);
        XFree(hint.res_class);
    }
    end(old);
    return len;
}

int ShowWindow(unsigned int hwnd, int cmd) {
    XErrorHandler old = begin();
    Window w = toplevel(hwnd);
    int was = w && viewable(w);
    if (w && cmd == 0) XUnmapWindow(dpy, w);
    else if (w) XMapRaised(dpy, w);
    end(old);
    return was;
}

int SetForegroundWindow(unsigned int hwnd) {
    XErrorHandler old = begin();
    Window w = toplevel(hwnd);
    if (w) XRaiseWindow(dpy, w);
    end(old);
    return w != 0;
}

int PostMessageA(unsigned int hwnd, unsigned int msg, unsigned long wparam, long lparam) {
    XErrorHandler old = begin();
    Window w = toplevel(hwnd);
    if (w && msg == 0x10) {
        XEvent e = {0};
        e.xclient.type = ClientMessage;
        e.xclient.window = w;
        e.xclient.message_type = XInternAtom(dpy, "WM_PROTOCOLS", False);
        e.xclient.format = 32;
        e.xclient.data.l[0] = XInternAtom(dpy, "WM_DELETE_WINDOW", False);
        e.xclient.data.l[1] = CurrentTime;
        XSendEvent(dpy, w, False, NoEventMask, &e);
    }
    end(old);
    return w != 0;
}
