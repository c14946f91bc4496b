/* Stands in for the MNet ring of the card driver (M114G_V1_x64.dll): the _mnet_* entry points
 * the project calls. Ring 0 is opened by _m114g_open_mnet of card 0 and holds remote 4-axis
 * M204 slaves at the IPs (0-63) listed in env CARD_STUB_RING_IPS (comma-separated, default
 * "0"), read at each reset_ring. Axis n of slave ip is aux axis ip * 4 + n of the model (sim.c).
 * Every call returns 0, or -1 for a ring that is not open, a slave that is not on it or a bad
 * axis/counter/latch number; load_motion_file returns -2 when the file cannot be opened.
 * com status: 3 stopped (after reset_ring), 1 connected (started and configured), 0 started
 * without a config. ring status: the com status, plus 0x10 while the soft watchdog is on.
 * motion_done: 0 stopped, 1 accelerating, 2 at speed, 3 decelerating; io_status bit 8 ERC on.
 * Axis counter c (0, 1) counts the feedback of axis c (dir 1: inverted). The latch FIFO takes
 * the source counter at every move end of the axis of its latch input. */
#include "sim.h"
#include <math.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

typedef void (*mnet_cb)(short RingNo, short SlaveIP, short Code);

static struct { int cfg, run, baud, wd, mode, q[2]; long ev; mnet_cb cb; } ring;
static struct slave {
    int on, inv[2], mode[2], cnt, in, src, n;
    double off[2];
    int fifo[SIM_FIFO];
} sl[64];

#define RING(r) if ((r) || !sim_card(0) || !sim_val(&sim_cards[0].set, "open_mnet", 0)) return -1
#define SL(r, ip) RING(r); if ((ip) < 0 || (ip) > 63 || !sl[ip].on) return -1; struct slave *s = &sl[ip]
#define AX(r, ip, n) SL(r, ip); sim_axis_t *a = n >= 0 && n < 4 ? sim_aux(ip * 4 + n) : NULL; if (!a) return -1; (void)s
#define CNT(c) if ((c) < 0 || (c) > 1) return -1
#define SET(key, ...) do { AX(RingNo, SlaveIP, AxisNo); SIM_PUT(&a->set, key, __VA_ARGS__); return 0; } while (0)

static double count(struct slave *s, int c, double pos) { return (s->inv[c] ? -pos : pos) + s->off[c]; }

/* Moves the move-end latches of the latch input's axis into the FIFO as counter values. */
static void sync(struct slave *s, int ip)
{
    double p;
    while (sim_fifo_pop(sim_aux(ip * 4 + s->in), &p))
        if (s->src && s->n < SIM_FIFO)
            s->fifo[s->n++] = (int)lround(count(s, s->cnt, s->cnt == s->in ? p : sim_aux(ip * 4 + s->cnt)->pos));
}

/* Ring */
short _mnet_reset_ring(short RingNo)
{
    RING(RingNo);
    const char *e = getenv("CARD_STUB_RING_IPS");
    char b[512], *t, *sp;
    snprintf(b, sizeof b, "%s", e && *e ? e : "0");
    for (int i = 0; i < 64; i++)
        sl[i].on = 0;
    for (t = strtok_r(b, ",", &sp); t; t = strtok_r(NULL, ",", &sp))
        if (atoi(t) >= 0 && atoi(t) < 64)
            sl[atoi(t)].on = 1;
    ring.run = 0;
    return 0;
}
short _mnet_start_ring(short RingNo) { RING(RingNo); ring.run = 1; return 0; }
short _mnet_get_ring_active_table(short RingNo, unsigned int *Table)
{
    RING(RingNo);
    Table[0] = Table[1] = 0;
    for (int i = 0; i < 64; i++)
        if (sl[i].on)
            Table[i / 32] |= 1u << (i % 32);
    return 0;
}
short _mnet_get_com_status(short RingNo) { RING(RingNo); return !ring.run ? 3 : ring.cfg ? 1 : 0; }
short _mnet_get_ring_status(short RingNo, short *Status)
{
    RING(RingNo);
    *Status = _mnet_get_com_status(RingNo) | (ring.wd ? 0x10 : 0);
    return 0;
}
short _mnet_set_ring_config(short RingNo, short BaudRate) { RING(RingNo); ring.baud = BaudRate; ring.cfg = 1; return 0; }
short _mnet_set_ring_quality_param(short RingNo, short ContinueErr, short ErrRate)
{ RING(RingNo); ring.q[0] = ContinueErr; ring.q[1] = ErrRate; return 0; }
short _mnet_watchdog_link(short RingNo, short Mode, mnet_cb Callback) { RING(RingNo); ring.mode = Mode; ring.cb = Callback; return 0; }
short _mnet_enable_soft_watchdog(short RingNo, int hEvent) { RING(RingNo); ring.ev = hEvent; ring.wd = 1; return 0; }

/* Slave: initial mode stops its axes and drops their settings */
short _mnet_m204_initial(short RingNo, short SlaveIP)
{
    SL(RingNo, SlaveIP);
    (void)s;
    for (int n = 0; n < 4; n++) {
        sim_axis_t *a = sim_aux(SlaveIP * 4 + n);
        sim_stop(a, 0);
        memset(&a->set, 0, sizeof a->set);
    }
    return 0;
}
short _mnet_m204_load_motion_file(short RingNo, short SlaveIP, const char *FilePath)
{
    SL(RingNo, SlaveIP);
    (void)s;
    FILE *f = fopen(FilePath, "r");
    if (!f)
        return -2;
    fclose(f);
    return 0;
}

/* Axis settings kept for read-back */
short _mnet_m204_set_pls_iptmode(short RingNo, short SlaveIP, short AxisNo, short Mode, short Inverse) { SET("pls_iptmode", Mode, Inverse); }
short _mnet_m204_set_pls_outmode(short RingNo, short SlaveIP, short AxisNo, short Mode) { SET("pls_outmode", Mode); }
short _mnet_m204_set_feedback_src(short RingNo, short SlaveIP, short AxisNo, short Src) { SET("feedback_src", Src); }
short _mnet_m204_set_erc(short RingNo, short SlaveIP, short AxisNo, short Logic, short OnTime, short Mode) { SET("erc", Logic, OnTime, Mode); }
short _mnet_m204_set_erc_on(short RingNo, short SlaveIP, short AxisNo, short OnOff) { SET("erc_on", OnOff); }
short _mnet_m204_set_alm(short RingNo, short SlaveIP, short AxisNo, short Logic, short Mode) { SET("alm", Logic, Mode); }
short _mnet_m204_set_inp(short RingNo, short SlaveIP, short AxisNo, short Enable, short Logic) { SET("inp", Enable, Logic); }
short _mnet_m204_set_sd(short RingNo, short SlaveIP, short AxisNo, short Enable, short Logic, short Latch, short Mode) { SET("sd", Enable, Logic, Latch, Mode); }
short _mnet_m204_set_el(short RingNo, short SlaveIP, short AxisNo, short Mode, short Logic) { SET("el", Mode, Logic); }
short _mnet_m204_set_continuous_move(short RingNo, short SlaveIP, short AxisNo, short Enable) { SET("continuous_move", Enable); }
short _mnet_m204_set_ltc_logic(short RingNo, short SlaveIP, short AxisNo, short Logic) { SET("ltc_logic", Logic); }

/* Motion and status */
short _mnet_m204_start_tr_move(short RingNo, short SlaveIP, short AxisNo, int Dist, double StrVel, double MaxVel, double Tacc, double Tdec)
{ AX(RingNo, SlaveIP, AxisNo); return (short)sim_move(a, 1, Dist, StrVel, MaxVel, Tacc, Tdec); }
short _mnet_m204_emg_stop(short RingNo, short SlaveIP, short AxisNo) { AX(RingNo, SlaveIP, AxisNo); return (short)sim_stop(a, 0); }
short _mnet_m204_motion_done(short RingNo, short SlaveIP, short AxisNo, short *Status) { AX(RingNo, SlaveIP, AxisNo); *Status = (short)sim_phase(a); return 0; }
short _mnet_m204_get_io_status(short RingNo, short SlaveIP, short AxisNo, int *Status)
{ AX(RingNo, SlaveIP, AxisNo); *Status = sim_val(&a->set, "erc_on", 0) ? 0x100 : 0; return 0; }
short _mnet_m204_get_command(short RingNo, short SlaveIP, short AxisNo, int *Cmd) { AX(RingNo, SlaveIP, AxisNo); *Cmd = (int)lround(a->cmd); return 0; }
short _mnet_m204_get_position(short RingNo, short SlaveIP, short AxisNo, int *Pos) { AX(RingNo, SlaveIP, AxisNo); *Pos = (int)lround(a->pos); return 0; }
short _mnet_m204_get_error_counter(short RingNo, short SlaveIP, short AxisNo, int *ErrCnt) { AX(RingNo, SlaveIP, AxisNo); *ErrCnt = 0; return 0; }
short _mnet_m204_get_current_speed(short RingNo, short SlaveIP, short AxisNo, double *Speed) { AX(RingNo, SlaveIP, AxisNo); *Speed = a->speed; return 0; }
short _mnet_m204_reset_command(short RingNo, short SlaveIP, short AxisNo) { AX(RingNo, SlaveIP, AxisNo); a->cmd = 0; return 0; }
short _mnet_m204_reset_position(short RingNo, short SlaveIP, short AxisNo) { AX(RingNo, SlaveIP, AxisNo); a->pos = 0; return 0; }
short _mnet_m204_reset_error_counter(short RingNo, short SlaveIP, short AxisNo) { AX(RingNo, SlaveIP, AxisNo); return 0; }

/* Axis counters and the latch FIFO */
short _mnet_m204_set_axis_counter_param(short RingNo, short SlaveIP, short CntNo, short Mode, short Dir)
{
    SL(RingNo, SlaveIP);
    CNT(CntNo);
    sync(s, SlaveIP);
    double p = sim_aux(SlaveIP * 4 + CntNo)->pos, v = count(s, CntNo, p);
    s->mode[CntNo] = Mode;
    s->inv[CntNo] = Dir != 0;
    s->off[CntNo] += v - count(s, CntNo, p);
    return 0;
}
short _mnet_m204_set_axis_counter_value(short RingNo, short SlaveIP, short CntNo, int Value)
{
    SL(RingNo, SlaveIP);
    CNT(CntNo);
    sync(s, SlaveIP);
    s->off[CntNo] += Value - count(s, CntNo, sim_aux(SlaveIP * 4 + CntNo)->pos);
    return 0;
}
short _mnet_m204_reset_latch_FIFO(short RingNo, short SlaveIP)
{
    SL(RingNo, SlaveIP);
    sim_lock();
    for (int n = 0; n < 4; n++)
        sim_aux(SlaveIP * 4 + n)->fifo_n = 0;
    sim_unlock();
    s->n = 0;
    return 0;
}
short _mnet_m204_set_FIFO_latch_src(short RingNo, short SlaveIP, short CntNo, short LatchNo, short Enable)
{
    SL(RingNo, SlaveIP);
    CNT(CntNo);
    if (LatchNo < 0 || LatchNo > 3)
        return -1;
    sync(s, SlaveIP);
    s->cnt = CntNo;
    s->in = LatchNo;
    s->src = Enable != 0;
    return 0;
}
short _mnet_m204_get_latch_FIFO_length(short RingNo, short SlaveIP, short *Length)
{
    SL(RingNo, SlaveIP);
    sync(s, SlaveIP);
    *Length = (short)s->n;
    return 0;
}
short _mnet_m204_get_latch_data(short RingNo, short SlaveIP, short AxisNo, short LatchNo, int *Pos)
{
    AX(RingNo, SlaveIP, AxisNo);
    if (LatchNo < 0 || LatchNo > 4)
        return -1;
    *Pos = (int)lround(a->latch[LatchNo]);
    return 0;
}
short _mnet_m204_get_latch_data_from_buffer(short RingNo, short SlaveIP, short LatchNo, short *CntNo, short *Size, int *Data)
{
    SL(RingNo, SlaveIP);
    sync(s, SlaveIP);
    *Size = 0;
    if (LatchNo != s->in)
        return 0;
    *CntNo = (short)s->cnt;
    *Size = (short)s->n;
    memcpy(Data, s->fifo, sizeof(int) * s->n);
    s->n = 0;
    return 0;
}
