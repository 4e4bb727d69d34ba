/* Stand-in for the SIP library (SipLib.DLL), which is not to be had here. It keeps the values
   SipSetParam gives per section, object and parameter, hands them back through SipGetParam and
   SipEnumerate, and reports SipInvoke calls to the event callback kept by SipInitialize.
   No SIP traffic is made. Strings are ANSI; value buffers hold MAX_SIPVAL_LEN characters. */
#include <stdlib.h>
#include <string.h>

#define MAX_SIPVAL_LEN 256

typedef void (*SipEvent)(const char *Evt, const char *Obj, const char *Param);

struct entry {
    char *section, *obj, *param, *value;
    struct entry *next;
};

static struct entry *first, *last;
static SipEvent callback;

static char *copy(const char *s) { return strdup(s ? s : ""); }

static struct entry *find(const char *section, const char *obj, const char *param)
{
    struct entry *e;
    for (e = first; e; e = e->next)
        if (!strcmp(e->section, section) && !strcmp(e->obj, obj) && !strcmp(e->param, param))
            return e;
    return NULL;
}

/* Copies s into the caller's buffer, at most MAX_SIPVAL_LEN - 1 characters and a NUL. */
static int put(char *buf, const char *s)
{
    size_t n = strlen(s);
    if (n > MAX_SIPVAL_LEN - 1) n = MAX_SIPVAL_LEN - 1;
    memcpy(buf, s, n);
    buf[n] = 0;
    return (int)n;
}

void SipSetParam(const char *Section, const char *Obj, const char *Param, const char *Value)
{
    struct entry *e = find(Section ? Section : "", Obj ? Obj : "", Param ? Param : "");
    if (!e) {
        e = calloc(1, sizeof *e);
        e->section = copy(Section); e->obj = copy(Obj); e->param = copy(Param);
        if (last) last->next = e; else first = e;
        last = e;
    } else
        free(e->value);
    e->value = copy(Value);
}

int SipGetParam(const char *Section, const char *Obj, const char *Param, char *Value)
{
    struct entry *e = find(Section ? Section : "", Obj ? Obj : "", Param ? Param : "");
    if (!Value) return 0;
    if (!e) { Value[0] = 0; return 0; }
    return put(Value, e->value);
}

/* Value holds the parameter name to go on from (padded with spaces by the caller), or nothing
   to start; it gets the next parameter kept for Section and Obj. 0 at the end. */
int SipEnumerate(const char *Section, const char *Obj, char *Value)
{
    char prev[MAX_SIPVAL_LEN];
    struct entry *e;
    size_t n;
    int seen;
    if (!Value) return 0;
    n = strnlen(Value, MAX_SIPVAL_LEN - 1);
    memcpy(prev, Value, n);
    while (n && prev[n - 1] == ' ') n--;
    prev[n] = 0;
    seen = (n == 0);
    for (e = first; e; e = e->next) {
        if (strcmp(e->section, Section ? Section : "") || strcmp(e->obj, Obj ? Obj : ""))
            continue;
        if (seen) return put(Value, e->param);
        if (!strcmp(e->param, prev)) seen = 1;
    }
    Value[0] = 0;
    return 0;
}

int SipInvoke(const char *Method, const char *Obj, const char *Param)
{
    if (callback) callback(Method ? Method : "", Obj ? Obj : "", Param ? Param : "");
    return 0;
}

int SipInitialize(SipEvent EventHandler)
{
    callback = EventHandler;
    return 0;
}

void SipFinalize(void)
{
    callback = NULL;
}
