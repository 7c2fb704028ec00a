/* Stands in for the Windows DLL functions the program calls (winmm timeGetTime, kernel32 Sleep,
   user32 GetAsyncKeyState and SetWindowPos, winspool SetDefaultPrinterA), mapped by <dllmap> in
   src/App.config. Signatures follow the VB Declares (Integer = int32, Short = int16).
   GetAsyncKeyState reads the key's real state on $DISPLAY; it reports only "down" (0x8000), never
   the pressed-since-last-call bit. SetWindowPos only returns success: a WinForms handle on Mono
   is not a Win32 window, and nothing here changes stacking. */
#include <stdlib.h>
#include <time.h>
#include <stdint.h>
#include <X11/Xlib.h>

static int64_t now_ms(void)
{
	struct timespec t;
	clock_gettime(CLOCK_MONOTONIC, &t);
	return (int64_t)t.tv_sec * 1000 + t.tv_nsec / 1000000;
}

/* Milliseconds since the first call, so VB's checked Integer subtraction cannot overflow. */
int32_t timeGetTime(void)
{
	static int64_t base = -1;
	if (base < 0) base = now_ms();
	return (int32_t)(uint32_t)(now_ms() - base);
}

void Sleep(int32_t ms)
{
	struct timespec t;
	clock_gettime(CLOCK_MONOTONIC, &t);
	t.tv_sec += ms / 1000;
	t.tv_nsec += (long)(ms % 1000) * 1000000;
	if (t.tv_nsec >= 1000000000) { t.tv_sec++; t.tv_nsec -= 1000000000; }
	while (ms > 0 && clock_nanosleep(CLOCK_MONOTONIC, TIMER_ABSTIME, &t, 0)) ; /* resume after signals */
}

static int down(Display *d, const char *map, KeySym s)
{
	KeyCode k = XKeysymToKeycode(d, s);
	return k && (map[k >> 3] >> (k & 7) & 1);
}

int16_t GetAsyncKeyState(int32_t vk)
{
	/* VK_PRIOR, NEXT, END, HOME, LEFT, UP, RIGHT, DOWN (0x21-0x28) */
	static const KeySym nav[] = { 0xff55, 0xff56, 0xff57, 0xff50, 0xff51, 0xff52, 0xff53, 0xff54 };
	static Display *d;
	KeySym s = 0, s2 = 0;
	char map[32];

	if (vk >= 0x21 && vk <= 0x28) s = nav[vk - 0x21];
	else if (vk >= 0x70 && vk <= 0x87) s = 0xffbe + vk - 0x70;          /* F1-F24 */
	else if ((vk >= '0' && vk <= '9') || vk == ' ') s = vk;
	else if (vk >= 'A' && vk <= 'Z') s = vk + 0x20;                     /* lower-case letter */
	else switch (vk) {
	case 0x08: s = 0xff08; break;                  /* BACK */
	case 0x09: s = 0xff09; break;                  /* TAB */
	case 0x0D: s = 0xff0d; break;                  /* RETURN */
	case 0x1B: s = 0xff1b; break;                  /* ESCAPE */
	case 0x2D: s = 0xff63; break;                  /* INSERT */
	case 0x2E: s = 0xffff; break;                  /* DELETE */
	case 0x10: s = 0xffe1; s2 = 0xffe2; break;     /* SHIFT: either side */
	case 0x11: s = 0xffe3; s2 = 0xffe4; break;     /* CONTROL */
	case 0x12: s = 0xffe9; s2 = 0xffea; break;     /* MENU (Alt) */
	}
	if (!s || (!d && !(d = XOpenDisplay(0)))) return 0;
	XQueryKeymap(d, map);
	return down(d, map, s) || (s2 && down(d, map, s2)) ? (int16_t)0x8000 : 0;
}

int32_t SetWindowPos(int32_t hwnd, int32_t after, int32_t x, int32_t y, int32_t cx, int32_t cy, int32_t flags)
{
	return 1;
}

/* The named CUPS queue becomes this process's default printer (LPDEST, which CUPS reads when
   the printers are listed); Windows makes it the user's default. */
int32_t SetDefaultPrinterA(const char *name)
{
	return name && *name && setenv("LPDEST", name, 1) == 0;
}
