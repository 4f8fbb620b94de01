/* Stand-in for the chat client's vzdapi.dll (the client itself can't be had here).
 * Its chat window is a text file named by VZONES_CHAT; the host's avatar is VZONES_AVATAR.
 * Lines end in CRLF as in the client's window. Players are played by appending their lines
 * to the file, e.g. "ESP from Alice: ** Slingo Card Initialized **". */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static const char *chat(void) { return getenv("VZONES_CHAT"); }

static const char *avatar(void)
{
    const char *a = getenv("VZONES_AVATAR");
    return a && *a ? a : "Host";
}

int DapiIsVZThere(void)
{
    FILE *f = chat() ? fopen(chat(), "rb") : NULL;
    if (!f) return 0;
    fclose(f);
    return 1;
}

int DapiStart(const char *app) { (void)app; return DapiIsVZThere(); }

int DapiStop(void) { return 0; }

static int append(const char *prefix, const char *who, const char *txt)
{
    FILE *f = DapiIsVZThere() ? fopen(chat(), "a+b") : NULL;
    if (!f) return 0;
    /* A message starts a line of its own, also after a player's line written without an end. */
    int last = fseek(f, -1, SEEK_END) == 0 ? getc(f) : '\n';
    fseek(f, 0, SEEK_END);
    fprintf(f, "%s%s%s: %s\r\n", last == '\n' ? "" : "\r\n", prefix, who, txt);
    fclose(f);
    return 1;
}

int DapiSpeak(const char *txt, int timeout) { (void)timeout; return append("", avatar(), txt); }

int DapiESP(const char *to, const char *txt, int timeout) { (void)timeout; return append("ESP to ", to, txt); }

/* The last length - 1 bytes of the chat window, in a malloc'd string the caller frees. */
char *DapiGetText(const char *buffer, int length, int timeout)
{
    (void)buffer; (void)timeout;
    char *out = calloc(1, length > 0 ? length : 1);
    FILE *f = chat() ? fopen(chat(), "rb") : NULL;
    if (!f || length < 1) { if (f) fclose(f); return out; }
    fseek(f, 0, SEEK_END);
    long size = ftell(f), want = length - 1;
    if (want > size) want = size;
    fseek(f, size - want, SEEK_SET);
    out[fread(out, 1, want, f)] = 0;
    fclose(f);
    return out;
}
