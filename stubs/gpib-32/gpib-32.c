/*
 * STAND-IN for the GPIB board driver "gpib-32.dll" and the hardware behind it: the boards, the
 * bus and the instruments, which this machine does not have. gcc builds it into a shared object
 * named gpib-32.dll that is copied beside every program and test, so that their Declare and
 * DllImport calls reach it unchanged.
 *
 * GPIB_SIM sets the simulated hardware, e.g. "USB2:12C345=3,5,7.02;LPCI:10A222=9": boards in
 * board-index order (model, 6-character serial), each with its instruments by primary address,
 * "7.02" being primary 7, secondary 2. Unset, it is "USB2:12C345=3,5,7.02". Where GPIBDIR holds
 * a GPIB.INI, board n is the card whose serial its section [Boardn] holds.
 * An instrument keeps what it is sent and sends it back on the next read (an echo). A trigger
 * makes it request service (0x40 in its status byte), which asserts SRQ.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

enum { CIC = 0x20, CMPL = 0x100, SRQI = 0x1000, END = 0x2000, TIMO = 0x4000,
       ERR = 0x8000 };
enum { EDVR, ECIC, ENOL, EADR, EARG, ESAC, EABO, ENEB, ETAB = 20 };
enum { NLend = 1, NOADDR = -1, PAD = 1, SAD = 2, TMO = 3, OPTIONS = 64, DEVS = 64 };

typedef struct { int pad, sad, stb, len; char out[1024]; } Instr;
typedef struct { char model[5], serial[7]; int opt[OPTIONS], ren, n; Instr in[32]; } Card;
typedef struct { int used, board, opt[OPTIONS]; } Dev;

static Card cards[16];
static Dev devs[DEVS];
static int ncards, started, slot[16];
static int sta, err, cnt;
static long cntl;

/* Board n is the card GPIB.INI names for it, or the n-th card when there is no GPIB.INI. */
static void map_boards(void)
{
    char path[4096], line[256];
    const char *dir = getenv("GPIBDIR");
    FILE *f = NULL;
    int i, b = -1;
    for (i = 0; i < 16; i++)
        slot[i] = i < ncards ? i : -1;
    if (dir && snprintf(path, sizeof path, "%s/GPIB.INI", dir) < (int)sizeof path)
        f = fopen(path, "r");
    if (!f)
        return;
    for (i = 0; i < 16; i++)
        slot[i] = -1;
    while (fgets(line, sizeof line, f)) {
        sscanf(line, "[Board%d]", &b);
        if (b >= 0 && b < 16 && !strncmp(line, "Serial=", 7))
            for (i = 0; i < ncards; i++)
                if (!strncmp(line + 7, cards[i].serial, 6))
                    slot[b] = i;
    }
    fclose(f);
}

static void start(void)
{
    const char *sim = getenv("GPIB_SIM");
    char *spec, *next, *p;
    if (started)
        return;
    started = 1;
    spec = strdup(sim ? sim : "USB2:12C345=3,5,7.02");
    for (p = spec; p && *p && ncards < 16; p = next) {
        Card *c = &cards[ncards++];
        if ((next = strchr(p, ';')))
            *next++ = 0;
        sscanf(p, "%4[^:]:%6[^=]", c->model, c->serial);
        c->opt[TMO] = 13;
        for (p = strchr(p, '='); p && *++p && c->n < 32; p = strchr(p, ',')) {
            Instr *d = &c->in[c->n++];
            d->pad = (int)strtol(p, &p, 10);
            if (*p == '.')
                d->sad = 0x60 + (int)strtol(p + 1, &p, 10);
        }
    }
    free(spec);
    map_boards();
}

static int srq(const Card *c)
{
    int i;
    for (i = 0; i < c->n; i++)
        if (c->in[i].stb & 0x40)
            return 1;
    return 0;
}

/* Sets the status words of a call on card c; e is the error code, or -1 for none. */
static int finish(const Card *c, int bits, int e, long n)
{
    sta = bits | CMPL | CIC | (srq(c) ? SRQI : 0) | (e >= 0 ? ERR : 0);
    if (e >= 0)
        err = e;
    cnt = (int)n;
    cntl = n;
    return sta;
}

static Card *board(int b)
{
    start();
    if (b >= 0 && b < 16 && slot[b] >= 0)
        return &cards[slot[b]];
    sta = ERR;
    err = ENEB;
    return NULL;
}

/* A board descriptor is the board index; a device descriptor (from ibdev) is 16 and above. */
static Card *unit(int ud, int **opt)
{
    Card *c;
    if (ud >= 16 && ud < 16 + DEVS && devs[ud - 16].used) {
        *opt = devs[ud - 16].opt;
        return board(devs[ud - 16].board);
    }
    if ((c = board(ud)))
        *opt = c->opt;
    return c;
}

static int bad_address(int pad, int sad)
{
    return pad < 0 || pad > 30 || (sad && (sad < 0x60 || sad > 0x7E));
}

static Instr *listener(Card *c, int pad, int sad)
{
    int i;
    for (i = 0; i < c->n; i++)
        if (c->in[i].pad == pad && c->in[i].sad == sad)
            return &c->in[i];
    return NULL;
}

/* The instrument at a 488.2 address (pad | sad << 8) on board b; NULL with ibsta set if none. */
static Instr *target(int b, unsigned short addr, Card **pc)
{
    Instr *d = NULL;
    if (!(*pc = board(b)))
        return NULL;
    if (bad_address(addr & 0xFF, addr >> 8))
        finish(*pc, 0, EARG, 0);
    else if (!(d = listener(*pc, addr & 0xFF, addr >> 8)))
        finish(*pc, 0, ENOL, 0);
    return d;
}

int ThreadIbsta(void) { return sta; }
int ThreadIberr(void) { return err; }
int ThreadIbcnt(void) { return cnt; }
long ThreadIbcntl(void) { return cntl; }

void SendIFC(int b)
{
    Card *c = board(b);
    if (c)
        finish(c, 0, -1, 0);
}

void Send(int b, unsigned short addr, const char *buf, int count, int eotmode)
{
    Card *c;
    Instr *d = target(b, addr, &c);
    if (!d)
        return;
    d->len = count < 1000 ? count : 1000;
    memcpy(d->out, buf, d->len);
    if (eotmode == NLend)
        d->out[d->len++] = '\n';
    finish(c, 0, -1, d->len);
}

/* Reads up to count bytes; stops after the termination byte (0-255) or at the message's end. */
void Receive(int b, unsigned short addr, char *buf, int count, int termination)
{
    Card *c;
    Instr *d = target(b, addr, &c);
    int n = 0, stop = 0;
    if (!d)
        return;
    if (!d->len) {
        finish(c, TIMO, EABO, 0);
        return;
    }
    while (n < count && n < d->len && !stop) {
        buf[n] = d->out[n];
        stop = termination < 256 && (unsigned char)buf[n] == termination;
        n++;
    }
    memmove(d->out, d->out + n, d->len -= n);
    finish(c, stop || !d->len ? END : 0, -1, n);
}

/* Lists the addresses of padlist (ended by NOADDR) where something listens, the board included. */
void FindLstn(int b, const short *padlist, short *results, int limit)
{
    Card *c = board(b);
    int i, j, n = 0;
    if (!c)
        return;
    for (i = 0; padlist[i] != NOADDR; i++) {
        int pad = padlist[i];
        if (bad_address(pad, 0)) {
            finish(c, 0, EARG, n);
            return;
        }
        for (j = -1; j < c->n; j++) {
            int found = j < 0 ? pad == c->opt[PAD] : c->in[j].pad == pad;
            if (found && n == limit) {
                finish(c, 0, ETAB, n);
                return;
            }
            if (found)
                results[n++] = (short)(j < 0 ? pad : pad | c->in[j].sad << 8);
        }
    }
    finish(c, 0, -1, n);
}

void DevClear(int b, unsigned short addr)
{
    Card *c;
    Instr *d = target(b, addr, &c);
    if (!d)
        return;
    d->len = d->stb = 0;
    finish(c, 0, -1, 0);
}

void Trigger(int b, unsigned short addr)
{
    Card *c;
    Instr *d = target(b, addr, &c);
    if (!d)
        return;
    d->stb |= 0x40;
    finish(c, 0, -1, 0);
}

static int poll(Instr *d)
{
    int stb = d->stb | (d->len ? 0x10 : 0);
    d->stb &= ~0x40;
    return stb;
}

void ReadStatusByte(int b, unsigned short addr, short *result)
{
    Card *c;
    Instr *d = target(b, addr, &c);
    if (!d)
        return;
    *result = (short)poll(d);
    finish(c, 0, -1, 1);
}

void AllSpoll(int b, const short *addrlist, short *results)
{
    Card *c;
    int i;
    for (i = 0; addrlist[i] != NOADDR; i++) {
        Instr *d = target(b, (unsigned short)addrlist[i], &c);
        if (!d)
            return;
        results[i] = (short)poll(d);
    }
    if ((c = board(b)))
        finish(c, 0, -1, i);
}

void TestSRQ(int b, short *result)
{
    Card *c = board(b);
    if (!c)
        return;
    *result = (short)srq(c);
    finish(c, 0, -1, 0);
}

/* Polls addrlist in order until one requests service; ibcnt is its index. */
void FindRQS(int b, const short *addrlist, short *result)
{
    Card *c;
    int i;
    for (i = 0; addrlist[i] != NOADDR; i++) {
        Instr *d = target(b, (unsigned short)addrlist[i], &c);
        if (!d)
            return;
        if (d->stb & 0x40) {
            *result = (short)poll(d);
            finish(c, 0, -1, i);
            return;
        }
    }
    if ((c = board(b)))
        finish(c, 0, ETAB, i);
}

void EnableLocal(int b, const short *addrlist)
{
    Card *c;
    int i;
    for (i = 0; addrlist[i] != NOADDR; i++)
        if (!target(b, (unsigned short)addrlist[i], &c))
            return;
    if ((c = board(b)))
        finish(c, 0, -1, 0);
}

int ibfind(const char *name)
{
    int b = -1;
    start();
    map_boards();
    if (sscanf(name, "GPIB%d", &b) == 1 && board(b)) {
        finish(board(b), 0, -1, 0);
        return b;
    }
    sta = ERR;
    err = ENEB;
    return -1;
}

int ibconfig(int ud, int option, int value)
{
    int *opt;
    Card *c = unit(ud, &opt);
    if (!c)
        return sta;
    if (option < 0 || option >= OPTIONS || (option == PAD && bad_address(value, 0))
        || (option == SAD && bad_address(0, value)) || (option == TMO && (value < 0 || value > 17)))
        return finish(c, 0, EARG, 0);
    opt[option] = value;
    return finish(c, 0, -1, 0);
}

int ibask(int ud, int option, int *value)
{
    int *opt;
    Card *c = unit(ud, &opt);
    if (!c)
        return sta;
    if (option < 0 || option >= OPTIONS)
        return finish(c, 0, EARG, 0);
    *value = opt[option];
    return finish(c, 0, -1, 0);
}

int ibpad(int ud, int v) { return ibconfig(ud, PAD, v); }
int ibtmo(int ud, int v) { return ibconfig(ud, TMO, v); }

int ibsre(int ud, int v)
{
    Card *c = board(ud);
    if (!c)
        return sta;
    c->ren = v != 0;
    return finish(c, 0, -1, 0);
}

/* High byte: the lines asserted (SRQ 0x20, REN 0x10); low byte: which lines are reported. */
int iblines(int ud, short *lines)
{
    int *opt;
    Card *c = unit(ud, &opt);
    if (!c)
        return sta;
    *lines = (short)(((srq(c) ? 0x20 : 0) | (c->ren ? 0x10 : 0)) << 8 | 0xFF);
    return finish(c, 0, -1, 0);
}

int ibln(int ud, int pad, int sad, short *listen)
{
    int *opt;
    Card *c = unit(ud, &opt);
    if (!c)
        return sta;
    if (bad_address(pad, sad))
        return finish(c, 0, EARG, 0);
    *listen = (short)((pad == c->opt[PAD] && !sad) || listener(c, pad, sad));
    return finish(c, 0, -1, 0);
}

int ibdev(int b, int pad, int sad, int tmo, int eot, int eos)
{
    int i;
    Card *c = board(b);
    if (!c)
        return -1;
    if (bad_address(pad, sad) || tmo < 0 || tmo > 17) {
        finish(c, 0, EARG, 0);
        return -1;
    }
    for (i = 0; i < DEVS && devs[i].used; i++)
        ;
    if (i == DEVS) {
        finish(c, 0, EDVR, 0);
        return -1;
    }
    memset(&devs[i], 0, sizeof devs[i]);
    devs[i].used = 1;
    devs[i].board = b;
    devs[i].opt[PAD] = pad;
    devs[i].opt[SAD] = sad;
    devs[i].opt[TMO] = tmo;
    devs[i].opt[4] = eot;
    devs[i].opt[5] = eos;
    finish(c, 0, -1, 0);
    return 16 + i;
}

int ibonl(int ud, int v)
{
    int *opt;
    Card *c = unit(ud, &opt);
    if (!c)
        return sta;
    if (ud >= 16 && !v)
        devs[ud - 16].used = 0;
    return finish(c, 0, -1, 0);
}

/* Board searches: 1 and the serial of the index-th board of that model, else 0. */
static int find_dev(const char *model, int index, char *serial)
{
    int i;
    start();
    for (i = 0; i < ncards; i++)
        if (!strcmp(cards[i].model, model) && !index--) {
            memcpy(serial, cards[i].serial, strlen(cards[i].serial));
            return 1;
        }
    return 0;
}

int USB1FindDev32(int index, char *serial) { return find_dev("USB1", index, serial); }
int USB2FindDev32(int index, char *serial) { return find_dev("USB2", index, serial); }
int LPCIFindDev32(int index, char *serial) { return find_dev("LPCI", index, serial); }
