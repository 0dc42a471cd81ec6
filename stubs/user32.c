/*
 * Stand-in for user32.dll under Mono (built as libuser32.so beside EvdeLix.exe).
 * Only GetAsyncKeyState is provided: it reads the real key state of the X display with
 * XQueryKeymap (libX11.so.6 is opened at run time) and maps Windows virtual-key codes to X
 * keysyms. Keys the program is never given are reported as up.
 */
#include <dlfcn.h>
#include <stdlib.h>

typedef void *(*OpenDisplayFn)(const char *);
typedef int (*QueryKeymapFn)(void *, char[32]);
typedef unsigned char (*KeysymToKeycodeFn)(void *, unsigned long);

static void *display;
static QueryKeymapFn query_keymap;
static KeysymToKeycodeFn keysym_to_keycode;

static int open_display(void)
{
    if (display)
        return 1;
    void *x11 = dlopen("libX11.so.6", RTLD_LAZY);
    if (!x11)
        return 0;
    OpenDisplayFn open_fn = (OpenDisplayFn)dlsym(x11, "XOpenDisplay");
    query_keymap = (QueryKeymapFn)dlsym(x11, "XQueryKeymap");
    keysym_to_keycode = (KeysymToKeycodeFn)dlsym(x11, "XKeysymToKeycode");
    if (!open_fn || !query_keymap || !keysym_to_keycode)
        return 0;
    display = open_fn(NULL);
    return display != NULL;
}

/* Up to two X keysyms for one virtual-key code; 0 when the code has no counterpart. */
static void keysyms_for(int vk, unsigned long sym[2])
{
    sym[0] = sym[1] = 0;
    if (vk >= 'A' && vk <= 'Z')
        sym[0] = 'a' + (vk - 'A');
    else if (vk >= '0' && vk <= '9')
        sym[0] = vk;
    else if (vk >= 0x60 && vk <= 0x69)          /* NumPad0 .. NumPad9 */
        sym[0] = 0xFFB0 + (vk - 0x60);
    else if (vk >= 0x70 && vk <= 0x87)          /* F1 .. F24 */
        sym[0] = 0xFFBE + (vk - 0x70);
    else switch (vk) {
    case 0x10: sym[0] = 0xFFE1; sym[1] = 0xFFE2; break;  /* Shift: Shift_L, Shift_R */
    case 0x11: sym[0] = 0xFFE3; sym[1] = 0xFFE4; break;  /* Control: Control_L, Control_R */
    case 0x12: sym[0] = 0xFFE9; sym[1] = 0xFFEA; break;  /* Alt (Menu): Alt_L, Alt_R */
    case 0xA0: sym[0] = 0xFFE1; break;
    case 0xA1: sym[0] = 0xFFE2; break;
    case 0xA2: sym[0] = 0xFFE3; break;
    case 0xA3: sym[0] = 0xFFE4; break;
    case 0xA4: sym[0] = 0xFFE9; break;
    case 0xA5: sym[0] = 0xFFEA; break;
    }
}

short GetAsyncKeyState(int vKey)
{
    unsigned long sym[2];
    char keys[32];
    keysyms_for(vKey, sym);
    if (!sym[0] || !open_display())
        return 0;
    query_keymap(display, keys);
    for (int i = 0; i < 2 && sym[i]; i++) {
        unsigned char code = keysym_to_keycode(display, sym[i]);
        if (code && (keys[code / 8] & (1 << (code % 8))))
            return (short)0x8000;
    }
    return 0;
}
