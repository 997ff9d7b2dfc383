/* Stand-in for user32's GetAsyncKeyState: the state of the mouse buttons on the X display, with
 * 0x8000 set while the button is down. Other keys read as up. */
#include <X11/Xlib.h>

int GetAsyncKeyState(int key)
{
    unsigned int button = key == 1 ? Button1Mask : key == 2 ? Button3Mask : key == 4 ? Button2Mask : 0;
    Display *display;
    Window root, child;
    int rootX, rootY, x, y;
    unsigned int mask = 0;

    if (button == 0 || (display = XOpenDisplay(NULL)) == NULL)
        return 0;
    XQueryPointer(display, DefaultRootWindow(display), &root, &child, &rootX, &rootY, &x, &y, &mask);
    XCloseDisplay(display);
    return (mask & button) ? 0x8000 : 0;
}
