/*
 * Stand-in for BitBlt of Windows' gdi32.dll, which the child-record window's Print Screen calls
 * (Child_MdiForm.GetFormImage) to copy the window into a bitmap. Mono's app config maps gdi32.dll to
 * this library (libgdi32.so, built with gcc beside the program).
 *
 * Under Mono, Graphics.GetHdc hands out the libgdiplus Graphics itself as the HDC; its first members
 * are the back end (an enum) and the cairo context that draws for it. The source is the window's
 * Graphics (a cairo X11 surface on the window), the destination a Graphics on a Bitmap (a cairo image
 * surface on the bitmap's pixels). Like BitBlt on a window DC, which reads what the screen shows at
 * that place (so a start left of and above the client area takes in the window's frame), the pixels
 * are read from the root window with XGetImage at the source point translated to the screen, and
 * written into the bitmap at the destination point. Only SRCCOPY is done; parts outside the screen
 * or the bitmap are left as they are. Returns nonzero on success, like BitBlt.
 */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <stdint.h>

typedef struct _cairo cairo_t;
typedef struct _cairo_surface cairo_surface_t;
extern cairo_surface_t *cairo_get_target(cairo_t *cr);
extern int cairo_surface_get_type(cairo_surface_t *surface);
extern Display *cairo_xlib_surface_get_display(cairo_surface_t *surface);
extern Drawable cairo_xlib_surface_get_drawable(cairo_surface_t *surface);
extern unsigned char *cairo_image_surface_get_data(cairo_surface_t *surface);
extern int cairo_image_surface_get_width(cairo_surface_t *surface);
extern int cairo_image_surface_get_height(cairo_surface_t *surface);
extern int cairo_image_surface_get_stride(cairo_surface_t *surface);
extern int cairo_image_surface_get_format(cairo_surface_t *surface);
extern void cairo_surface_flush(cairo_surface_t *surface);
extern void cairo_surface_mark_dirty(cairo_surface_t *surface);

#define CAIRO_SURFACE_TYPE_IMAGE 0
#define CAIRO_SURFACE_TYPE_XLIB 3
#define CAIRO_FORMAT_ARGB32 0
#define CAIRO_FORMAT_RGB24 1
#define SRCCOPY 0x00CC0020

/* The head of libgdiplus' Graphics: what an HDC points to under Mono. */
struct gdip_graphics_head {
    int backend;
    cairo_t *ct;
};

static cairo_surface_t *target_of(void *hdc)
{
    struct gdip_graphics_head *g = hdc;
    return (g && g->ct) ? cairo_get_target(g->ct) : 0;
}

/* One channel of an X pixel, scaled to 8 bits. */
static uint32_t channel(unsigned long pixel, unsigned long mask)
{
    int shift = 0, bits = 0;
    if (!mask) return 0;
    while (!(mask & 1)) { mask >>= 1; shift++; }
    while (mask & 1) { mask >>= 1; bits++; }
    uint32_t v = (pixel >> shift) & ((1u << bits) - 1);
    return bits >= 8 ? v >> (bits - 8) : v * 255 / ((1u << bits) - 1);
}

int BitBlt(void *hdcDest, int xDest, int yDest, int width, int height,
           void *hdcSrc, int xSrc, int ySrc, int rop)
{
    cairo_surface_t *src = target_of(hdcSrc), *dst = target_of(hdcDest);
    if (rop != SRCCOPY || !src || !dst || width <= 0 || height <= 0) return 0;
    if (cairo_surface_get_type(src) != CAIRO_SURFACE_TYPE_XLIB || cairo_surface_get_type(dst) != CAIRO_SURFACE_TYPE_IMAGE) return 0;
    int format = cairo_image_surface_get_format(dst);
    if (format != CAIRO_FORMAT_ARGB32 && format != CAIRO_FORMAT_RGB24) return 0;

    Display *dpy = cairo_xlib_surface_get_display(src);
    Drawable window = cairo_xlib_surface_get_drawable(src);
    Window root, child;
    int gx, gy, sx, sy;
    unsigned int rw, rh, border, depth;
    if (!XGetGeometry(dpy, window, &root, &gx, &gy, &rw, &rh, &border, &depth)) return 0;
    if (!XTranslateCoordinates(dpy, window, root, xSrc, ySrc, &sx, &sy, &child)) return 0;
    if (!XGetGeometry(dpy, root, &root, &gx, &gy, &rw, &rh, &border, &depth)) return 0;

    /* The part of the asked rectangle that lies on the screen. */
    int x0 = sx < 0 ? -sx : 0, y0 = sy < 0 ? -sy : 0;
    int x1 = sx + width > (int)rw ? (int)rw - sx : width, y1 = sy + height > (int)rh ? (int)rh - sy : height;
    if (x1 <= x0 || y1 <= y0) return 1;

    XImage *img = XGetImage(dpy, root, sx + x0, sy + y0, x1 - x0, y1 - y0, AllPlanes, ZPixmap);
    if (!img) return 0;

    cairo_surface_flush(dst);
    unsigned char *data = cairo_image_surface_get_data(dst);
    int dw = cairo_image_surface_get_width(dst), dh = cairo_image_surface_get_height(dst);
    int stride = cairo_image_surface_get_stride(dst);
    for (int y = y0; y < y1; y++) {
        int ty = yDest + y;
        if (ty < 0 || ty >= dh) continue;
        uint32_t *row = (uint32_t *)(data + (size_t)ty * stride);
        for (int x = x0; x < x1; x++) {
            int tx = xDest + x;
            if (tx < 0 || tx >= dw) continue;
            unsigned long p = XGetPixel(img, x - x0, y - y0);
            row[tx] = 0xFF000000u | channel(p, img->red_mask) << 16 | channel(p, img->green_mask) << 8 | channel(p, img->blue_mask);
        }
    }
    cairo_surface_mark_dirty(dst);
    XDestroyImage(img);
    return 1;
}
