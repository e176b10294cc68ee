/* Stand-in for the RDNIDLib ID-card reader library (a device, not available here).
 * One reader. The inserted card is the file named by the environment variable RDNID_CARD
 * (no such file: no card inserted). Its first line holds the 22 card fields joined by '#'
 * (NID_CODE ... Expire_Date, dates yyyymmdd in the Buddhist era); its second line names the
 * card's JPEG photo (relative to the card file's folder), returned Base64-encoded.
 * Every text is written into the caller's buffer, whose length is the buffer's own (the caller
 * fills it with spaces), without splitting a UTF-8 character; what is not used stays blank.
 * Built with: gcc -shared -fPIC -o RDNIDLib.DLL rdnidlib.c */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define READER_NAME "RDNID Stand-in Reader"
#define SOFTWARE_INFO "RDNIDLib stand-in 1.0"

static char dlx_info[256];

/* Windows paths reach native code as they are: accept '\' as '/'. */
static void unix_path(const char *in, char *out, size_t size)
{
    size_t i;
    for (i = 0; in[i] && i + 1 < size; i++)
        out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = '\0';
}

/* Copies text into buf (capacity: its current length); with terminate, a '\0' follows the text
 * as the library's end mark. Returns -1 when the text does not fit. */
static int put(char *buf, size_t cap, const char *text, int terminate)
{
    size_t n = strlen(text);
    if (n + (terminate ? 1 : 0) > cap)
        return -1;
    memcpy(buf, text, n);
    if (terminate)
        buf[n] = '\0';
    return 0;
}

static char *read_file(const char *path, size_t *len)
{
    FILE *f = fopen(path, "rb");
    char *data;
    long size;
    if (!f)
        return NULL;
    fseek(f, 0, SEEK_END);
    size = ftell(f);
    fseek(f, 0, SEEK_SET);
    data = malloc(size + 1);
    *len = fread(data, 1, size, f);
    data[*len] = '\0';
    fclose(f);
    return data;
}

/* Line n (0-based) of the card file, without its line end; NULL when there is no card. */
static char *card_line(int n)
{
    const char *name = getenv("RDNID_CARD");
    size_t len;
    char *data, *line, *end, *copy;
    if (!name || !(data = read_file(name, &len)))
        return NULL;
    line = data;
    while (n-- > 0 && line && (line = strchr(line, '\n')))
        line++;
    if (!line) {
        free(data);
        return NULL;
    }
    end = line + strcspn(line, "\r\n");
    *end = '\0';
    copy = strdup(line);
    free(data);
    return copy;
}

int OpenNIDLib(const char *dlx)
{
    char path[1024];
    FILE *f;
    unix_path(dlx, path, sizeof path);
    if (!(f = fopen(path, "r")))
        return -12;
    if (!fgets(dlx_info, sizeof dlx_info, f))
        dlx_info[0] = '\0';
    dlx_info[strcspn(dlx_info, "\r\n")] = '\0';
    fclose(f);
    return 0;
}

int CloseNIDLib(void) { return 0; }

int getSoftwareInfoRD(char *buf) { return put(buf, strlen(buf), SOFTWARE_INFO, 1); }

int getDLXInfoRD(char *buf) { return put(buf, strlen(buf), dlx_info, 1); }

int getReaderListRD(char *buf, int size)
{
    size_t cap = strlen(buf);
    if (size >= 0 && (size_t)size < cap)
        cap = size;
    return put(buf, cap, READER_NAME, 0) == 0 ? 1 : -1;
}

int selectReaderRD(const char *name)
{
    size_t n = strlen(READER_NAME);
    return strncmp(name, READER_NAME, n) == 0 && (name[n] == '\0' || name[n] == ' ') ? 1 : 0;
}

int deselectReaderRD(int obj) { (void)obj; return 0; }

int isCardInsertRD(int obj)
{
    char *line = card_line(0);
    (void)obj;
    free(line);
    return line ? 0 : -16;
}

int getNIDDataRD(int obj, char *buf, int size)
{
    char *line = card_line(0);
    int res = line ? put(buf, strlen(buf), line, 0) : -16;
    (void)obj;
    (void)size;
    free(line);
    return res;
}

int getNIDNumberRD(int obj, char *buf)
{
    char *line = card_line(0);
    int res = -16;
    (void)obj;
    if (line) {
        line[strcspn(line, "#")] = '\0';
        res = line[0] ? put(buf, strlen(buf), line, 0) : -16;
    }
    free(line);
    return res;
}

static const char b64[] = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789+/";

int getNIDPhotoRD(int obj, char *buf, int *size)
{
    char *photo = card_line(1), *card = getenv("RDNID_CARD"), path[1024], *data, *text, *p;
    size_t len, i;
    int res;
    (void)obj;
    if (!photo || !photo[0]) {
        free(photo);
        return -16;
    }
    if (photo[0] == '/' || !strrchr(card, '/'))
        snprintf(path, sizeof path, "%s", photo);
    else
        snprintf(path, sizeof path, "%.*s/%s", (int)(strrchr(card, '/') - card), card, photo);
    free(photo);
    if (!(data = read_file(path, &len)))
        return -16;
    text = p = malloc(4 * (len / 3 + 1) + 1);
    for (i = 0; i < len; i += 3) {
        unsigned v = (unsigned char)data[i] << 16;
        if (i + 1 < len) v |= (unsigned char)data[i + 1] << 8;
        if (i + 2 < len) v |= (unsigned char)data[i + 2];
        *p++ = b64[v >> 18 & 63];
        *p++ = b64[v >> 12 & 63];
        *p++ = i + 1 < len ? b64[v >> 6 & 63] : '=';
        *p++ = i + 2 < len ? b64[v & 63] : '=';
    }
    *p = '\0';
    res = put(buf, strlen(buf), text, 0);
    if (res == 0)
        *size = (int)strlen(text);
    free(data);
    free(text);
    return res;
}
