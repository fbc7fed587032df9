/* Stand-in for Windows' user32.dll, of which the program calls only GetForegroundWindow; on
 * Windows the real one is used and this file is not. The window on top is the last viewable child
 * of the X root window in stacking order; inside it, its first child is the handle that Mono's
 * Windows Forms gives a form.
 * Build: gcc -shared -fPIC -o libuser32.so user32.c -lX11 */
#include <X11/Xlib.h>

int GetForegroundWindow(void)
{
    Display *display = XOpenDisplay(NULL);
    Window root, parent, *children = NULL, top = 0, found = 0;
    unsigned int count, i;
    XWindowAttributes attributes;
    if (!display)
        return 0;
    if (XQueryTree(display, DefaultRootWindow(display), &root, &parent, &children, &count)) {
        for (i = count; i > 0 && !top; i--)
            if (XGetWindowAttributes(display, children[i - 1], &attributes) && attributes.map_state == IsViewable)
                top = children[i - 1];
        XFree(children);
    }
    children = NULL;
    if (top && XQueryTree(display, top, &root, &parent, &children, &count) && count > 0)
        found = children[0];
    if (children)
        XFree(children);
    XCloseDisplay(display);
    return (int)found;
}
