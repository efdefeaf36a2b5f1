/* Stand-in for the calls of Windows' user32.dll that Mono's own user32 lacks (Windows is the host of the suite).
   Only those EvdeNia's on-screen keyboard makes when no text box is linked to it: GetForegroundWindow answers that no
   window is in front (0), so the keyboard keeps its target, and FindWindow that no window has the title (0), so the
   key is dropped. Built by EvdeNia.vbproj into libEvdeNiaUser32.so beside the programs; EvdeNia.dll.config maps the
   two calls here. */

void *GetForegroundWindow(void)
{
    return 0;
}

void *FindWindow(const char *className, const char *windowName)
{
    return 0;
}
