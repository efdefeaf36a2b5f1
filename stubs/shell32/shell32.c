/* Stand-in for Windows' shell32.dll, which is not on this machine (Windows is the host of the suite).
   Only SHGetFileInfo, as EvdeNia's SYVERELSpecialisedFunctions.GetIcon calls it for a file type's small
   icon: it answers a blank 16 x 16 icon. Under Mono an icon handle is a libgdiplus bitmap, so the icon is
   made there. Built by EvdeNia.vbproj into libShell32.so beside the programs. */
#include <stdint.h>

extern int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, void *scan0, void **bitmap);
extern int GdipCreateHICONFromBitmap(void *bitmap, void **icon);
extern int GdipDisposeImage(void *image);

typedef struct { void *hIcon; } SHFILEINFO; /* hIcon leads the structure; the rest stays as the caller set it */

void *SHGetFileInfo(const void *path, uint32_t attributes, SHFILEINFO *info, uint32_t size, uint32_t flags)
{
    void *bitmap = 0;
    if (GdipCreateBitmapFromScan0(16, 16, 0, 0x26200A /* 32bpp ARGB */, 0, &bitmap) != 0)
        return 0;
    GdipCreateHICONFromBitmap(bitmap, &info->hIcon);
    GdipDisposeImage(bitmap);
    return (void *)1;
}
