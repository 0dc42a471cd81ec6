/*
 * Stand-in for shell32.dll under Mono (built as libshell32.so beside EvdeLix.exe).
 * SHChangeNotify only tells Explorer to refresh its icons and verbs; nothing here has that
 * role, so it does nothing.
 */
void SHChangeNotify(int wEventId, int uFlags, int dwItem1, int dwItem2)
{
    (void)wEventId; (void)uFlags; (void)dwItem1; (void)dwItem2;
}
