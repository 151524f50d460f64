/* Stand-in for winmm.dll's joystick and MIDI output calls, built into libwinmm.so for Mono.
 * The drum kit is joystick 0, read from the text file named by WINMM_JOYSTICK (buttons x y z r u v pov).
 * The MIDI output ports are named by WINMM_MIDI_OUT, separated by ';'; what they receive is
 * appended to the file named by WINMM_MIDI_LOG, or written to standard output. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define MAX_PORTS 64
#define MAX_HANDLES 256

typedef struct {
    int dwSize, dwFlags, dwXpos, dwYpos, dwZpos, dwRpos, dwUpos, dwVpos;
    int dwButtons, dwButtonNumber, dwPOV, dwReserved1, dwReserved2;
} JOYINFOEX;

typedef struct {
    short wMid, wPid;
    int vDriverVersion;
    char szPname[32];
    short wTechnology, wVoices, wNotes, wChannelMask;
    int dwSupport;
} MIDIOUTCAPS;

static char names[MAX_PORTS][32];
static int handle_port[MAX_HANDLES]; /* port of each handle, 0 where the handle is not open */

int joyGetPosEx(unsigned int id, JOYINFOEX *pji)
{
    const char *path = getenv("WINMM_JOYSTICK");
    FILE *f = id == 0 && path ? fopen(path, "r") : NULL;
    int v[8], n = 0;
    if (!f)
        return 167; /* JOYERR_UNPLUGGED */
    while (n < 8 && fscanf(f, "%d", &v[n]) == 1)
        n++;
    fclose(f);
    if (n < 8)
        return 167;
    pji->dwButtons = v[0];
    pji->dwXpos = v[1];
    pji->dwYpos = v[2];
    pji->dwZpos = v[3];
    pji->dwRpos = v[4];
    pji->dwUpos = v[5];
    pji->dwVpos = v[6];
    pji->dwPOV = v[7];
    return 0;
}

int midiOutGetNumDevs(void)
{
    const char *list = getenv("WINMM_MIDI_OUT");
    const char *p;
    int count = 0;
    if (!list)
        list = "MIDI Out";
    for (p = list; p && count < MAX_PORTS; p = strchr(p, ';')) {
        if (*p == ';')
            p++;
        snprintf(names[count], sizeof names[count], "%.*s", (int)strcspn(p, ";"), p);
        count++;
    }
    return count;
}

/* -1, the MIDI mapper, stands for the first port. */
static int port_of(int id)
{
    if (id == -1)
        id = 0;
    return id >= 0 && id < midiOutGetNumDevs() ? id : -1;
}

static void record(int port, const char *what)
{
    const char *path = getenv("WINMM_MIDI_LOG");
    FILE *f = path ? fopen(path, "a") : stdout;
    if (!f)
        return;
    fprintf(f, "[%s] %s\n", names[port], what);
    if (f == stdout)
        fflush(f);
    else
        fclose(f);
}

int midiOutGetDevCaps(int id, MIDIOUTCAPS *caps, int size)
{
    int port = port_of(id);
    if (port < 0)
        return 2; /* MMSYSERR_BADDEVICEID */
    memset(caps, 0, sizeof *caps);
    memcpy(caps->szPname, names[port], sizeof caps->szPname);
    return 0;
}

int midiOutOpen(intptr_t *handle, int id, int callback, int instance, int flags)
{
    int port = port_of(id), h;
    if (port < 0)
        return 2;
    for (h = 1; h < MAX_HANDLES && handle_port[h]; h++)
        ;
    if (h == MAX_HANDLES)
        return 4; /* MMSYSERR_ALLOCATED */
    handle_port[h] = port + 1;
    *handle = (intptr_t)&handle_port[h]; /* pointer-sized, as winmm's handles are */
    record(port, "open");
    return 0;
}

static int open_port(intptr_t handle)
{
    intptr_t h = (int *)handle - handle_port;
    return h > 0 && h < MAX_HANDLES ? handle_port[h] - 1 : -1;
}

int midiOutShortMsg(intptr_t h, int msg)
{
    int port = open_port(h);
    char bytes[16];
    if (port < 0)
        return 5; /* MMSYSERR_INVALHANDLE */
    snprintf(bytes, sizeof bytes, "%02X %02X %02X", msg & 0xFF, (msg >> 8) & 0xFF, (msg >> 16) & 0xFF);
    record(port, bytes);
    return 0;
}

int midiOutClose(intptr_t h)
{
    int port = open_port(h);
    if (port < 0)
        return 5;
    *(int *)h = 0;
    record(port, "close");
    return 0;
}
