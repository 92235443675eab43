/* Stand-in for the Windows DLLs that Form1 declares (user32 and winmm.dll), built as
 * libuser32.so and libwinmm.dll.so beside the exe so that Mono finds them.
 * user32: the NumLock toggle state, switched by a key-down of VK_NUMLOCK.
 * winmm: PlaySound takes a RIFF/WAVE buffer and mciSendStringA keeps the state of each alias;
 * no sound device is driven, and each winmm call is printed to standard error. */
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <unistd.h>

#define VK_NUMLOCK 0x90
#define KEYEVENTF_KEYUP 0x2

static int numlock;

int GetKeyState(int vk)
{
    return vk == VK_NUMLOCK ? numlock : 0;
}

void keybd_event(uint8_t vk, uint8_t scan, uint32_t flags, uintptr_t extra)
{
    if (vk == VK_NUMLOCK && !(flags & KEYEVENTF_KEYUP))
        numlock = !numlock;
}

int PlaySound(const uint8_t *sound, int module, int flags)
{
    int ok = sound && !memcmp(sound, "RIFF", 4) && !memcmp(sound + 8, "WAVE", 4);
    fprintf(stderr, "winmm: PlaySound %s\n", ok ? "wave" : "refused");
    return ok;
}

#define ALIASES 16
static struct { char name[64]; int playing; } alias[ALIASES];

static int find(const char *name)
{
    for (int i = 0; i < ALIASES; i++)
        if (alias[i].name[0] && !strcmp(alias[i].name, name))
            return i;
    return -1;
}

/* Commands: open FILE alias NAME, play NAME [from N], stop NAME, status NAME mode, close NAME.
 * Returns 0 on success, 1 otherwise. */
int mciSendStringA(const char *command, char *ret, int retlen, int callback)
{
    char verb[16] = "", a[260] = "", b[64] = "", c[64] = "";
    int n = sscanf(command, "%15s %259s %63s %63s", verb, a, b, c), i = find(a), result = 1;
    const char *reply = "";
    if (!strcmp(verb, "open") && n == 4 && !strcmp(b, "alias")) {
        for (char *p = a; *p; p++)
            if (*p == '\\')
                *p = '/';
        int slot = find(c);
        for (int j = 0; slot < 0 && j < ALIASES; j++)
            if (!alias[j].name[0])
                slot = j;
        if (slot >= 0 && access(a, R_OK) == 0) {
            snprintf(alias[slot].name, sizeof alias[slot].name, "%s", c);
            alias[slot].playing = 0;
            result = 0;
        }
    } else if (i >= 0 && (!strcmp(verb, "play") || !strcmp(verb, "stop"))) {
        alias[i].playing = !strcmp(verb, "play");
        result = 0;
    } else if (i >= 0 && !strcmp(verb, "status") && !strcmp(b, "mode")) {
        reply = alias[i].playing ? "playing" : "stopped";
        result = 0;
    } else if (i >= 0 && !strcmp(verb, "close")) {
        alias[i].name[0] = 0;
        result = 0;
    }
    if (ret && retlen > 0)
        snprintf(ret, retlen, "%s", reply);
    fprintf(stderr, "winmm: %s -> %s %s\n", command, result ? "error" : "ok", reply);
    return result;
}
