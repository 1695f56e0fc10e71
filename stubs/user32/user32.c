/*
 * Stand-in for user32.dll on this machine: the two functions that the form declares and
 * calls, FindWindow and ShowWindow, working on X windows through Xlib. Mono loads it as
 * libuser32.so from the exe's folder in place of user32.dll; a Windows build needs none of it.
 * A window handle is the X window's id.
 */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <stdlib.h>
#include <string.h>
#include <pthread.h>
#include <unistd.h>

static Display *dpy;

static int ignore_error(Display *d, XErrorEvent *e) { return 0; }

/* The caption in UTF-8: _NET_WM_NAME, else WM_NAME in its own encoding (xterm sets it as
 * COMPOUND_TEXT). NULL when the window has neither. */
static char *caption(Window w)
{
    Atom utf8 = XInternAtom(dpy, "UTF8_STRING", False), type;
    int format, count;
    unsigned long n, after;
    unsigned char *data = NULL;
    char *text = NULL, **list;
    XTextProperty name;

    if (XGetWindowProperty(dpy, w, XInternAtom(dpy, "_NET_WM_NAME", False), 0, 1024, False,
                           utf8, &type, &format, &n, &after, &data) == Success && data && type == utf8)
        text = strndup((char *)data, n);
    if (data)
        XFree(data);
    if (text || !XGetWMName(dpy, w, &name))
        return text;
    if (Xutf8TextPropertyToTextList(dpy, &name, &list, &count) >= Success && count > 0) {
        text = strdup(list[0]);
        XFreeStringList(list);
    }
    XFree(name.value);
    return text;
}

static int matches(Window w, const char *class_name, const char *window_name)
{
    int found = 0;
    if (class_name) {
        XClassHint hint;
        if (XGetClassHint(dpy, w, &hint)) {
            found = hint.res_class && strcmp(hint.res_class, class_name) == 0;
            XFree(hint.res_name);
            XFree(hint.res_class);
        }
    } else {
        char *text = caption(w);
        found = text && strcmp(text, window_name) == 0;
        free(text);
    }
    return found;
}

/* Depth first from the top of the stacking order, as Windows answers the topmost match. */
static Window search(Window w, const char *class_name, const char *window_name)
{
    Window root, parent, *children, found = 0;
    unsigned int n;

    if (matches(w, class_name, window_name))
        return w;
    if (!XQueryTree(dpy, w, &root, &parent, &children, &n))
        return 0;
    while (n-- > 0 && !found)
        found = search(children[n], class_name, window_name);
    if (children)
        XFree(children);
    return found;
}

static int (*begin(void))(Display *, XErrorEvent *)
{
    if (!dpy)
        dpy = XOpenDisplay(NULL);
    return XSetErrorHandler(ignore_error);
}

static void end(int (*previous)(Display *, XErrorEvent *))
{
    if (dpy)
        XSync(dpy, False);
    XSetErrorHandler(previous);
}

/* By caption when the class is NULL (the form passes 0), by class when the caption is NULL;
 * 0 when there is no such window. */
int FindWindow(const char *class_name, const char *window_name)
{
    int (*previous)(Display *, XErrorEvent *) = begin();
    Window w = 0;
    if (dpy && (class_name || window_name))
        w = search(DefaultRootWindow(dpy), class_name, window_name);
    end(previous);
    return (int)w;
}

static void maximise(Window w)
{
    XEvent e;
    memset(&e, 0, sizeof e);
    e.xclient.type = ClientMessage;
    e.xclient.window = w;
    e.xclient.message_type = XInternAtom(dpy, "_NET_WM_STATE", False);
    e.xclient.format = 32;
    e.xclient.data.l[0] = 1; /* add */
    e.xclient.data.l[1] = XInternAtom(dpy, "_NET_WM_STATE_MAXIMIZED_VERT", False);
    e.xclient.data.l[2] = XInternAtom(dpy, "_NET_WM_STATE_MAXIMIZED_HORZ", False);
    e.xclient.data.l[3] = 1;
    XSendEvent(dpy, DefaultRootWindow(dpy), False,
               SubstructureRedirectMask | SubstructureNotifyMask, &e);
}

/* Windows shows a window minimised by ShowWindow before it was shown as minimised when it is
 * shown. Mono activates a form as it maps it, which undoes an initial iconic state, so this waits
 * on a connection of its own for the window to be shown and then minimises it. */
static void *iconify_when_shown(void *arg)
{
    Window w = (Window)arg;
    Display *own = XOpenDisplay(NULL);
    XWindowAttributes attributes;
    int tries;

    if (!own)
        return NULL;
    for (tries = 0; tries < 100; tries++) {
        if (!XGetWindowAttributes(own, w, &attributes))
            break;
        if (attributes.map_state == IsViewable) {
            usleep(300000);
            XIconifyWindow(own, w, DefaultScreen(own));
            break;
        }
        usleep(50000);
    }
    XCloseDisplay(own);
    return NULL;
}

static void start_iconic(Window w)
{
    pthread_t thread;
    if (pthread_create(&thread, NULL, iconify_when_shown, (void *)w) == 0)
        pthread_detach(thread);
}

/* 0 hide, 3 maximise, 6 and 7 minimise, 10 show. Answers whether it was visible before. */
int ShowWindow(int hwnd, int command)
{
    int (*previous)(Display *, XErrorEvent *) = begin();
    XWindowAttributes attributes;
    Window w = (Window)(unsigned int)hwnd;
    int known, visible = 0;

    if (dpy && w) {
        known = XGetWindowAttributes(dpy, w, &attributes);
        visible = known && attributes.map_state == IsViewable;
        switch (command) {
        case 0:
            XWithdrawWindow(dpy, w, DefaultScreen(dpy));
            break;
        case 3:
            XMapRaised(dpy, w);
            maximise(w);
            break;
        case 6:
        case 7:
            if (known && attributes.map_state == IsUnmapped)
                start_iconic(w);
            else
                XIconifyWindow(dpy, w, DefaultScreen(dpy));
            break;
        case 10:
            XMapRaised(dpy, w);
            break;
        }
    }
    end(previous);
    return visible;
}
