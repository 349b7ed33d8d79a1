/* Stand-in for winmm.dll's MCI on machines without Windows or a microphone: mciSendStringA
 * with only the commands VMail sends (open new Type waveaudio Alias NAME, record NAME,
 * save NAME FILE, close NAME). The microphone is the WAV file named by VMAIL_MIC: a recording
 * is that file's audio from its start, no longer than the time from record to save; with no
 * file it is silence (11025 Hz, 8-bit mono) of that length. Build: gcc -shared -fPIC -o libwinmm.so winmm.c */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <stdint.h>
#include <time.h>

#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_FILE_NOT_SAVED 286
#define MCIERR_DUPLICATE_ALIAS 289

static struct { char name[256]; int open; double start; } devices[8];

static double now(void) {
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static int find(const char *name) {
    for (int i = 0; i < 8; i++)
        if (devices[i].open && strcasecmp(devices[i].name, name) == 0) return i;
    return -1;
}

static uint32_t u32(const unsigned char *p) { return p[0] | p[1] << 8 | p[2] << 16 | (uint32_t)p[3] << 24; }

static void put32(unsigned char *p, uint32_t v) { for (int i = 0; i < 4; i++) p[i] = v >> (8 * i); }

/* Writes FILE: the microphone's first seconds (its format kept), or silence. */
static int save(const char *file, double seconds) {
    unsigned char fmt[40] = {1, 0, 1, 0, 0x11, 0x2b, 0, 0, 0x11, 0x2b, 0, 0, 1, 0, 8, 0};
    uint32_t fmtsize = 16, size = 0, have = 0;
    unsigned char *data = NULL, chunk[8];
    const char *mic = getenv("VMAIL_MIC");
    FILE *in = mic && *mic ? fopen(mic, "rb") : NULL;
    if (in && fread(chunk, 1, 4, in) == 4 && memcmp(chunk, "RIFF", 4) == 0 && fseek(in, 8, SEEK_CUR) == 0) {
        while (fread(chunk, 1, 8, in) == 8) {
            uint32_t n = u32(chunk + 4);
            if (memcmp(chunk, "fmt ", 4) == 0 && n <= sizeof fmt) {
                fmtsize = fread(fmt, 1, n, in);
            } else if (memcmp(chunk, "data", 4) == 0) {
                data = malloc(n ? n : 1);
                have = fread(data, 1, n, in);
                break;
            } else fseek(in, n + (n & 1), SEEK_CUR);
        }
    }
    if (in) fclose(in);
    uint32_t align = fmt[12] | fmt[13] << 8, bytes_per_second = u32(fmt + 8);
    if (align == 0) align = 1;
    size = (uint32_t)(seconds * bytes_per_second) / align * align;
    if (data && size > have / align * align) size = have / align * align;
    FILE *out = fopen(file, "wb");
    if (!out) { free(data); return MCIERR_FILE_NOT_SAVED; }
    unsigned char head[8];
    memcpy(head, "RIFF", 4); put32(head + 4, 4 + 8 + fmtsize + 8 + size);
    fwrite(head, 1, 8, out);
    fwrite("WAVEfmt ", 1, 8, out);
    put32(head, fmtsize); fwrite(head, 1, 4, out);
    fwrite(fmt, 1, fmtsize, out);
    memcpy(head, "data", 4); put32(head + 4, size);
    fwrite(head, 1, 8, out);
    for (uint32_t i = 0; i < size; i++) fputc(data ? data[i] : fmt[14] == 8 ? 0x80 : 0, out);
    free(data);
    return fclose(out) == 0 ? 0 : MCIERR_FILE_NOT_SAVED;
}

int mciSendStringA(const char *command, char *ret, unsigned int retlen, void *callback) {
    char w[6][256];
    int n = sscanf(command, "%255s %255s %255s %255s %255s %255s", w[0], w[1], w[2], w[3], w[4], w[5]);
    if (n == 6 && !strcasecmp(w[0], "open") && !strcasecmp(w[1], "new") && !strcasecmp(w[2], "type")
        && !strcasecmp(w[3], "waveaudio") && !strcasecmp(w[4], "alias")) {
        if (find(w[5]) >= 0) return MCIERR_DUPLICATE_ALIAS;
        for (int i = 0; i < 8; i++)
            if (!devices[i].open) {
                snprintf(devices[i].name, sizeof devices[i].name, "%s", w[5]);
                devices[i].open = 1;
                devices[i].start = -1;
                return 0;
            }
        return MCIERR_INVALID_DEVICE_NAME;
    }
    int known = (n == 2 && (!strcasecmp(w[0], "record") || !strcasecmp(w[0], "close")))
        || (n == 3 && !strcasecmp(w[0], "save"));
    if (!known) return MCIERR_UNRECOGNIZED_COMMAND;
    int d = find(w[1]);
    if (d < 0) return MCIERR_INVALID_DEVICE_NAME;
    if (!strcasecmp(w[0], "save")) return save(w[2], devices[d].start < 0 ? 0 : now() - devices[d].start);
    if (!strcasecmp(w[0], "record")) devices[d].start = now();
    else devices[d].open = 0;
    return 0;
}
