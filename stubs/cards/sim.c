/* Stands in for the motion card hardware: the shared axis model (see sim.h) compiled into every
 * card stand-in library, plus the events behind the kernel32 stand-in. */
#include "sim.h"
#include <math.h>
#include <pthread.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <unistd.h>

struct sim_path {
    int n, arc, home, stopping, phase;
    sim_axis_t *ax[SIM_AXES];
    double st[SIM_AXES], en[SIM_AXES], unit[SIM_AXES];
    double s, L, v, vmax, vstr, acc, dec, stopdec;
    double cx, cy, r, a0, sweep;
};

struct sim_event { pthread_mutex_t m; pthread_cond_t c; int manual, on; };

int sim_ncards;
sim_card_t sim_cards[SIM_MAX_CARDS + 1];
static sim_axis_t aux[SIM_AUX];
static sim_family_t fam;
static pthread_mutex_t mx;
static pthread_once_t once = PTHREAD_ONCE_INIT;
static pthread_t thr;
static int started, quit;
static double last;
static struct { int card, axis; } fires[256];
static int nfires;

static double now(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec * 1e-9;
}

static void mxinit(void)
{
    pthread_mutexattr_t a;
    pthread_mutexattr_init(&a);
    pthread_mutexattr_settype(&a, PTHREAD_MUTEX_RECURSIVE);
    pthread_mutex_init(&mx, &a);
}
void sim_lock(void) { pthread_once(&once, mxinit); pthread_mutex_lock(&mx); }
void sim_unlock(void) { pthread_mutex_unlock(&mx); }

void sim_put(sim_tab_t *t, const char *key, int n, const double *v)
{
    int i;
    for (i = 0; i < t->n && strcmp(t->s[i].key, key); i++)
        ;
    if (i == SIM_TAB_N)
        return;
    if (i == t->n) {
        t->n++;
        strncpy(t->s[i].key, key, sizeof t->s[i].key - 1);
    }
    memset(t->s[i].v, 0, sizeof t->s[i].v);
    memcpy(t->s[i].v, v, sizeof(double) * (n < SIM_TAB_V ? n : SIM_TAB_V));
}

double sim_val(const sim_tab_t *t, const char *key, int i)
{
    for (int k = 0; k < t->n; k++)
        if (!strcmp(t->s[k].key, key))
            return i >= 0 && i < SIM_TAB_V ? t->s[k].v[i] : 0;
    return 0;
}

sim_card_t *sim_card(int card) { return card >= 0 && card < sim_ncards ? &sim_cards[card] : NULL; }
sim_axis_t *sim_axis(int card, int axis)
{
    return sim_card(card) && axis >= 0 && axis < SIM_AXES ? &sim_cards[card].ax[axis] : NULL;
}
sim_axis_t *sim_axn(int n) { return n < 0 ? NULL : sim_axis(n / SIM_AXES, n % SIM_AXES); }
sim_axis_t *sim_aux(int n) { return n >= 0 && n < SIM_AUX ? &aux[n] : NULL; }

void sim_event_set(sim_event_t *e);

void sim_event(sim_axis_t *a, int ev)
{
    sim_card_t *c = &sim_cards[a->card];
    sim_lock();
    if (c->int_on && c->cb && (a->int_factor & fam.fac_bit[ev])) {
        a->int_ev |= fam.ev_bit[ev];
        a->int_err |= fam.err_bit[ev];
        if (c->event)
            sim_event_set(c->event);
        if (nfires < 256) {
            fires[nfires].card = a->card;
            fires[nfires++].axis = a->axis;
        }
    }
    sim_unlock();
}

uint32_t sim_int_take(sim_axis_t *a, uint32_t *err)
{
    sim_lock();
    uint32_t r = a->int_ev;
    if (err)
        *err = a->int_err;
    a->int_ev = a->int_err = 0;
    sim_unlock();
    return r;
}

/* Ends the path of every axis on it: latch, events, speed 0. */
static void finish(sim_path_t *p, int ev)
{
    for (int i = 0; i < p->n; i++) {
        sim_axis_t *a = p->ax[i];
        if (a->path != p)
            continue;
        a->path = NULL;
        a->speed = 0;
        a->stop_ev = ev == SIM_EV_LIMIT && !a->pel && !a->mel ? SIM_EV_STOP : ev;
        if (p->home && ev == SIM_EV_END)
            a->cmd = a->pos = 0;
        double l[5] = { a->cmd, a->pos, 0, a->general, a->target };
        memcpy(a->latch, l, sizeof l);
        if (a->fifo_n < SIM_FIFO)
            a->fifo[a->fifo_n++] = a->pos;
        sim_event(a, a->stop_ev);
        sim_event(a, SIM_EV_LATCH);
    }
    free(p);
}

static void drop(sim_axis_t *a)
{
    sim_path_t *p = a->path;
    if (!p)
        return;
    a->path = NULL;
    a->speed = 0;
    for (int i = 0; i < p->n; i++)
        if (p->ax[i]->path == p)
            return;          /* others still on it */
    free(p);
}

/* Moves an axis's counters to command c, checking comparators; returns 0 or SIM_EV_LIMIT. */
static int place(sim_axis_t *a, double c, double sp)
{
    int lim = 0;
    if (a->soft_on && c > a->plim && c > a->cmd) {
        c = a->plim > a->cmd ? a->plim : a->cmd;
        a->pel = lim = 1;
    }
    if (a->soft_on && c < a->nlim && c < a->cmd) {
        c = a->nlim < a->cmd ? a->nlim : a->cmd;
        a->mel = lim = 1;
    }
    double d = c - a->cmd;
    if (d) {
        a->dir = d > 0 ? 1 : -1;
        if (a->dir > 0)
            a->mel = 0;
        else
            a->pel = 0;
    }
    for (int k = 0; k < 4; k++) {
        sim_cmp_t *m = &a->cmp[k];
        double o = m->src ? a->pos : a->cmd;
        while (m->on && m->idx < m->n) {
            double w = m->val[m->idx];
            if (!((o < w && o + d >= w) || (o > w && o + d <= w)))
                break;
            m->count++;
            m->hit = 1;
            if (k < 2)
                sim_event(a, k ? SIM_EV_TRG : SIM_EV_CMP);
            if (m->n == 1)
                break;
            m->idx++;
        }
    }
    a->cmd = c;
    a->pos += d;
    a->general += d;
    a->speed = fabs(sp);
    return lim ? SIM_EV_LIMIT : 0;
}

static void step(sim_path_t *p, double dt)
{
    int *ph = &p->phase;
    if (p->stopping) {
        p->v -= p->stopdec * dt;
        *ph = SIM_DEC;
    } else {
        double v = p->v < p->vmax ? fmin(p->vmax, p->v + p->acc * dt) : fmax(p->vmax, p->v - p->acc * dt);
        *ph = v < p->vmax ? SIM_ACC : SIM_CONST;
        if (isfinite(p->L) && isfinite(p->dec)) {
            double lim = sqrt(p->vstr * p->vstr + 2 * p->dec * (p->L - p->s));
            if (lim < v) {
                v = lim;
                *ph = SIM_DEC;
            }
        }
        p->v = fmax(v, 1);
    }
    int end = 0;
    if (p->stopping && p->v <= 0) {
        p->v = 0;
        end = SIM_EV_STOP + 1;
    }
    p->s += p->v * dt;
    if (p->s >= p->L) {
        p->s = p->L;
        end = SIM_EV_END + 1;
    }
    double f = isfinite(p->L) && p->L > 0 ? p->s / p->L : 0;
    for (int i = 0; i < p->n; i++) {
        /* whole pulses on the way, the exact end point at the end */
        double c = nearbyint(p->st[i] + p->unit[i] * p->s), sp = p->v * p->unit[i];
        if (p->arc && i < 2) {
            double ang = p->a0 + p->sweep * f, k = p->r * p->sweep / p->L;
            c = nearbyint(i ? p->cy + p->r * sin(ang) : p->cx + p->r * cos(ang));
            sp = p->v * k * (i ? cos(ang) : sin(ang));
        }
        if (end == SIM_EV_END + 1)
            c = p->en[i];
        if (p->ax[i]->path == p && place(p->ax[i], c, sp))
            end = SIM_EV_LIMIT + 1;
    }
    if (end)
        finish(p, end - 1);
}

void sim_update(void)
{
    sim_lock();
    double t = now(), dt = t - last;
    last = t;
    if (dt > 0.2)
        dt = 0.2;
    for (int n = 0; n < SIM_MAX_CARDS * SIM_AXES + SIM_AUX; n++) {
        sim_axis_t *a = n < SIM_MAX_CARDS * SIM_AXES ? &sim_cards[n / SIM_AXES].ax[n % SIM_AXES]
                                                     : &aux[n - SIM_MAX_CARDS * SIM_AXES];
        sim_path_t *p = a->path;
        int lead = 1;
        for (int k = 0; p && p->ax[k] != a; k++)
            if (p->ax[k]->path == p)
                lead = 0;          /* the first axis still on the path steps it */
        if (p && lead)
            step(p, dt);
    }
    sim_unlock();
}

static struct { int n; typeof(fires[0]) f[256]; } batch;

/* The callbacks run on a thread of their own that ends after each batch: a thread that has
   called into the program stays attached to its runtime, which then cannot shut down. */
static void *fire_batch(void *arg)
{
    (void)arg;
    for (int i = 0; i < batch.n && !quit; i++)
        if (fam.fire && sim_cards[batch.f[i].card].cb)
            fam.fire(batch.f[i].card, batch.f[i].axis);
    return NULL;
}

static void *run(void *arg)
{
    (void)arg;
    while (!quit) {
        usleep(SIM_TICK_MS * 1000);
        sim_update();
        sim_lock();
        batch.n = nfires;
        memcpy(batch.f, fires, sizeof(fires[0]) * nfires);
        nfires = 0;
        sim_unlock();
        pthread_t t;
        if (batch.n && !pthread_create(&t, NULL, fire_batch, NULL))
            pthread_join(t, NULL);
    }
    return NULL;
}

__attribute__((destructor)) static void sim_fini(void)
{
    quit = 1;
    if (started)
        pthread_join(thr, NULL);
}

int sim_open(const sim_family_t *f)
{
    sim_lock();
    if (f)
        fam = *f;
    const char *e = getenv("CARD_STUB_CARDS");
    sim_ncards = e && *e ? atoi(e) : 1;
    if (sim_ncards < 0)
        sim_ncards = 0;
    if (sim_ncards > SIM_MAX_CARDS)
        sim_ncards = SIM_MAX_CARDS;
    if (!started) {
        for (int c = 0; c <= SIM_MAX_CARDS; c++) {
            sim_cards[c].no = c;
            for (int i = 0; i < SIM_AXES; i++)
                sim_cards[c].ax[i].card = c, sim_cards[c].ax[i].axis = i, sim_cards[c].ax[i].dir = 1;
        }
        for (int i = 0; i < SIM_AUX; i++)
            aux[i].card = SIM_MAX_CARDS, aux[i].axis = i, aux[i].dir = 1;
        last = now();
        started = !pthread_create(&thr, NULL, run, NULL);
    }
    sim_unlock();
    return sim_ncards;
}

void sim_close(void)
{
    sim_lock();
    for (int c = 0; c <= SIM_MAX_CARDS; c++) {
        sim_cards[c].int_on = 0;
        sim_cards[c].cb = NULL;
        for (int i = 0; i < SIM_AXES; i++)
            drop(&sim_cards[c].ax[i]);
    }
    for (int i = 0; i < SIM_AUX; i++)
        drop(&aux[i]);
    nfires = 0;
    sim_unlock();
}

static sim_path_t *newpath(sim_axis_t **ax, int n, double strvel, double maxvel, double tacc, double tdec)
{
    for (int i = 0; i < n; i++)
        if (!ax[i])
            return NULL;
    sim_path_t *p = calloc(1, sizeof *p);
    p->n = n;
    p->vmax = fabs(maxvel) > 1 ? fabs(maxvel) : 1;
    p->vstr = fmin(fabs(strvel), p->vmax);
    p->acc = tacc > 0 && p->vmax > p->vstr ? (p->vmax - p->vstr) / tacc : INFINITY;
    p->dec = tdec > 0 && p->vmax > p->vstr ? (p->vmax - p->vstr) / tdec : INFINITY;
    p->v = isfinite(p->acc) ? p->vstr : p->vmax;
    for (int i = 0; i < n; i++) {
        p->ax[i] = ax[i];
        drop(ax[i]);
        p->st[i] = ax[i]->cmd;
    }
    return p;
}

static void go(sim_path_t *p)
{
    for (int i = 0; i < p->n; i++) {
        p->ax[i]->path = p;
        p->ax[i]->target = p->en[i];
        p->ax[i]->pel = p->ax[i]->mel = 0;
        if (p->L > 0 && p->unit[i])
            p->ax[i]->dir = p->unit[i] > 0 ? 1 : -1;
    }
    if (p->L <= 0)
        finish(p, SIM_EV_END);
}

int sim_line(sim_axis_t **ax, int n, int rel, const double *v,
             double strvel, double maxvel, double tacc, double tdec)
{
    sim_lock();
    sim_update();
    sim_path_t *p = newpath(ax, n, strvel, maxvel, tacc, tdec);
    if (!p) {
        sim_unlock();
        return -1;
    }
    double l = 0;
    for (int i = 0; i < n; i++) {
        p->en[i] = rel ? p->st[i] + v[i] : v[i];
        l += (p->en[i] - p->st[i]) * (p->en[i] - p->st[i]);
    }
    p->L = sqrt(l);
    for (int i = 0; i < n; i++)
        p->unit[i] = p->L > 0 ? (p->en[i] - p->st[i]) / p->L : 0;
    go(p);
    sim_unlock();
    return 0;
}

int sim_move(sim_axis_t *a, int rel, double v, double strvel, double maxvel, double tacc, double tdec)
{
    return sim_line(&a, 1, rel, &v, strvel, maxvel, tacc, tdec);
}

int sim_arc(sim_axis_t **ax, int n, int rel, double cx, double cy, double ex, double ey, int ccw,
            const double *v, double strvel, double maxvel, double tacc, double tdec)
{
    sim_lock();
    sim_update();
    sim_path_t *p = n >= 2 ? newpath(ax, n, strvel, maxvel, tacc, tdec) : NULL;
    if (!p) {
        sim_unlock();
        return -1;
    }
    if (rel)
        cx += p->st[0], cy += p->st[1], ex += p->st[0], ey += p->st[1];
    p->arc = 1;
    p->cx = cx;
    p->cy = cy;
    p->en[0] = ex;
    p->en[1] = ey;
    p->r = hypot(p->st[0] - cx, p->st[1] - cy);
    p->a0 = atan2(p->st[1] - cy, p->st[0] - cx);
    double sw = atan2(ey - cy, ex - cx) - p->a0;
    if (ccw)
        while (sw <= 1e-9)
            sw += 2 * M_PI;
    else
        while (sw >= -1e-9)
            sw -= 2 * M_PI;
    p->sweep = sw;
    double l = p->r * fabs(sw) * p->r * fabs(sw);
    for (int i = 2; i < n; i++) {
        p->en[i] = rel ? p->st[i] + v[i] : v[i];
        l += (p->en[i] - p->st[i]) * (p->en[i] - p->st[i]);
    }
    p->L = sqrt(l);
    for (int i = 2; i < n; i++)
        p->unit[i] = p->L > 0 ? (p->en[i] - p->st[i]) / p->L : 0;
    p->unit[0] = ex - p->st[0];
    p->unit[1] = ey - p->st[1];
    go(p);
    sim_unlock();
    return 0;
}

int sim_vmove(sim_axis_t *a, double strvel, double maxvel, double tacc)
{
    sim_lock();
    sim_update();
    sim_path_t *p = newpath(&a, 1, strvel, maxvel, tacc, 0);
    if (!p) {
        sim_unlock();
        return -1;
    }
    p->L = INFINITY;
    p->unit[0] = maxvel < 0 ? -1 : 1;
    p->en[0] = a->target;
    go(p);
    sim_unlock();
    return 0;
}

int sim_home(sim_axis_t *a, double strvel, double maxvel, double tacc)
{
    double z = 0;
    if (!a || sim_move(a, 0, z, strvel, maxvel, tacc, tacc))
        return -1;
    sim_lock();
    if (a->path)
        a->path->home = 1;
    else
        a->cmd = a->pos = 0;
    sim_unlock();
    return 0;
}

int sim_stop(sim_axis_t *a, double tdec)
{
    if (!a)
        return -1;
    sim_lock();
    sim_update();
    sim_path_t *p = a->path;
    if (p && tdec > 0 && !p->stopping) {
        p->stopping = 1;
        p->stopdec = p->v / tdec;
    } else if (p)
        finish(p, SIM_EV_STOP);
    sim_unlock();
    return 0;
}

int sim_vchange(sim_axis_t *a, double newvel, double time)
{
    if (!a)
        return -1;
    sim_lock();
    sim_update();
    sim_path_t *p = a->path;
    if (p && !p->stopping) {
        p->vmax = fabs(newvel) > 1 ? fabs(newvel) : 1;
        p->vstr = fmin(p->vstr, p->vmax);
        p->acc = time > 0 ? fabs(p->vmax - p->v) / time : INFINITY;
        if (!isfinite(p->acc))
            p->v = p->vmax;
    }
    sim_unlock();
    return 0;
}

int sim_pchange(sim_axis_t *a, double newpos)
{
    if (!a)
        return -1;
    sim_lock();
    sim_update();
    sim_path_t *p = a->path;
    if (p && p->n == 1 && !p->arc && !p->stopping) {
        p->st[0] = a->cmd;
        p->s = 0;
        p->en[0] = a->target = newpos;
        p->L = fabs(newpos - a->cmd);
        p->unit[0] = newpos < a->cmd ? -1 : 1;
        if (p->L <= 0)
            finish(p, SIM_EV_END);
    }
    sim_unlock();
    return 0;
}

int sim_busy(const sim_axis_t *a)
{
    sim_update();
    return a && a->path != NULL;
}

int sim_phase(const sim_axis_t *a)
{
    if (!a || !sim_busy(a))
        return SIM_IDLE;
    sim_lock();
    sim_path_t *p = a->path;
    int r = !p ? SIM_IDLE : p->stopping ? SIM_DEC : p->phase ? p->phase : SIM_ACC;
    sim_unlock();
    return r;
}

void sim_cmp_set(sim_axis_t *a, int slot, int src, const double *v, int n)
{
    if (!a || slot < 0 || slot > 3)
        return;
    sim_lock();
    sim_cmp_t *m = &a->cmp[slot];
    m->on = n > 0;
    m->src = src;
    m->n = n > SIM_CMP_N ? SIM_CMP_N : n < 0 ? 0 : n;
    m->idx = 0;
    if (m->n)
        memcpy(m->val, v, sizeof(double) * m->n);
    sim_unlock();
}

int sim_fifo_pop(sim_axis_t *a, double *pos)
{
    int r = 0;
    sim_lock();
    if (a && a->fifo_n > 0) {
        *pos = a->fifo[0];
        memmove(a->fifo, a->fifo + 1, sizeof(double) * --a->fifo_n);
        r = 1;
    }
    sim_unlock();
    return r;
}

sim_event_t *sim_event_new(int manual, int initial)
{
    sim_event_t *e = calloc(1, sizeof *e);
    pthread_mutex_init(&e->m, NULL);
    pthread_cond_init(&e->c, NULL);
    e->manual = manual;
    e->on = initial;
    return e;
}

void sim_event_set(sim_event_t *e)
{
    pthread_mutex_lock(&e->m);
    e->on = 1;
    pthread_cond_broadcast(&e->c);
    pthread_mutex_unlock(&e->m);
}

void sim_event_reset(sim_event_t *e)
{
    pthread_mutex_lock(&e->m);
    e->on = 0;
    pthread_mutex_unlock(&e->m);
}

int sim_event_wait(sim_event_t *e, int32_t ms)
{
    struct timespec t;
    clock_gettime(CLOCK_REALTIME, &t);
    t.tv_sec += ms / 1000;
    t.tv_nsec += (ms % 1000) * 1000000L;
    if (t.tv_nsec >= 1000000000L)
        t.tv_sec++, t.tv_nsec -= 1000000000L;
    pthread_mutex_lock(&e->m);
    int r = 0;
    while (!e->on && !r)
        r = ms < 0 ? pthread_cond_wait(&e->c, &e->m) : pthread_cond_timedwait(&e->c, &e->m, &t);
    int got = e->on;
    if (got && !e->manual)
        e->on = 0;
    pthread_mutex_unlock(&e->m);
    return got ? 0 : 0x102;
}
