/* Stands in for the motion card hardware: the shared axis model of the card stand-ins.
 * Every stand-in driver library (M114G + MNet, M114GL, M314) and the kernel32 stand-in
 * compiles sim.c in, so each library has its own private copy of this model (the sim_*
 * symbols are hidden, only the driver entry points are exported).
 *
 * Numbering: cards 0 .. sim_ncards-1 (env CARD_STUB_CARDS read at each open, default 1, at most
 * SIM_MAX_CARDS), 4 axes per card; sim_axis(card, axis) or sim_axn(card * 4 + axis) give the
 * axis, NULL when out of range.
 *
 * Time: a background thread (started by sim_open) advances every axis every SIM_TICK_MS
 * from the monotonic clock and fires interrupts. All sim_* calls take the model lock
 * themselves (recursive mutex); code that reads several fields at once may wrap them in
 * sim_lock()/sim_unlock(). Callbacks are called from the model thread without the lock.
 *
 * Positions are doubles in pulses. Moves run a trapezoid: from strvel, accelerating with
 * (maxvel - strvel) / tacc, at |maxvel|, decelerating with (maxvel - strvel) / tdec so as to
 * end exactly at the end point (tacc/tdec <= 0: no ramp). All axes of a line/arc share one
 * path and start and finish together. Feedback (pos) follows command (cmd) pulse for pulse;
 * set_position / set_command change only their own counter.
 */
#ifndef SIM_H
#define SIM_H
#include <stdint.h>

#pragma GCC visibility push(hidden)

#define SIM_MAX_CARDS 12
#define SIM_AXES 4
#define SIM_TICK_MS 5
#define SIM_FIFO 64        /* latch FIFO depth per axis */
#define SIM_CMP_N 64       /* values per comparator table */

/* Generic settings table: named slots of up to SIM_TAB_V doubles; get of an unset name is 0. */
#define SIM_TAB_N 64
#define SIM_TAB_V 8
typedef struct { char key[28]; double v[SIM_TAB_V]; } sim_slot_t;
typedef struct { int n; sim_slot_t s[SIM_TAB_N]; } sim_tab_t;
void sim_put(sim_tab_t *t, const char *key, int n, const double *v); /* v[0..n-1] into key */
double sim_val(const sim_tab_t *t, const char *key, int i);          /* value i of key, 0 unset */
/* SIM_PUT(&a->set, "sd", enable, logic, latch, mode);  sim_val(&a->set, "sd", 1) -> logic */
#define SIM_PUT(tab, key, ...) sim_put((tab), (key), \
    (int)(sizeof((double[]){__VA_ARGS__}) / sizeof(double)), (double[]){__VA_ARGS__})

/* Model events, mapped by each family onto its own interrupt factor / status bits. */
enum { SIM_EV_END,    /* a move reached its end point (also home move) */
       SIM_EV_STOP,   /* stopped by sim_stop (sd or emg) before the end */
       SIM_EV_LIMIT,  /* stopped by an enabled software limit */
       SIM_EV_CMP,    /* comparator slot 0 (general) passed */
       SIM_EV_TRG,    /* comparator slot 1 (trigger) passed */
       SIM_EV_LATCH,  /* latch taken (at every move end) */
       SIM_EV_N };

/* Interrupt mapping of a family, given to sim_open. An event ev on axis a interrupts when the
 * card's int_on is set, the card's cb is set, and a->int_factor & fac_bit[ev] (fac_bit 0: the
 * event never interrupts). Then a->int_ev |= ev_bit[ev], a->int_err |= err_bit[ev], the card
 * event (if any) is set, and fire(card, axis) is called from the model thread. */
typedef struct {
    uint32_t fac_bit[SIM_EV_N];
    uint32_t ev_bit[SIM_EV_N];
    uint32_t err_bit[SIM_EV_N];
    void (*fire)(int card, int axis);
} sim_family_t;

/* Comparator: slot 0 general, 1 trigger (families may use 2, 3 freely). Fires each time the
 * watched counter (src 0 command, else feedback) passes the current value; with a table
 * (n > 1) it then steps to the next value. count counts passes, hit stays 1 until cleared. */
typedef struct { int on, src, n, idx, count, hit; double val[SIM_CMP_N]; } sim_cmp_t;

enum { SIM_IDLE, SIM_ACC, SIM_CONST, SIM_DEC };   /* sim_phase() */

typedef struct sim_path sim_path_t;   /* private to sim.c */

typedef struct sim_axis {
    int card, axis;           /* its numbers */
    double cmd, pos;          /* command and feedback counters */
    double target;            /* end point of the last move (command coordinates) */
    double speed;             /* current speed of this axis, pulses/s, >= 0 */
    double general;           /* general counter */
    int dir;                  /* +1 / -1 last direction of motion */
    int servo;                /* servo on (set_servo) */
    int soft_on;              /* software limit enabled */
    double plim, nlim;        /* software limits (command) */
    int pel, mel;             /* 1 while stopped at the + / - software limit */
    int stop_ev;              /* SIM_EV_* of the last stop (SIM_EV_END after a normal end) */
    uint32_t int_factor;      /* interrupt factor bits as set by the family */
    uint32_t int_ev, int_err; /* pending interrupt status; family reads and clears */
    double latch[5];          /* at each move end: cmd, pos, error(0), general, target */
    double fifo[SIM_FIFO];    /* latch FIFO of pos at move ends, oldest first */
    int fifo_n;
    sim_cmp_t cmp[4];
    sim_tab_t set;            /* every set_* value of this axis, by name */
    sim_path_t *path;         /* running move, NULL when idle */
} sim_axis_t;

typedef struct sim_card {
    int no;
    uint32_t dout[8];         /* digital outputs by port; inputs read back these */
    int int_on;               /* interrupts enabled on the card */
    void *cb;                 /* linked callback, family's own type */
    void *event;              /* sim_event_t* from int_enable, set when an interrupt fires */
    sim_tab_t set;            /* card-level settings by name */
    sim_axis_t ax[SIM_AXES];
} sim_card_t;

extern int sim_ncards;                        /* valid after sim_open */
extern sim_card_t sim_cards[SIM_MAX_CARDS + 1]; /* [SIM_MAX_CARDS]: owner card of the aux axes */

/* Aux axes: SIM_AUX more axes moved by the same model, for axes that are not on a card (e.g.
 * remote ring slaves: sim_aux(slave * 4 + axis)). Their card number is SIM_MAX_CARDS, their axis
 * number the aux index; sim_cards[SIM_MAX_CARDS] holds their int_on / cb / event. */
#define SIM_AUX 256
sim_axis_t *sim_aux(int n);                   /* NULL when out of range */

int sim_open(const sim_family_t *fam);  /* first call: read env, reset model, start thread;
                                           later calls keep state; returns card count */
void sim_close(void);                   /* stops all motion, stops the thread */
void sim_lock(void);
void sim_unlock(void);
sim_card_t *sim_card(int card);         /* NULL when out of range */
sim_axis_t *sim_axis(int card, int axis);
sim_axis_t *sim_axn(int n);             /* n = card * 4 + axis */

/* Moves. rel != 0: values are distances from the current command, else absolute.
 * maxvel sign is ignored except in sim_vmove. All return 0, or -1 when an axis is NULL.
 * A new move on a busy axis first drops that axis's old path (its other axes stop there). */
int sim_move(sim_axis_t *a, int rel, double v, double strvel, double maxvel, double tacc, double tdec);
int sim_line(sim_axis_t **ax, int n, int rel, const double *v,
             double strvel, double maxvel, double tacc, double tdec);
/* Arc of ax[0], ax[1] around center (cx, cy) to end (ex, ey); ccw != 0 counterclockwise;
 * end == start: full circle. ax[2..n-1] move linearly to v[2..n-1] at the same time (helical).
 * rel: center, end and v are relative to the start command. Path length: sqrt(arc^2 + lin^2). */
int sim_arc(sim_axis_t **ax, int n, int rel, double cx, double cy, double ex, double ey, int ccw,
            const double *v, double strvel, double maxvel, double tacc, double tdec);
/* Velocity move: direction = sign of maxvel (0 -> +), runs until sim_stop / sim_vchange. */
int sim_vmove(sim_axis_t *a, double strvel, double maxvel, double tacc);
/* Home move: runs to command 0 at |maxvel|, then command and feedback are 0. */
int sim_home(sim_axis_t *a, double strvel, double maxvel, double tacc);
int sim_stop(sim_axis_t *a, double tdec);         /* tdec <= 0: at once (emg), else ramp down */
int sim_vchange(sim_axis_t *a, double newvel, double time); /* new |max speed| of its path */
int sim_pchange(sim_axis_t *a, double newpos);   /* new absolute end of a single-axis move */
int sim_busy(const sim_axis_t *a);               /* 1 while a path runs */
int sim_phase(const sim_axis_t *a);              /* SIM_IDLE / SIM_ACC / SIM_CONST / SIM_DEC */
void sim_update(void);                           /* advance to now (thread does it too) */

void sim_cmp_set(sim_axis_t *a, int slot, int src, const double *v, int n); /* n 0: off */
int sim_fifo_pop(sim_axis_t *a, double *pos);    /* 1 and oldest latch FIFO entry, or 0 */
void sim_event(sim_axis_t *a, int ev);           /* raise an event now (lock held or not) */
uint32_t sim_int_take(sim_axis_t *a, uint32_t *err); /* returns int_ev and *err=int_err, clears */

/* Events for the kernel32 stand-in and int_enable: handles are sim_event_t pointers. */
typedef struct sim_event sim_event_t;
sim_event_t *sim_event_new(int manual, int initial);
void sim_event_set(sim_event_t *e);
void sim_event_reset(sim_event_t *e);
int sim_event_wait(sim_event_t *e, int32_t ms);  /* 0 signalled, 0x102 timeout; ms -1: forever */

#pragma GCC visibility pop
#endif
