/* Stand-in for Windows' winmm.dll, which Linux does not have: mciSendStringA keeps, for each
   alias, whether a file is open and whether it is playing, answers "status <alias> mode", and
   appends every command to the file named by WINMM_LOG (default winmm.log). Sound is not made;
   a play counts as playing until the next stop, close or status after MCI_PLAY_SECONDS (default 3). */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>

struct device { char alias[64]; char file[512]; int playing; time_t started; };
static struct device devices[16];

static struct device *find(const char *alias, int create)
{
    int i;
    for (i = 0; i < 16; i++)
        if (devices[i].alias[0] && strcasecmp(devices[i].alias, alias) == 0) return &devices[i];
    if (create)
        for (i = 0; i < 16; i++)
            if (!devices[i].alias[0]) { strncpy(devices[i].alias, alias, 63); return &devices[i]; }
    return NULL;
}

static void reply(char *ret, unsigned len, const char *text)
{
    if (ret && len) { strncpy(ret, text, len - 1); ret[len - 1] = 0; }
}

int mciSendStringA(const char *command, char *ret, unsigned len, void *hwnd)
{
    char verb[32] = "", a[512] = "", b[64] = "", c[64] = "";
    const char *log = getenv("WINMM_LOG");
    const char *secs = getenv("MCI_PLAY_SECONDS");
    FILE *f = fopen(log ? log : "winmm.log", "a");
    struct device *d;
    (void)hwnd;
    if (f) { fprintf(f, "%s\n", command); fclose(f); }
    sscanf(command, "%31s %511s %63s %63s", verb, a, b, c);
    if (strcasecmp(verb, "open") == 0) {
        if (strcasecmp(b, "alias") != 0) return 274;           /* MCIERR_UNSUPPORTED_FUNCTION */
        if (!(f = fopen(a, "rb"))) return 275;                  /* MCIERR_FILE_NOT_FOUND */
        fclose(f);
        if (find(c, 0)) return 289;                             /* MCIERR_DUPLICATE_ALIAS */
        d = find(c, 1);
        if (!d) return 259;                                     /* MCIERR_OUT_OF_MEMORY */
        strncpy(d->file, a, 511);
        return 0;
    }
    if (strcasecmp(verb, "close") == 0 && strcasecmp(a, "all") == 0) {
        memset(devices, 0, sizeof devices);
        return 0;
    }
    d = find(a, 0);
    if (!d) return 263;                                         /* MCIERR_INVALID_DEVICE_NAME */
    if (d->playing && time(NULL) - d->started >= (secs ? atoi(secs) : 3)) d->playing = 0;
    if (strcasecmp(verb, "play") == 0) { d->playing = 1; d->started = time(NULL); return 0; }
    if (strcasecmp(verb, "stop") == 0) { d->playing = 0; return 0; }
    if (strcasecmp(verb, "close") == 0) { memset(d, 0, sizeof *d); return 0; }
    if (strcasecmp(verb, "status") == 0 && strcasecmp(b, "mode") == 0) {
        reply(ret, len, d->playing ? "playing" : "stopped");
        return 0;
    }
    return 274;
}
