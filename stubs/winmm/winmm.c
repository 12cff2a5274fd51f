/* Stand-in for the Windows sound device (winmm.dll): there is no sound here, so each call
   only writes a line to standard error naming the call and its arguments. */
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <unistd.h>

int sndPlaySound(const char *name, int flags)
{
    char path[4096];
    snprintf(path, sizeof path, "%s", name);
    for (char *p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    char *base = strrchr(path, '/');
    if (!strchr(base ? base : path, '.'))
        strncat(path, ".wav", sizeof path - strlen(path) - 1);
    fprintf(stderr, "winmm: sndPlaySound(\"%s\", %d) plays %s\n", name, flags,
            access(path, F_OK) == 0 ? path : "default sound");
    return 1;
}

int64_t mciSendStringA(const char *command, char *ret, int64_t len, int64_t hwnd)
{
    fprintf(stderr, "winmm: mciSendStringA(\"%s\", \"%s\", %lld, %lld)\n", command,
            ret ? ret : "", (long long)len, (long long)hwnd);
    return 0;
}
