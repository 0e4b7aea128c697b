/* Stand-in for Windows' user32 AnimateWindow, which Mono's support library lacks.
   It animates nothing and reports success: the toolkit shows and hides the window itself. */
int AnimateWindow(void *hWnd, int dwTime, int dwFlags)
{
    (void)hWnd; (void)dwTime; (void)dwFlags;
    return 1;
}
