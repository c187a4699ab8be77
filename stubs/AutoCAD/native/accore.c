/* Stand-in for AutoCAD's native entry points (acad.exe / accore.dll), not AutoCAD itself.
 * It keeps one table of AutoLISP variables (acedGetSym / acedPutSym, names without regard to
 * case) and one colour block (acedGetCurrentColors / acedSetCurrentColors). It is built as
 * libaccore.so; libacad.exe.so only depends on it, so both names reach this one library.
 * The result-buffer layout is the one the managed stand-in (ResultBuffer) writes and reads. */
#include <stdint.h>
#include <stdlib.h>
#include <string.h>

#define RTNORM 5100
#define RTERROR (-5001)
#define RTSTR 5005

struct resbuf {
    struct resbuf *rbnext;
    short restype;
    union {
        double rreal;
        double rpoint[3];
        short rint;
        int32_t rlong;
        uint16_t *rstring;
    } resval;
};

static int is_string(short type)
{
    return type == RTSTR || (type >= 1000 && type <= 1003) || type == 1005;
}

static size_t wlen(const uint16_t *s)
{
    size_t n = 0;
    while (s[n]) n++;
    return n;
}

static uint16_t *wdup(const uint16_t *s)
{
    size_t n = wlen(s) + 1;
    uint16_t *d = malloc(n * sizeof *d);
    memcpy(d, s, n * sizeof *d);
    return d;
}

static int wsame(const uint16_t *a, const uint16_t *b)
{
    for (;; a++, b++) {
        uint16_t x = (*a >= 'A' && *a <= 'Z') ? *a + 32 : *a;
        uint16_t y = (*b >= 'A' && *b <= 'Z') ? *b + 32 : *b;
        if (x != y) return 0;
        if (!x) return 1;
    }
}

int acutRelRb(struct resbuf *rb)
{
    while (rb) {
        struct resbuf *next = rb->rbnext;
        if (is_string(rb->restype)) free(rb->resval.rstring);
        free(rb);
        rb = next;
    }
    return RTNORM;
}

static struct resbuf *copy_chain(const struct resbuf *rb)
{
    struct resbuf *head = NULL, **tail = &head;
    for (; rb; rb = rb->rbnext) {
        struct resbuf *c = calloc(1, sizeof *c);
        *c = *rb;
        c->rbnext = NULL;
        if (is_string(rb->restype) && rb->resval.rstring) c->resval.rstring = wdup(rb->resval.rstring);
        *tail = c;
        tail = &c->rbnext;
    }
    return head;
}

struct symbol {
    struct symbol *next;
    uint16_t *name;
    struct resbuf *value;
};

static struct symbol *symbols;

static struct symbol *find(const uint16_t *name)
{
    struct symbol *s;
    for (s = symbols; s; s = s->next)
        if (wsame(s->name, name)) return s;
    return NULL;
}

int acedPutSym(const uint16_t *name, const struct resbuf *value)
{
    struct symbol *s;
    if (!name) return RTERROR;
    s = find(name);
    if (!s) {
        s = calloc(1, sizeof *s);
        s->name = wdup(name);
        s->next = symbols;
        symbols = s;
    }
    acutRelRb(s->value);
    s->value = copy_chain(value);
    return RTNORM;
}

int acedGetSym(const uint16_t *name, struct resbuf **result)
{
    struct symbol *s = name ? find(name) : NULL;
    *result = NULL;
    if (!s || !s->value) return RTERROR;
    *result = copy_chain(s->value);
    return RTNORM;
}

/* The size of MUDACOR's AcColorSettings: 84 colours (uint32) and 21 tint flags (int32). */
#define COLOURS 84
#define TINTS 21
static uint32_t colours[COLOURS + TINTS];
static int colours_ready;

static void default_colours(void)
{
    int i;
    for (i = 0; i < COLOURS; i++) colours[i] = 0x00FFFFFF;   /* white */
    for (i = 0; i < 6; i++) colours[i] = 0x00212830;         /* dark backgrounds */
    for (i = COLOURS; i < COLOURS + TINTS; i++) colours[i] = 1;
    colours_ready = 1;
}

int acedGetCurrentColors(void *settings)
{
    if (!colours_ready) default_colours();
    memcpy(settings, colours, sizeof colours);
    return 1;
}

int acedSetCurrentColors(const void *settings)
{
    memcpy(colours, settings, sizeof colours);
    colours_ready = 1;
    return 1;
}
