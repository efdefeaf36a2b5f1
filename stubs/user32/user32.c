/* Stand-in for the calls of Windows' user32.dll that Mono's own user32 lacks (Windows is the host of the suite).
   Those EvdeNia's on-screen keyboard makes when no text box is linked to it: GetForegroundWindow answers that no
   window is in front (0), so the keyboard keeps its target, and FindWindow that no window has the title (0), so the
   key is dropped. DestroyIcon frees an icon handle, which under Mono is a libgdiplus bitmap. Built by EvdeNia.vbproj into libEvdeNiaUser32.so beside the programs, linked to Mono's own user32
   (libMonoSupportW) so that its calls (SendMessageA and the others) are found through this library too;
   EvdeNia.dll.config maps EvdeNia's user32 here. */

extern int GdipDisposeImage(void *image);

void *GetForegroundWindow(void)
{
    return 0;
}

void *FindWindow(const char *className, const char *windowName)
{
    return 0;
}

int DestroyIcon(void *icon)
{
    return GdipDisposeImage(icon) == 0;
}
