/* Stand-in for the Windows sound device (winmm.dll): there is no sound here, so each call
   writes a line to standard error naming the call and its arguments. */
#include <stdio.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>

int sndPlaySound(const char *name, unsigned flags)
{
    char path[4096];
    snprintf(path, sizeof path, "%s", name);
    for (char *p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    char *base = strrchr(path, '/');
    if (!strchr(base ? base : path, '.'))
        strncat(path, ".wav", sizeof path - strlen(path) - 1);
    int found = access(path, F_OK) == 0;
    /* SND_NODEFAULT (2): a sound that isn't found plays nothing instead of the default sound. */
    fprintf(stderr, "winmm: sndPlaySound(\"%s\", %u) plays %s\n", name, flags,
            found ? path : flags & 2 ? "nothing" : "default sound");
    return found || !(flags & 2);
}

/* The one alias open now: "Open ... Alias X" opens it, "Close X" or "Close all" closes it, and any
   other command to a device that isn't open fails with MCIERR_INVALID_DEVICE_NAME (263). */
static char open_alias[256];

unsigned mciSendStringA(const char *command, char *ret, unsigned len, void *hwnd)
{
    char verb[32] = "", device[256] = "";
    const char *alias = strstr(command, " Alias ");
    unsigned err = 0;
    sscanf(command, "%31s %255s", verb, device);
    if (strcasecmp(verb, "Open") == 0 && alias)
        sscanf(alias + 7, "%255s", open_alias);
    else if (strcasecmp(verb, "Close") == 0 && strcasecmp(device, "all") == 0)
        open_alias[0] = 0;
    else if (!open_alias[0] || strcasecmp(device, open_alias) != 0)
        err = 263;
    else if (strcasecmp(verb, "Close") == 0)
        open_alias[0] = 0;
    fprintf(stderr, "winmm: mciSendStringA(\"%s\", \"%s\", %u, %p) returns %u\n", command,
            ret ? ret : "", len, hwnd, err);
    return err;
}
