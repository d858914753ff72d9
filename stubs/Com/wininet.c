/* Stand-in for wininet.dll's cookie store (InternetSetCookieA/InternetGetCookieA) and user32 FindWindow under Mono. */
#include <stdlib.h>
#include <string.h>
typedef struct { char host[256], name[128], *data; } cookie;
static cookie *cks; static int ncks;

static void gethost(const char *url, char *h) {
    const char *p = strstr(url, "://"); size_t n;
    p = p ? p + 3 : url; n = strcspn(p, "/:?#");
    if (n > 255) n = 255;
    memcpy(h, p, n); h[n] = 0;
}
int InternetSetCookieA(const char *url, const char *name, const char *data) {
    char h[256], nm[128]; const char *v = data ? data : ""; size_t n; int i;
    if (!url) return 0;
    gethost(url, h);
    if (name && *name) n = strlen(name), memcpy(nm, name, n < 127 ? n + 1 : 127), nm[127] = 0;
    else { n = strcspn(v, "="); if (!v[n] || n > 127) return 0; memcpy(nm, v, n); nm[n] = 0; v += n + 1; }
    n = strcspn(v, ";");
    for (i = 0; i < ncks && (strcmp(cks[i].host, h) || strcmp(cks[i].name, nm)); i++);
    if (i == ncks) { cks = realloc(cks, ++ncks * sizeof *cks); strcpy(cks[i].host, h); strcpy(cks[i].name, nm); }
    else free(cks[i].data);
    cks[i].data = strndup(v, n);
    return 1;
}
/* "a=1; b=2" for every cookie whose host ends the URL's host. */
int InternetGetCookieA(const char *url, const char *name, char *buf, unsigned *len) {
    char h[256], out[8192] = ""; size_t hl, cl; int i;
    gethost(url, h); hl = strlen(h);
    for (i = 0; i < ncks; i++) {
        cl = strlen(cks[i].host);
        if (cl > hl || strcmp(h + hl - cl, cks[i].host) || (name && *name && strcmp(name, cks[i].name))) continue;
        if (strlen(out) + strlen(cks[i].name) + strlen(cks[i].data) + 4 >= sizeof out) break;
        if (*out) strcat(out, "; ");
        strcat(strcat(strcat(out, cks[i].name), "="), cks[i].data);
    }
    if (!*out) return 0;
    if (!buf || *len <= strlen(out)) { *len = strlen(out) + 1; return 0; }
    strcpy(buf, out); *len = strlen(out);
    return 1;
}
void *FindWindow(const char *cls, const char *title) { return 0; }
