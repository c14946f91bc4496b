/* Stands in for the M114GL card driver (PCI_M114GLC_X64.dll, built as libPCI_M114GLC_X64.so):
 * the _M114GL_* entry points that the project calls through PCI_M114GL/CPCI_M114GL.cs and
 * CPCI_M114GL_SECURITY.cs, mapped onto the axis model of sim.c. Switch card numbers equal
 * card numbers. The key password is unset (all zero bytes) until set_key_password. */
#include "sim.h"
#include <string.h>

typedef uint16_t U16;
typedef int16_t I16;
typedef int32_t I32;
typedef uint32_t U32;
typedef void (*cbk_t)(U16 CardNo, uint8_t *Param1, uint8_t *Param2);

#define AX sim_axis_t *a = sim_axis(c, ax); if (!a) return -1
#define CARD if (!sim_card(c)) return -1
#define SET(key, ...) AX; SIM_PUT(&a->set, key, __VA_ARGS__); return 0

static void fire(int c, int ax) { ((cbk_t)sim_cards[c].cb)(c, 0, 0); }
/* event bits: 0x1 end or stop of motion, 0x10/0x20 comparators, 0x4000 latch; error bit 0x4: software limit */
static const sim_family_t fam = { { 1, 1, 1, 0x10, 0x20, 0x4000 }, { 1, 1, 0, 0x10, 0x20, 0x4000 },
                                  { 0, 0, 4, 0, 0, 0 }, fire };

static double cnt_off[SIM_MAX_CARDS][4];   /* axis counter = feedback + offset */
static struct { U16 cnt, dir, iv; I32 start; U32 num; } at[SIM_MAX_CARDS][4];  /* auto trigger */
static uint8_t key_pw[SIM_MAX_CARDS][8], product_key[SIM_MAX_CARDS][16];

I16 _M114GL_open(I16 *n) { *n = sim_open(&fam); return 0; }
I16 _M114GL_get_Switch_CardNo(U16 c, U16 *sw) { CARD; *sw = c; return 0; }
I16 _M114GL_initial(U16 c) { CARD; return 0; }
I16 _M114GL_get_io_status(U16 c, U16 ax, U16 *s)
{ AX; *s = (a->pel ? 4 : 0) | (a->mel ? 8 : 0) | (a->servo ? 0x4000 : 0); return 0; }
I16 _M114GL_motion_done(U16 c, U16 ax) { AX; return sim_phase(a); }
I16 _M114GL_set_alm(U16 c, U16 ax, U16 l, U16 m) { SET("alm", l, m); }
I16 _M114GL_set_el(U16 c, U16 ax, U16 m) { SET("el", m); }
I16 _M114GL_set_inp(U16 c, U16 ax, U16 e, U16 l) { SET("inp", e, l); }
I16 _M114GL_set_erc(U16 c, U16 ax, U16 l, U16 t) { SET("erc", l, t); }
I16 _M114GL_set_servo(U16 c, U16 ax, U16 on) { AX; a->servo = on; return 0; }
I16 _M114GL_set_sd(U16 c, U16 ax, U16 e, U16 l, U16 lt, U16 m) { SET("sd", e, l, lt, m); }
I16 _M114GL_set_ralm(U16 c, U16 ax, U16 on) { SET("ralm", on); }
I16 _M114GL_set_auto_erc(U16 c, U16 ax, U16 l) { SET("auto_erc", l); }
I16 _M114GL_set_erc_on(U16 c, U16 ax, U16 on) { SET("erc_on", on); }
I16 _M114GL_set_ell(U16 c, U16 ax, U16 l) { SET("ell", l); }
I16 _M114GL_set_ltc_logic(U16 c, U16 ax, U16 l) { SET("ltc", l); }
I16 _M114GL_set_pls_outmode(U16 c, U16 ax, U16 m) { SET("outmode", m); }
I16 _M114GL_set_pls_iptmode(U16 c, U16 ax, U16 m, U16 l) { SET("iptmode", m, l); }
I16 _M114GL_set_feedback_src(U16 c, U16 ax, U16 s) { SET("fbsrc", s); }
I16 _M114GL_set_home_config(U16 c, U16 ax, U16 m, U16 o, U16 z, U16 n, U16 e) { SET("home", m, o, z, n, e); }
I16 _M114GL_set_move_ratio(U16 c, U16 ax, double r) { SET("ratio", r); }
I16 _M114GL_fix_speed_range(U16 c, U16 ax, double v) { SET("speed_range", v); }
I16 _M114GL_unfix_speed_range(U16 c, U16 ax) { SET("speed_range", 0); }

I16 _M114GL_get_position(U16 c, U16 ax, double *v) { AX; *v = a->pos; return 0; }
I16 _M114GL_set_position(U16 c, U16 ax, double v) { AX; a->pos = v; return 0; }
I16 _M114GL_get_command(U16 c, U16 ax, I32 *v) { AX; *v = (I32)a->cmd; return 0; }
I16 _M114GL_set_command(U16 c, U16 ax, I32 v) { AX; a->cmd = v; return 0; }
I16 _M114GL_get_error_counter(U16 c, U16 ax, I16 *v) { AX; *v = 0; return 0; }
I16 _M114GL_reset_error_counter(U16 c, U16 ax) { AX; return 0; }
I16 _M114GL_get_target_pos(U16 c, U16 ax, double *v) { AX; *v = a->target; return 0; }
I16 _M114GL_set_target_pos(U16 c, U16 ax, double v) { AX; a->target = v; return 0; }
I16 _M114GL_get_current_speed(U16 c, U16 ax, double *v) { AX; *v = a->speed; return 0; }
I16 _M114GL_emg_stop(U16 c, U16 ax) { AX; return sim_stop(a, 0); }
I16 _M114GL_set_soft_limit(U16 c, U16 ax, I32 p, I32 n) { AX; a->plim = p; a->nlim = n; return 0; }
I16 _M114GL_enable_soft_limit(U16 c, U16 ax, I16 act) { AX; SIM_PUT(&a->set, "soft_act", act); a->soft_on = 1; return 0; }
I16 _M114GL_disable_soft_limit(U16 c, U16 ax) { AX; a->soft_on = 0; return 0; }

/* single-axis moves; the S-curve ones run the same trapezoid, sync starts start at once */
#define MOVE(name, rel) \
I16 _M114GL_##name(U16 c, U16 ax, double v, double sv, double mv, double ta, double td) \
{ AX; return sim_move(a, rel, v, sv, mv, ta, td); }
#define SMOVE(name, rel) \
I16 _M114GL_##name(U16 c, U16 ax, double v, double sv, double mv, double ta, double td, double sa, double sd) \
{ AX; return sim_move(a, rel, v, sv, mv, ta, td); }
MOVE(start_tr_move, 1) MOVE(start_ta_move, 0) SMOVE(start_sr_move, 1) SMOVE(start_sa_move, 0)
MOVE(sync_start_tr_move, 1) MOVE(sync_start_ta_move, 0) SMOVE(sync_start_sr_move, 1) SMOVE(sync_start_sa_move, 0)
I16 _M114GL_tv_move(U16 c, U16 ax, double sv, double mv, double ta) { AX; return sim_vmove(a, sv, mv, ta); }
I16 _M114GL_sv_move(U16 c, U16 ax, double sv, double mv, double ta, double sa) { AX; return sim_vmove(a, sv, mv, ta); }
I16 _M114GL_home_move(U16 c, U16 ax, double sv, double mv, double ta) { AX; return sim_home(a, sv, mv, ta); }

static I16 line(U16 c, const U16 *ax, int n, int rel, const double *v, double sv, double mv, double ta, double td)
{
    static const U16 all[4] = { 0, 1, 2, 3 };
    sim_axis_t *a[4];
    if (!ax) ax = all;
    for (int i = 0; i < n; i++) a[i] = sim_axis(c, ax[i]);
    return sim_line(a, n, rel, v, sv, mv, ta, td);
}
#define L2(name, rel, ...) \
I16 _M114GL_##name(U16 c, U16 *ax, double x, double y, double sv, double mv, double ta, double td __VA_ARGS__) \
{ return line(c, ax, 2, rel, (double[]){ x, y }, sv, mv, ta, td); }
#define L3(name, rel, ...) \
I16 _M114GL_##name(U16 c, U16 *ax, double x, double y, double z, double sv, double mv, double ta, double td __VA_ARGS__) \
{ return line(c, ax, 3, rel, (double[]){ x, y, z }, sv, mv, ta, td); }
#define L4(name, rel, ...) \
I16 _M114GL_##name(U16 c, double x, double y, double z, double u, double sv, double mv, double ta, double td __VA_ARGS__) \
{ return line(c, 0, 4, rel, (double[]){ x, y, z, u }, sv, mv, ta, td); }
L2(start_tr_line2, 1) L2(start_ta_line2, 0) L2(start_sr_line2, 1, , double sa, double sd) L2(start_sa_line2, 0, , double sa, double sd)
L3(start_tr_line3, 1) L3(start_ta_line3, 0) L3(start_sr_line3, 1, , double sa, double sd) L3(start_sa_line3, 0, , double sa, double sd)
L4(start_tr_line4, 1) L4(start_ta_line4, 0) L4(start_sr_line4, 1, , double sa, double sd) L4(start_sa_line4, 0, , double sa, double sd)

/* arcs: centre and end relative to the start; DIR != 0 counterclockwise */
I16 _M114GL_start_tr_arc2(U16 c, U16 *ax, double cx, double cy, double ex, double ey, I16 dir,
                          double sv, double mv, double ta, double td)
{
    sim_axis_t *a[2] = { sim_axis(c, ax[0]), sim_axis(c, ax[1]) };
    return sim_arc(a, 2, 1, cx, cy, ex, ey, dir, 0, sv, mv, ta, td);
}
I16 _M114GL_start_tr_arc_xyz(U16 c, double cx, double cy, double ex, double ey, double z, I16 dir,
                             double sv, double mv, double ta, double td)
{
    sim_axis_t *a[3] = { sim_axis(c, 0), sim_axis(c, 1), sim_axis(c, 2) };
    return sim_arc(a, 3, 1, cx, cy, ex, ey, dir, (double[]){ 0, 0, z }, sv, mv, ta, td);
}

/* axis digital I/O: outputs kept in port 0; the inputs read back the outputs */
I16 _M114GL_axis_input(U16 c, U16 *s) { CARD; *s = sim_cards[c].dout[0]; return 0; }
I16 _M114GL_axis_output(U16 c, U16 ch, U16 on)
{
    CARD;
    sim_cards[c].dout[0] = (sim_cards[c].dout[0] & ~(1u << ch)) | (uint32_t)(on != 0) << ch;
    return 0;
}

I16 _M114GL_set_int_factor(U16 c, U16 ax, U32 f) { AX; a->int_factor = f; return 0; }
I16 _M114GL_int_control(U16 c, U16 type) { CARD; SIM_PUT(&sim_cards[c].set, "int_type", type); sim_cards[c].int_on = type != 0; return 0; }
I16 _M114GL_int_enable(U16 c, void **ev)
{
    CARD;
    if (!sim_cards[c].event) sim_cards[c].event = sim_event_new(0, 0);
    *ev = sim_cards[c].event;
    sim_cards[c].int_on = 1;
    return 0;
}
I16 _M114GL_int_disable(U16 c) { CARD; sim_cards[c].int_on = 0; return 0; }
I16 _M114GL_int_link(U16 c, cbk_t f) { CARD; sim_cards[c].cb = f; return 0; }
I16 _M114GL_get_int_status(U16 c, U16 ax, U32 *err, U32 *ev) { AX; *ev = sim_int_take(a, err); return 0; }

/* trigger comparator of an axis (slot 1); auto trigger k on the counter axis (slot 2 + k % 2) */
I16 _M114GL_set_trigger_comparator(U16 c, U16 ax, U16 src, U16 method, double v)
{ AX; SIM_PUT(&a->set, "trg_method", method); sim_cmp_set(a, 1, src, &v, 1); return 0; }
I16 _M114GL_set_trigger_type(U16 c, U16 ax, U16 t) { SET("trg_type", t); }
I16 _M114GL_set_trigger_pulsewidth(U16 c, U16 ax, U16 w) { SET("trg_width", w); }
I16 _M114GL_set_auto_trigger_comparator(U16 c, U16 k, U16 cnt, U16 dir, I32 start, U16 iv, U32 num)
{
    CARD;
    if (k > 3) return -1;
    at[c][k].cnt = cnt; at[c][k].dir = dir; at[c][k].start = start; at[c][k].iv = iv; at[c][k].num = num;
    return 0;
}
I16 _M114GL_start_auto_trigger(U16 c, U16 k, U16 on)
{
    double v[SIM_CMP_N];
    int n;
    sim_axis_t *a = k < 4 && sim_card(c) ? sim_axis(c, at[c][k].cnt) : 0;
    if (!a) return -1;
    n = !on ? 0 : at[c][k].num < SIM_CMP_N ? at[c][k].num : SIM_CMP_N;
    for (int i = 0; i < n; i++)
        v[i] = at[c][k].start + (at[c][k].dir ? -1.0 : 1.0) * at[c][k].iv * i - cnt_off[c][at[c][k].cnt & 3];
    sim_cmp_set(a, 2 + k % 2, 1, v, n);
    return 0;
}
I16 _M114GL_get_auto_compare_status(U16 c, U16 k, U16 *s)
{
    sim_axis_t *a = k < 4 && sim_card(c) ? sim_axis(c, at[c][k].cnt) : 0;
    if (!a) return -1;
    *s = a->cmp[2 + k % 2].count;
    return 0;
}
I16 _M114GL_set_axis_counter_param(U16 c, U16 ax, U16 m, U16 d) { SET("cnt_param", m, d); }
I16 _M114GL_set_axis_counter_value(U16 c, U16 ax, I32 v) { AX; cnt_off[c][ax] = v - a->pos; return 0; }
I16 _M114GL_get_axis_counter(U16 c, U16 ax, I32 *v) { AX; *v = (I32)(a->pos + cnt_off[c][ax]); return 0; }

/* card information and security */
I16 _M114GL_get_hardware_info(U16 c, uint8_t *v) { CARD; *v = 2; return 0; }
I16 _M114GL_get_card_series_number(U16 c, uint8_t *sn)
{ CARD; for (int i = 0; i < 8; i++) sn[i] = (c + 1) << 4 | i; return 0; }
I16 _M114GL_get_key_password(U16 c, uint8_t *p) { CARD; memcpy(p, key_pw[c], 8); return 0; }
I16 _M114GL_set_key_password(U16 c, const uint8_t *p) { CARD; memcpy(key_pw[c], p, 8); return 0; }
I16 _M114GL_set_card_product_key(U16 c, const uint8_t *k) { CARD; memcpy(product_key[c], k, 16); return 0; }
