/* Stands in for the M314 card driver (PCI_M314.dll, built as libPCI_M314.so): the _m314_*
 * entry points that PCI_M314/CPCI_M314.cs declares, mapped onto the axis model of sim.c.
 * Card version: one of EnumVersion's codes (Rev_A .. Rev_B1 = 0 .. 3) by card number. */
#include "sim.h"
#include <stdio.h>
#include <stdlib.h>

typedef uint16_t U16;
typedef int16_t I16;
typedef int32_t I32;
typedef void (*cbk_t)(U16 CardNo, U16 AxisNo);

#define AX sim_axis_t *a = sim_axis(c, ax); if (!a) return -1
#define SET(key, ...) AX; SIM_PUT(&a->set, key, __VA_ARGS__); return 0

static void fire(int c, int ax) { ((cbk_t)sim_cards[c].cb)(c, ax); }
/* int factor bits: 0x1 end or stop of motion, 0x2 software limit, 0x4/0x8 comparators, 0x10 latch */
static const sim_family_t fam = { { 1, 1, 2, 4, 8, 0x10 }, { 1, 1, 2, 4, 8, 0x10 }, { 0 }, fire };

static U16 trg_src[SIM_MAX_CARDS][4];   /* compare channel -> axis it watches */

I16 _m314_open(U16 *n) { *n = sim_open(&fam); return 0; }
I16 _m314_get_io_status(U16 c, U16 ax, U16 *s)
{ AX; *s = (a->pel ? 4 : 0) | (a->mel ? 8 : 0) | (a->servo ? 0x4000 : 0); return 0; }
I16 _m314_motion_done(U16 c, U16 ax, U16 *d) { AX; *d = sim_phase(a); return 0; }
I16 _m314_set_alm(U16 c, U16 ax, I16 l, I16 m) { SET("alm", l, m); }
I16 _m314_set_inp(U16 c, U16 ax, I16 e, I16 l) { SET("inp", e, l); }
I16 _m314_set_erc(U16 c, U16 ax, I16 n) { SET("erc", n); }
I16 _m314_set_servo(U16 c, U16 ax, I16 on) { AX; a->servo = on; return 0; }
I16 _m314_set_ralm(U16 c, U16 ax, I16 on) { SET("ralm", on); }
I16 _m314_set_erc_on(U16 c, U16 ax, I16 on) { SET("erc_on", on); }
I16 _m314_set_ell(U16 c, U16 ax, I16 l) { SET("ell", l); }
I16 _m314_set_org(U16 c, U16 ax, I16 l) { SET("org", l); }
I16 _m314_set_ez(U16 c, U16 ax, I16 l) { SET("ez", l); }
I16 _m314_set_home_config(U16 c, U16 ax, I16 m, I16 o, I16 e, I16 n) { SET("home", m, o, e, n); }
I16 _m314_set_sd(U16 c, U16 ax, I16 e, I16 l, I16 m) { SET("sd", e, l, m); }
I16 _m314_set_ltc_logic(U16 c, U16 ax, I16 l) { SET("ltc", l); }
I16 _m314_set_ltc_src(U16 c, U16 ax, I16 s) { SET("ltc_src", s); }
I16 _m314_set_pls_outmode(U16 c, U16 ax, I16 m) { SET("outmode", m); }
I16 _m314_set_pls_outfastmode(U16 c, U16 ax, I16 m) { SET("fastmode", m); }
I16 _m314_set_pls_outwidth(U16 c, U16 ax, I16 w) { SET("outwidth", w); }
I16 _m314_set_electronic_cam(U16 c, U16 ax, I16 n, I16 d, I16 e) { SET("cam", n, d, e); }
I16 _m314_set_feedback_src(U16 c, U16 ax, I16 s) { SET("fbsrc", s); }
I16 _m314_set_pls_iptmode(U16 c, U16 ax, I16 m, I16 l) { SET("iptmode", m, l); }
I16 _m314_set_move_ratio(U16 c, U16 ax, double r) { SET("ratio", r); }
/* latch data taken at the end of each move: the feedback position; clr != 0 clears it after reading */
I16 _m314_get_ltc_position_manual_clr(U16 c, U16 ax, double *p, U16 clr)
{ AX; *p = a->latch[1]; if (clr) a->latch[1] = 0; return 0; }

I16 _m314_set_int_factor(U16 c, U16 ax, U16 f) { AX; a->int_factor = f; return 0; }
I16 _m314_int_enable(U16 c, U16 ax) { AX; sim_cards[c].int_on = 1; return 0; }
I16 _m314_link_interrupt(U16 c, cbk_t f) { if (!sim_card(c)) return -1; sim_cards[c].cb = f; return 0; }
I16 _m314_get_int_status(U16 c, U16 ax, U16 *s) { uint32_t e; AX; *s = sim_int_take(a, &e); return 0; }

/* the callers pass negative speeds with Dir 1; Dir gives the direction */
I16 _m314_tv_move(U16 c, U16 ax, I32 sv, I32 mv, double ta, I16 dir)
{ AX; return sim_vmove(a, abs(sv), dir ? -abs(mv) : abs(mv), ta); }
I16 _m314_sv_move(U16 c, U16 ax, I32 sv, I32 mv, double ta, I16 dir) { return _m314_tv_move(c, ax, sv, mv, ta, dir); }
I16 _m314_home_move(U16 c, U16 ax, I32 sv, I32 mv, double ta, I16 dir) { AX; return sim_home(a, sv, mv, ta); }
I16 _m314_start_tr_move(U16 c, U16 ax, I32 d, I32 sv, I32 mv, double ta, double td)
{ AX; return sim_move(a, 1, d, sv, mv, ta, td); }
I16 _m314_start_sr_move(U16 c, U16 ax, I32 d, I32 sv, I32 mv, double ta, double td)
{ AX; return sim_move(a, 1, d, sv, mv, ta, td); }
I16 _m314_start_ta_move(U16 c, U16 ax, I32 p, I32 sv, I32 mv, double ta, double td)
{ AX; return sim_move(a, 0, p, sv, mv, ta, td); }
I16 _m314_start_sa_move(U16 c, U16 ax, I32 p, I32 sv, I32 mv, double ta, double td)
{ AX; return sim_move(a, 0, p, sv, mv, ta, td); }

static I16 line(U16 c, U16 *ax, int n, int rel, const double *v, I32 sv, I32 mv, double ta, double td)
{
    sim_axis_t *a[3];
    for (int i = 0; i < n; i++) a[i] = sim_axis(c, ax[i]);
    return sim_line(a, n, rel, v, sv, mv, ta, td);
}
I16 _m314_start_tr_move_xy(U16 c, U16 *ax, I32 x, I32 y, I32 sv, I32 mv, double ta, double td)
{ return line(c, ax, 2, 1, (double[]){ x, y }, sv, mv, ta, td); }
I16 _m314_start_sr_move_xy(U16 c, U16 *ax, I32 x, I32 y, I32 sv, I32 mv, double ta, double td)
{ return line(c, ax, 2, 1, (double[]){ x, y }, sv, mv, ta, td); }
I16 _m314_start_ta_move_xy(U16 c, U16 *ax, I32 x, I32 y, I32 sv, I32 mv, double ta, double td)
{ return line(c, ax, 2, 0, (double[]){ x, y }, sv, mv, ta, td); }
I16 _m314_start_sa_move_xy(U16 c, U16 *ax, I32 x, I32 y, I32 sv, I32 mv, double ta, double td)
{ return line(c, ax, 2, 0, (double[]){ x, y }, sv, mv, ta, td); }
I16 _m314_start_tr_move_xyz(U16 c, U16 *ax, I32 x, I32 y, I32 z, I32 sv, I32 mv, double ta, double td)
{ return line(c, ax, 3, 1, (double[]){ x, y, z }, sv, mv, ta, td); }
I16 _m314_start_sr_move_xyz(U16 c, U16 *ax, I32 x, I32 y, I32 z, I32 sv, I32 mv, double ta, double td)
{ return line(c, ax, 3, 1, (double[]){ x, y, z }, sv, mv, ta, td); }
I16 _m314_start_ta_move_xyz(U16 c, U16 *ax, I32 x, I32 y, I32 z, I32 sv, I32 mv, double ta, double td)
{ return line(c, ax, 3, 0, (double[]){ x, y, z }, sv, mv, ta, td); }
I16 _m314_start_sa_move_xyz(U16 c, U16 *ax, I32 x, I32 y, I32 z, I32 sv, I32 mv, double ta, double td)
{ return line(c, ax, 3, 0, (double[]){ x, y, z }, sv, mv, ta, td); }
/* Helix: a full circle of ax[0], ax[1] around the centre offset while ax[2] moves Depth
 * (the model runs one turn, so Pitch is kept as a setting only) */
I16 _m314_start_tr_heli_xy(U16 c, U16 *ax, I32 cx, I32 cy, I32 depth, I32 pitch, I16 dir,
                           I32 sv, I32 mv, double ta, double td)
{
    sim_axis_t *a[3] = { sim_axis(c, ax[0]), sim_axis(c, ax[1]), sim_axis(c, ax[2]) };
    if (a[0]) SIM_PUT(&a[0]->set, "pitch", pitch);
    return sim_arc(a, 3, 1, cx, cy, 0, 0, dir, (double[]){ 0, 0, depth }, sv, mv, ta, td);
}

I16 _m314_get_command(U16 c, U16 ax, I32 *v) { AX; *v = (I32)a->cmd; return 0; }
I16 _m314_set_command(U16 c, U16 ax, I32 v) { AX; a->cmd = v; return 0; }
I16 _m314_get_position(U16 c, U16 ax, double *v) { AX; *v = a->pos; return 0; }
I16 _m314_set_position(U16 c, U16 ax, double v) { AX; a->pos = v; return 0; }
I16 _m314_get_error_counter(U16 c, U16 ax, I16 *v) { AX; *v = 0; return 0; }
I16 _m314_reset_error_counter(U16 c, U16 ax) { AX; return 0; }
I16 _m314_get_target_pos(U16 c, U16 ax, double *v) { AX; *v = a->target; return 0; }
I16 _m314_reset_target_pos(U16 c, U16 ax, double v) { AX; a->target = v; return 0; }
I16 _m314_get_current_speed(U16 c, U16 ax, double *v) { AX; *v = a->speed; return 0; }
I16 _m314_emg_stop(U16 c, U16 ax) { AX; return sim_stop(a, 0); }
I16 _m314_set_soft_limit(U16 c, U16 ax, I32 p, I32 n) { AX; a->plim = p; a->nlim = n; return 0; }
I16 _m314_enable_soft_limit(U16 c, U16 ax, I16 act) { AX; SIM_PUT(&a->set, "soft_act", act); a->soft_on = 1; return 0; }
I16 _m314_disable_soft_limit(U16 c, U16 ax) { AX; a->soft_on = 0; return 0; }

/* digital I/O: outputs kept in port 0; input n reads back output n */
I16 _m314_set_dio_input(U16 c, U16 ch, U16 *v) { if (!sim_card(c)) return -1; *v = sim_cards[c].dout[0] >> ch & 1; return 0; }
I16 _m314_dio_output(U16 c, U16 ch, U16 on)
{
    if (!sim_card(c)) return -1;
    sim_cards[c].dout[0] = (sim_cards[c].dout[0] & ~(1u << ch)) | (uint32_t)(on != 0) << ch;
    return 0;
}
I16 _m314_set_dio_output(U16 c, U16 ch, U16 on) { return _m314_dio_output(c, ch, on); }

/* compare channel ch: comparator slot ch of the axis set by set_trigger_src, on its feedback */
static sim_axis_t *chax(U16 c, U16 ch) { return ch < 4 && sim_card(c) ? sim_axis(c, trg_src[c][ch] & 3) : 0; }
static I16 cmp(U16 c, U16 ch, double start, double step, int n)
{
    double v[SIM_CMP_N];
    sim_axis_t *a = chax(c, ch);
    if (!a) return -1;
    if (n > SIM_CMP_N) n = SIM_CMP_N;
    for (int i = 0; i < n; i++) v[i] = start + step * i;
    sim_cmp_set(a, ch, 1, v, n);
    return 0;
}
I16 _m314_set_trigger_src(U16 c, U16 ch, U16 src, U16 outsel, U16 width)
{
    sim_axis_t *a = chax(c, ch);
    if (!a) return -1;
    char k[16];
    trg_src[c][ch] = src;
    snprintf(k, sizeof k, "trg_src%u", ch);
    SIM_PUT(&sim_cards[c].set, k, src, outsel, width);
    return 0;
}
I16 _m314_set_trigger_enable(U16 c, U16 ch, U16 on) { sim_axis_t *a = chax(c, ch); if (!a) return -1; a->cmp[ch].on = on && a->cmp[ch].n; return 0; }
I16 _m314_position_cmp(U16 c, U16 ch, I16 s, I16 e, U16 step) { return cmp(c, ch, s, step, step ? (e - s) / step + 1 : 1); }
I16 _m314_position_cmp_level(U16 c, U16 ch, I16 s, I16 e, U16 step, U16 lvl) { return cmp(c, ch, s, step, step ? (e - s) / step + 1 : 1); }
I16 _m314_position_cmp_high_speed(U16 c, U16 ch, I16 s, I16 dir, U16 step, uint32_t n) { return cmp(c, ch, s, dir ? -step : step, n); }
I16 _m314_position_cmp_table(U16 c, U16 ch, I32 *t, I32 n, I32 addr)
{
    double v[SIM_CMP_N];
    sim_axis_t *a = chax(c, ch);
    if (!a) return -1;
    if (n > SIM_CMP_N) n = SIM_CMP_N;
    for (int i = 0; i < n; i++) v[i] = t[i];
    sim_cmp_set(a, ch, 1, v, n);
    return 0;
}
I16 _m314_cmp_oneshut(U16 c, U16 ch) { sim_axis_t *a = chax(c, ch); if (!a) return -1; a->cmp[ch].count++; return 0; }
I16 _m314_cmp_gpio(U16 c, U16 ch, U16 on)
{
    char k[16];
    if (!sim_card(c)) return -1;
    snprintf(k, sizeof k, "cmp_gpio%u", ch);
    SIM_PUT(&sim_cards[c].set, k, on);
    return 0;
}
I16 _m314_get_trigger_cnt(U16 c, U16 ch, I32 *n) { sim_axis_t *a = chax(c, ch); if (!a) return -1; *n = a->cmp[ch].count; return 0; }

I16 _m314_get_cardVer(U16 c, U16 *v) { if (!sim_card(c)) return -1; *v = c % 4; return 0; }
I16 _m314_get_firmwarever(U16 c, U16 *v) { if (!sim_card(c)) return -1; *v = 0x100 + c; return 0; }
