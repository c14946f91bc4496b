/* Stands in for the M114G card driver (M114G_V1_x64.dll): the _m114g_* entry points the
 * project calls, mapped onto the shared axis model in sim.c. Axis numbers are card * 4 + axis;
 * the axis arrays of line2/line3/r_arc2 hold axes of the card (0-3). Every call returns 0, or -1
 * for a card or axis that is not installed; _m114g_initial returns 24 when it finds no card.
 * There is no hand panel: get_mof_status reports no axis or rate switch set.
 * motion_done: 0 stopped, 1 accelerating, 2 at speed, 3 decelerating.
 * io_status: bit 14 servo on (set_servo), bit 8 ERC (set_erc_on); no other input is wired.
 * Interrupt factor / status bits of this stand-in: 0x1 stop (end of move, stop, soft limit;
 * a soft-limit stop also sets error bit 0x1), 0x400 general comparator, 0x800 trigger
 * comparator, 0x1000 latch. Digital outputs: axis_output port 0, ttl_output port 1; the
 * inputs read back the outputs of the same card. */
#include "sim.h"
#include <math.h>

#define AX(n) sim_axis_t *a = sim_axn(n); if (!a) return -1
#define CARD(n) sim_card_t *c = sim_card(n); if (!c) return -1
#define SET(key, ...) do { AX(AxisNo); SIM_PUT(&a->set, key, __VA_ARGS__); return 0; } while (0)

typedef void (*m114g_cb)(short IntAxisNoInCard);

static void fire(int card, int axis)
{
    ((m114g_cb)sim_cards[card].cb)((short)(card * SIM_AXES + axis));
}

static const sim_family_t fam = {
    .fac_bit = { [SIM_EV_END] = 0x1, [SIM_EV_STOP] = 0x1, [SIM_EV_LIMIT] = 0x1,
                 [SIM_EV_CMP] = 0x400, [SIM_EV_TRG] = 0x800, [SIM_EV_LATCH] = 0x1000 },
    .ev_bit = { [SIM_EV_END] = 0x1, [SIM_EV_STOP] = 0x1, [SIM_EV_LIMIT] = 0x1,
                [SIM_EV_CMP] = 0x400, [SIM_EV_TRG] = 0x800, [SIM_EV_LATCH] = 0x1000 },
    .err_bit = { [SIM_EV_LIMIT] = 0x1 },
    .fire = fire,
};

short _m114g_initial(short *existCards)
{
    *existCards = (short)sim_open(&fam);
    return *existCards ? 0 : 24;
}

short _m114g_open_mnet(short cardNo) { CARD(cardNo); SIM_PUT(&c->set, "open_mnet", 1); return 0; }

/* Interrupts */
short _m114g_int_control(unsigned short cardNo, unsigned short intFlag) { CARD(cardNo); c->int_on = intFlag != 0; return 0; }
short _m114g_set_int_factor(short AxisNo, unsigned int int_factor) { AX(AxisNo); a->int_factor = int_factor; return 0; }
short _m114g_int_disable(short CardNo) { CARD(CardNo); c->int_on = 0; return 0; }
short _m114g_link_interrupt(short CardNo, m114g_cb f) { CARD(CardNo); c->cb = (void *)f; return 0; }

short _m114g_int_enable(short CardNo, void **phEvent)
{
    CARD(CardNo);
    sim_lock();
    if (!c->event)
        c->event = sim_event_new(0, 0);
    c->int_on = 1;
    sim_unlock();
    *phEvent = c->event;
    return 0;
}

short _m114g_get_int_status(short AxisNo, unsigned int *error_int_status, unsigned int *event_int_status)
{
    AX(AxisNo);
    *event_int_status = sim_int_take(a, error_int_status);
    return 0;
}

/* Settings kept for read-back */
short _m114g_set_pls_outmode(short AxisNo, short pls_outmode) { SET("pls_outmode", pls_outmode); }
short _m114g_set_pls_iptmode(short AxisNo, short pls_iptmode, short pls_logic) { SET("pls_iptmode", pls_iptmode, pls_logic); }
short _m114g_set_feedback_src(short AxisNo, short Src) { SET("feedback_src", Src); }
short _m114g_set_home_config(short AxisNo, short home_mode, short org_logic, short ez_logic, short ez_count, short erc_out)
{ SET("home_config", home_mode, org_logic, ez_logic, ez_count, erc_out); }
short _m114g_set_move_ratio(short AxisNo, double move_ratio) { SET("move_ratio", move_ratio); }
short _m114g_fix_speed_range(short AxisNo, double MaxVel) { SET("speed_range", 1, MaxVel); }
short _m114g_unfix_speed_range(short AxisNo) { SET("speed_range", 0, 0); }
short _m114g_set_alm(short AxisNo, short alm_logic, short alm_mode) { SET("alm", alm_logic, alm_mode); }
short _m114g_set_el(short AxisNo, short el_mode) { SET("el", el_mode); }
short _m114g_set_inp(short AxisNo, short inp_enable, short inp_logic) { SET("inp", inp_enable, inp_logic); }
short _m114g_set_erc(short AxisNo, short erc_logic, short erc_on_time) { SET("erc", erc_logic, erc_on_time); }
short _m114g_set_sd(short AxisNo, short enable, short sd_logic, short sd_latch, short sd_mode) { SET("sd", enable, sd_logic, sd_latch, sd_mode); }
short _m114g_set_ralm(short AxisNo, short on_off) { SET("ralm", on_off); }
short _m114g_set_auto_erc(short AxisNo, short auto_erc_logic) { SET("auto_erc", auto_erc_logic); }
short _m114g_set_erc_on(short AxisNo, short on_off) { SET("erc_on", on_off); }
short _m114g_set_ell(short AxisNo, short ell_logic) { SET("ell", ell_logic); }
short _m114g_set_ltc_logic(short AxisNo, short ltc_logic) { SET("ltc_logic", ltc_logic); }
short _m114g_set_pulser_iptmode(short AxisNo, short InputMode, short Inverse) { SET("pulser_iptmode", InputMode, Inverse); }
short _m114g_set_pulser_ratio(short AxisNo, short PDV, short PMG) { SET("pulser_ratio", PDV, PMG); }
short _m114g_set_mof_mpg_velocity(short AxisNo, double StrVel, double MaxVel, double Tacc, double Tdec)
{ SET("mof_mpg_velocity", StrVel, MaxVel, Tacc, Tdec); }
short _m114g_set_mof_step_velocity(short AxisNo, double StrVel, double MaxVel, double Tacc, double Tdec, short feedrate)
{ SET("mof_step_velocity", StrVel, MaxVel, Tacc, Tdec, feedrate); }
short _m114g_set_mof_jog_velocity(short AxisNo, double StrVel, double MaxVel, double Tacc, double Tdec, short feedrate)
{ SET("mof_jog_velocity", StrVel, MaxVel, Tacc, Tdec, feedrate); }
short _m114g_set_mof_config(short CardNo, short MOF_mode) { CARD(CardNo); SIM_PUT(&c->set, "mof_config", MOF_mode); return 0; }
short _m114g_manual_mpg(short CardNo, short MPG_axis_sel) { CARD(CardNo); SIM_PUT(&c->set, "manual_mpg", MPG_axis_sel); return 0; }
short _m114g_get_mof_status(short CardNo, unsigned short *MOF_sts)
{
    CARD(CardNo);
    *MOF_sts = 0;
    return 0;
}

short _m114g_set_servo(short AxisNo, short on_off) { AX(AxisNo); a->servo = on_off != 0; return 0; }
short _m114g_set_soft_limit(short AxisNo, int PLimit, int NLimit) { AX(AxisNo); a->plim = PLimit; a->nlim = NLimit; return 0; }
short _m114g_enable_soft_limit(short AxisNo, short Action)
{
    AX(AxisNo);
    SIM_PUT(&a->set, "soft_limit_action", Action);
    a->soft_on = 1;
    return 0;
}
short _m114g_disable_soft_limit(short AxisNo) { AX(AxisNo); a->soft_on = 0; return 0; }

/* Status and counters */
short _m114g_motion_done(short AxisNo) { AX(AxisNo); return (short)sim_phase(a); }
short _m114g_get_io_status(short AxisNo, unsigned short *io_sts)
{
    AX(AxisNo);
    *io_sts = (a->servo ? 0x4000 : 0) | (sim_val(&a->set, "erc_on", 0) ? 0x100 : 0);
    return 0;
}
short _m114g_get_position(short AxisNo, double *pos) { AX(AxisNo); *pos = a->pos; return 0; }
short _m114g_set_position(short AxisNo, double pos) { AX(AxisNo); a->pos = pos; return 0; }
short _m114g_get_command(short AxisNo, int *cmd) { AX(AxisNo); *cmd = (int)lround(a->cmd); return 0; }
short _m114g_set_command(short AxisNo, int cmd) { AX(AxisNo); a->cmd = cmd; return 0; }
short _m114g_get_error_counter(short AxisNo, short *error) { AX(AxisNo); *error = 0; return 0; }
short _m114g_reset_error_counter(short AxisNo) { AX(AxisNo); return 0; }
short _m114g_get_target_pos(short AxisNo, double *pos) { AX(AxisNo); *pos = a->target; return 0; }
short _m114g_reset_target_pos(short AxisNo, double pos) { AX(AxisNo); a->target = pos; return 0; }
short _m114g_get_current_speed(short AxisNo, double *speed) { AX(AxisNo); *speed = a->speed; return 0; }

/* Single-axis moves */
short _m114g_start_tr_move(short AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec)
{ return (short)sim_move(sim_axn(AxisNo), 1, Dist, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_ta_move(short AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec)
{ return (short)sim_move(sim_axn(AxisNo), 0, Pos, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_sr_move(short AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
{ return (short)sim_move(sim_axn(AxisNo), 1, Dist, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_sa_move(short AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
{ return (short)sim_move(sim_axn(AxisNo), 0, Pos, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_tv_move(short AxisNo, double StrVel, double MaxVel, double Tacc)
{ return (short)sim_vmove(sim_axn(AxisNo), StrVel, MaxVel, Tacc); }
short _m114g_sv_move(short AxisNo, double StrVel, double MaxVel, double Tacc, double SVacc)
{ return (short)sim_vmove(sim_axn(AxisNo), StrVel, MaxVel, Tacc); }
short _m114g_home_move(short AxisNo, double StrVel, double MaxVel, double Tacc)
{ return (short)sim_home(sim_axn(AxisNo), StrVel, MaxVel, Tacc); }
short _m114g_emg_stop(short AxisNo) { return (short)sim_stop(sim_axn(AxisNo), 0); }

/* Lines: n axes of the card, from the axis array or axes 0-3 */
static short line(short CardNo, const short *arr, int n, int rel, const double *v,
                  double StrVel, double MaxVel, double Tacc, double Tdec)
{
    sim_axis_t *ax[SIM_AXES];
    for (int i = 0; i < n; i++)
        ax[i] = sim_axis(CardNo, arr ? arr[i] : i);
    return (short)sim_line(ax, n, rel, v, StrVel, MaxVel, Tacc, Tdec);
}

short _m114g_start_tr_line2(short CardNo, short *AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec)
{ return line(CardNo, AxisArray, 2, 1, (double[]){ DistX, DistY }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_ta_line2(short CardNo, short *AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec)
{ return line(CardNo, AxisArray, 2, 0, (double[]){ PosX, PosY }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_sr_line2(short CardNo, short *AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
{ return line(CardNo, AxisArray, 2, 1, (double[]){ DistX, DistY }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_sa_line2(short CardNo, short *AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
{ return line(CardNo, AxisArray, 2, 0, (double[]){ PosX, PosY }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_tr_line3(short CardNo, short *AxisArray, double DistX, double DistY, double DistZ, double StrVel, double MaxVel, double Tacc, double Tdec)
{ return line(CardNo, AxisArray, 3, 1, (double[]){ DistX, DistY, DistZ }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_ta_line3(short CardNo, short *AxisArray, double PosX, double PosY, double PosZ, double StrVel, double MaxVel, double Tacc, double Tdec)
{ return line(CardNo, AxisArray, 3, 0, (double[]){ PosX, PosY, PosZ }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_sr_line3(short CardNo, short *AxisArray, double DistX, double DistY, double DistZ, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
{ return line(CardNo, AxisArray, 3, 1, (double[]){ DistX, DistY, DistZ }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_sa_line3(short CardNo, short *AxisArray, double PosX, double PosY, double PosZ, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
{ return line(CardNo, AxisArray, 3, 0, (double[]){ PosX, PosY, PosZ }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_tr_line4(short CardNo, double DistX, double DistY, double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec)
{ return line(CardNo, 0, 4, 1, (double[]){ DistX, DistY, DistZ, DistU }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_ta_line4(short CardNo, double PosX, double PosY, double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec)
{ return line(CardNo, 0, 4, 0, (double[]){ PosX, PosY, PosZ, PosU }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_sr_line4(short CardNo, double DistX, double DistY, double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
{ return line(CardNo, 0, 4, 1, (double[]){ DistX, DistY, DistZ, DistU }, StrVel, MaxVel, Tacc, Tdec); }
short _m114g_start_sa_line4(short CardNo, double PosX, double PosY, double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
{ return line(CardNo, 0, 4, 0, (double[]){ PosX, PosY, PosZ, PosU }, StrVel, MaxVel, Tacc, Tdec); }

/* Arcs: DIR 0 clockwise, else counterclockwise; offsets relative to the start */
short _m114g_start_r_arc2(short CardNo, short *AxisArray, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, short DIR, double MaxVel)
{
    sim_axis_t *ax[2] = { sim_axis(CardNo, AxisArray[0]), sim_axis(CardNo, AxisArray[1]) };
    return (short)sim_arc(ax, 2, 1, OffsetCx, OffsetCy, OffsetEx, OffsetEy, DIR != 0, 0, MaxVel, MaxVel, 0, 0);
}
short _m114g_start_tr_arc_xyz(short CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, short DIR, double StrVel, double MaxVel, double Tacc, double Tdec)
{
    sim_axis_t *ax[3] = { sim_axis(CardNo, 0), sim_axis(CardNo, 1), sim_axis(CardNo, 2) };
    return (short)sim_arc(ax, 3, 1, OffsetCx, OffsetCy, OffsetEx, OffsetEy, DIR != 0, (double[]){ 0, 0, DistZ },
                          StrVel, MaxVel, Tacc, Tdec);
}

/* Digital I/O: the inputs read back the outputs of the same card */
static short out(short CardNo, int port, short Ch_No, short value)
{
    CARD(CardNo);
    sim_lock();
    c->dout[port] = value ? c->dout[port] | 1u << (Ch_No & 31) : c->dout[port] & ~(1u << (Ch_No & 31));
    sim_unlock();
    return 0;
}
short _m114g_axis_output(short CardNo, short Ch_No, short value) { return out(CardNo, 0, Ch_No, value); }
short _m114g_ttl_output(short CardNo, short Ch_No, short value) { return out(CardNo, 1, Ch_No, value); }
short _m114g_axis_input(short CardNo, short *input_sts) { CARD(CardNo); *input_sts = (short)c->dout[0]; return 0; }
short _m114g_ttl_input(short CardNo, short *input_sts) { CARD(CardNo); *input_sts = (short)c->dout[1]; return 0; }
