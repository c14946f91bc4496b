/*
 * Binds the native PCI_M314.dll for a multi-axis motion card through static P/Invoke stubs, each
 * EntryPoint naming the exported C symbol while the C# name is only a managed alias. Callers
 * address an axis by card and axis number, set signal logic and pulse modes, start single-axis,
 * interpolated or velocity moves, then read counters and status back through ref parameters that
 * the native side writes. An interrupt path hands a managed delegate to the driver, which calls it
 * back with a card and axis. No state is kept on the managed side.
 */
using System;
using System.Runtime.InteropServices;

// Card revision codes reported by CS_m314_get_cardVer.
public enum EnumVersion { Rev_A, Rev_B, Rev_A1, Rev_B1 }

namespace PCI_M314
{
    /// <summary>
    /// Has no fields or instance members, so it is used only through its static externs. Each
    /// method returns the driver's Int16 status code unchanged and nothing here checks it, so
    /// callers must test it themselves.
    /// </summary>
    public class CPCI_M314
    {
        /// <summary>
        /// Shared by every DllImport below, so changing it retargets the whole class. The runtime
        /// loads the library lazily on the first extern call, so a missing DLL surfaces there as
        /// DllNotFoundException, and a missing export as EntryPointNotFoundException for that one
        /// method, not when the class loads.
        /// </summary>
        private const string card_dllname = "PCI_M314.dll";

        // Called by the driver on an interrupt of one axis once linked by CS_m314_link_interrupt.
        public delegate void PM314UserCbk(UInt16 CardNo, UInt16 AxisNo);

        /// <summary>
        /// The ref parameter is marshaled as a pointer to the caller's UInt16, so the driver writes
        /// its value into that variable during the call. Parameter widths here and below must match
        /// the native prototypes exactly, because the marshaler trusts these declarations and a
        /// size mismatch garbles arguments instead of failing.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_open")]
        public static extern Int16 CS_m314_open(ref UInt16 existCards);
        /// <summary>
        /// io_sts receives one UInt16 status word for the axis; the meaning of its bits is defined
        /// by the driver, not here.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_get_io_status")]
        public static extern Int16 CS_m314_get_io_status(UInt16 CardNo, UInt16 AxisNo, ref UInt16 io_sts);
        /// <summary>
        /// MC_done is written by the driver, giving a value that can be polled for the axis
        /// alongside the interrupt status read by get_int_status.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_motion_done")]
        public static extern Int16 CS_m314_motion_done(UInt16 CardNo, UInt16 AxisNo, ref UInt16 MC_done);
        /// <summary>
        /// The set_ calls from here through set_ltc_src pass Int16 codes by value for one axis; the
        /// meaning of each code is defined by the driver, and this class passes any value through
        /// unchecked.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_set_alm")]
        public static extern Int16 CS_m314_set_alm(UInt16 CardNo, UInt16 AxisNo, Int16 alm_logic, Int16 alm_mode);
        [DllImport(card_dllname, EntryPoint = "_m314_set_inp")]
        public static extern Int16 CS_m314_set_inp(UInt16 CardNo, UInt16 AxisNo, Int16 inp_enable, Int16 inp_logic);
        [DllImport(card_dllname, EntryPoint = "_m314_set_erc")]
        public static extern Int16 CS_m314_set_erc(UInt16 CardNo, UInt16 AxisNo, Int16 erc_count);
        [DllImport(card_dllname, EntryPoint = "_m314_set_servo")]
        public static extern Int16 CS_m314_set_servo(UInt16 CardNo, UInt16 AxisNo, Int16 on_off);
        [DllImport(card_dllname, EntryPoint = "_m314_set_ralm")]
        public static extern Int16 CS_m314_set_ralm(UInt16 CardNo, UInt16 AxisNo, Int16 on_off);
        [DllImport(card_dllname, EntryPoint = "_m314_set_erc_on")]
        public static extern Int16 CS_m314_set_erc_on(UInt16 CardNo, UInt16 AxisNo, Int16 on_off);
        [DllImport(card_dllname, EntryPoint = "_m314_set_ell")]
        public static extern Int16 CS_m314_set_ell(UInt16 CardNo, UInt16 AxisNo, Int16 ell_logic);
        [DllImport(card_dllname, EntryPoint = "_m314_set_org")]
        public static extern Int16 CS_m314_set_org(UInt16 CardNo, UInt16 AxisNo, Int16 org_logic);
        [DllImport(card_dllname, EntryPoint = "_m314_set_ez")]
        public static extern Int16 CS_m314_set_ez(UInt16 CardNo, UInt16 AxisNo, Int16 ez_logic);
        /// <summary>
        /// Takes org_logic and ez_logic just as set_org and set_ez do, plus a mode and count, all
        /// in one call.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_set_home_config")]
        public static extern Int16 CS_m314_set_home_config(UInt16 CardNo, UInt16 AxisNo, Int16 home_mode, Int16 org_logic, Int16 ez_logic, Int16 ez_count);
        [DllImport(card_dllname, EntryPoint = "_m314_set_sd")]
        public static extern Int16 CS_m314_set_sd(UInt16 CardNo, UInt16 AxisNo, Int16 enable, Int16 sd_logic, Int16 sd_mode);
        [DllImport(card_dllname, EntryPoint = "_m314_set_ltc_logic")]
        public static extern Int16 CS_m314_set_ltc_logic(UInt16 CardNo, UInt16 AxisNo, Int16 ltc_logic);
        [DllImport(card_dllname, EntryPoint = "_m314_set_ltc_src")]
        public static extern Int16 CS_m314_set_ltc_src(UInt16 CardNo, UInt16 AxisNo, Int16 ltc_src);
        /// <summary>
        /// ltc_pos receives the latched position as a double, while the clr flag is passed by value
        /// with the read.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_get_ltc_position_manual_clr")]
        public static extern Int16 CS_m314_get_ltc_position_manual_clr(UInt16 CardNo, UInt16 AxisNo, ref double ltc_pos, UInt16 clr);
        [DllImport(card_dllname, EntryPoint = "_m314_set_pls_outmode")]
        public static extern Int16 CS_m314_set_pls_outmode(UInt16 CardNo, UInt16 AxisNo, Int16 pls_outmode);
        [DllImport(card_dllname, EntryPoint = "_m314_set_pls_outfastmode")]
        public static extern Int16 CS_m314_set_pls_outfastmode(UInt16 CardNo, UInt16 AxisNo, Int16 fastmode);
        [DllImport(card_dllname, EntryPoint = "_m314_set_pls_outwidth")]
        public static extern Int16 CS_m314_set_pls_outwidth(UInt16 CardNo, UInt16 AxisNo, Int16 width);
        /// <summary>
        /// numerator and denominator are Int16, so a ratio term above 32767 cannot be expressed:
        /// 40000 needs an explicit cast and arrives as 40000 - 65536 = -25536.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_set_electronic_cam")]
        public static extern Int16 CS_m314_set_electronic_cam(UInt16 CardNo, UInt16 AxisNo, Int16 numerator, Int16 denominator, Int16 enable);
        [DllImport(card_dllname, EntryPoint = "_m314_set_feedback_src")]
        public static extern Int16 CS_m314_set_feedback_src(UInt16 CardNo, UInt16 AxisNo, Int16 Src);
        [DllImport(card_dllname, EntryPoint = "_m314_set_pls_iptmode")]
        public static extern Int16 CS_m314_set_pls_iptmode(UInt16 CardNo, UInt16 AxisNo, Int16 pls_iptmode, Int16 pls_logic);
        /// <summary>
        /// move_ratio crosses as a double, unlike the Int16 codes of the neighbouring set_ calls.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_set_move_ratio")]
        public static extern Int16 CS_m314_set_move_ratio(UInt16 CardNo, UInt16 AxisNo, double move_ratio);
        [DllImport(card_dllname, EntryPoint = "_m314_set_int_factor")]
        public static extern Int16 CS_m314_set_int_factor(UInt16 CardNo, UInt16 AxisNo, UInt16 int_factor);
        [DllImport(card_dllname, EntryPoint = "_m314_int_enable")]
        public static extern Int16 CS_m314_int_enable(UInt16 CardNo, UInt16 AxisNo);
        /// <summary>
        /// The delegate is marshaled to a native function pointer that stays valid only while the
        /// managed delegate is reachable, and this declaration keeps no reference to it, so the
        /// caller has to hold one, for example in a static field, as long as the driver may call
        /// it. Neither this import nor the delegate sets a calling convention, so both use the
        /// platform default. The callback runs on the thread the driver calls it from.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_link_interrupt")]
        public static extern Int16 CS_m314_link_interrupt(UInt16 CardNo, PM314UserCbk callbackAddr);
        [DllImport(card_dllname, EntryPoint = "_m314_get_int_status")]
        public static extern Int16 CS_m314_get_int_status(UInt16 CardNo, UInt16 AxisNo, ref UInt16 event_int_status);
        /// <summary>
        /// The velocity-style moves take no distance or position, only Int32 start and maximum
        /// velocity, an acceleration time as double and an Int16 direction code.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_tv_move")]
        public static extern Int16 CS_m314_tv_move(UInt16 CardNo, UInt16 AxisNo, Int32 StrVel, Int32 MaxVel, double Tacc, Int16 Dir);
        [DllImport(card_dllname, EntryPoint = "_m314_sv_move")]
        public static extern Int16 CS_m314_sv_move(UInt16 CardNo, UInt16 AxisNo, Int32 StrVel, Int32 MaxVel, double Tacc, Int16 Dir);
        [DllImport(card_dllname, EntryPoint = "_m314_home_move")]
        public static extern Int16 CS_m314_home_move(UInt16 CardNo, UInt16 AxisNo, Int32 StrVel, Int32 MaxVel, double Tacc, Int16 Dir);
        /// <summary>
        /// The four single-axis start calls share one shape: one Int32 target (Dist for tr and sr,
        /// Pos for ta and sa), then start and maximum velocity and separate acceleration and
        /// deceleration times; an Int32 target cannot exceed 2,147,483,647.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_start_tr_move")]
        public static extern Int16 CS_m314_start_tr_move(UInt16 CardNo, UInt16 AxisNo, Int32 Dist, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_sr_move")]
        public static extern Int16 CS_m314_start_sr_move(UInt16 CardNo, UInt16 AxisNo, Int32 Dist, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_ta_move")]
        public static extern Int16 CS_m314_start_ta_move(UInt16 CardNo, UInt16 AxisNo, Int32 Pos, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_sa_move")]
        public static extern Int16 CS_m314_start_sa_move(UInt16 CardNo, UInt16 AxisNo, Int32 Pos, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        /// <summary>
        /// AxisArray is passed by ref, which marshals as a pointer to one UInt16. To give the
        /// driver several axis numbers, pass ref axes[0] of a UInt16 array so the pointer reaches
        /// the following elements, two for the _xy forms and three for the _xyz forms; a lone local
        /// variable gives it only one valid element.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_start_tr_move_xy")]
        public static extern Int16 CS_m314_start_tr_move_xy(UInt16 CardNo, ref UInt16 AxisArray, Int32 DistX, Int32 DistY, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_sr_move_xy")]
        public static extern Int16 CS_m314_start_sr_move_xy(UInt16 CardNo, ref UInt16 AxisArray, Int32 DistX, Int32 DistY, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_ta_move_xy")]
        public static extern Int16 CS_m314_start_ta_move_xy(UInt16 CardNo, ref UInt16 AxisArray, Int32 PosX, Int32 PosY, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_sa_move_xy")]
        public static extern Int16 CS_m314_start_sa_move_xy(UInt16 CardNo, ref UInt16 AxisArray, Int32 PosX, Int32 PosY, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_tr_move_xyz")]
        public static extern Int16 CS_m314_start_tr_move_xyz(UInt16 CardNo, ref UInt16 AxisArray, Int32 DistX, Int32 DistY, Int32 DistZ, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_sr_move_xyz")]
        public static extern Int16 CS_m314_start_sr_move_xyz(UInt16 CardNo, ref UInt16 AxisArray, Int32 DistX, Int32 DistY, Int32 DistZ, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_ta_move_xyz")]
        public static extern Int16 CS_m314_start_ta_move_xyz(UInt16 CardNo, ref UInt16 AxisArray, Int32 PosX, Int32 PosY, Int32 PosZ, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        [DllImport(card_dllname, EntryPoint = "_m314_start_sa_move_xyz")]
        public static extern Int16 CS_m314_start_sa_move_xyz(UInt16 CardNo, ref UInt16 AxisArray, Int32 PosX, Int32 PosY, Int32 PosZ, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        /// <summary>
        /// Uses the same AxisArray convention, with center offsets, depth, pitch and an Int16 Dir
        /// ahead of the usual velocity profile.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_start_tr_heli_xy")]
        public static extern Int16 CS_m314_start_tr_heli_xy(UInt16 CardNo, ref UInt16 AxisArray, Int32 OffsetCx, Int32 OffsetCy, Int32 Depth, Int32 Pitch, Int16 Dir, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec);
        /// <summary>
        /// The command is read and written as Int32 while get_position and set_position use double,
        /// so values moved between them need conversion.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_get_command")]
        public static extern Int16 CS_m314_get_command(UInt16 CardNo, UInt16 AxisNo, ref Int32 cmd);
        [DllImport(card_dllname, EntryPoint = "_m314_set_command")]
        public static extern Int16 CS_m314_set_command(UInt16 CardNo, UInt16 AxisNo, Int32 cmd);
        [DllImport(card_dllname, EntryPoint = "_m314_get_position")]
        public static extern Int16 CS_m314_get_position(UInt16 CardNo, UInt16 AxisNo, ref double pos);
        [DllImport(card_dllname, EntryPoint = "_m314_set_position")]
        public static extern Int16 CS_m314_set_position(UInt16 CardNo, UInt16 AxisNo, double pos);
        /// <summary>
        /// error comes back as Int16, narrower than the other readbacks.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_get_error_counter")]
        public static extern Int16 CS_m314_get_error_counter(UInt16 CardNo, UInt16 AxisNo, ref Int16 error);
        [DllImport(card_dllname, EntryPoint = "_m314_reset_error_counter")]
        public static extern Int16 CS_m314_reset_error_counter(UInt16 CardNo, UInt16 AxisNo);
        /// <summary>
        /// The target is read as a double into pos, and reset_target_pos takes the new value by
        /// value.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_get_target_pos")]
        public static extern Int16 CS_m314_get_target_pos(UInt16 CardNo, UInt16 AxisNo, ref double pos);
        [DllImport(card_dllname, EntryPoint = "_m314_reset_target_pos")]
        public static extern Int16 CS_m314_reset_target_pos(UInt16 CardNo, UInt16 AxisNo, double pos);
        /// <summary>
        /// speed is written into the caller's double.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_get_current_speed")]
        public static extern Int16 CS_m314_get_current_speed(UInt16 CardNo, UInt16 AxisNo, ref double speed);
        [DllImport(card_dllname, EntryPoint = "_m314_emg_stop")]
        public static extern Int16 CS_m314_emg_stop(UInt16 CardNo, UInt16 AxisNo);
        /// <summary>
        /// The limits are Int32 like move targets; setting them, enabling them with an Action code
        /// and disabling them are three separate calls.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_set_soft_limit")]
        public static extern Int16 CS_m314_set_soft_limit(UInt16 CardNo, UInt16 AxisNo, Int32 PLimit, Int32 NLimit);
        [DllImport(card_dllname, EntryPoint = "_m314_enable_soft_limit")]
        public static extern Int16 CS_m314_enable_soft_limit(UInt16 CardNo, UInt16 AxisNo, Int16 Action);
        [DllImport(card_dllname, EntryPoint = "_m314_disable_soft_limit")]
        public static extern Int16 CS_m314_disable_soft_limit(UInt16 CardNo, UInt16 AxisNo);
        /// <summary>
        /// Despite the set_ prefix this takes on_off by ref, so the driver may write into the
        /// caller's variable, unlike dio_output and set_dio_output, which take on_off by value.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_set_dio_input")]
        public static extern Int16 CS_m314_set_dio_input(UInt16 CardNo, UInt16 ChannelNo, ref UInt16 on_off);
        [DllImport(card_dllname, EntryPoint = "_m314_dio_output")]
        public static extern Int16 CS_m314_dio_output(UInt16 CardNo, UInt16 ChannelNo, UInt16 on_off);
        [DllImport(card_dllname, EntryPoint = "_m314_set_dio_output")]
        public static extern Int16 CS_m314_set_dio_output(UInt16 CardNo, UInt16 ChannelNo, UInt16 on_off);
        /// <summary>
        /// The trigger and compare calls from here on address a Channel, not an axis.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_set_trigger_enable")]
        public static extern Int16 CS_m314_set_trigger_enable(UInt16 CardNo, UInt16 Channel, UInt16 enable);
        [DllImport(card_dllname, EntryPoint = "_m314_set_trigger_src")]
        public static extern Int16 CS_m314_set_trigger_src(UInt16 CardNo, UInt16 Channel, UInt16 source, UInt16 outsel, UInt16 pulsewidth);
        /// <summary>
        /// Start and End are Int16, so a compare window given here is limited to -32768 through
        /// 32767, unlike the Int32 move targets.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_position_cmp")]
        public static extern Int16 CS_m314_position_cmp(UInt16 CardNo, UInt16 Channel, Int16 Start, Int16 End, UInt16 Interval);
        /// <summary>
        /// Table follows the same ref-to-first-element rule: pass ref table[0] of an Int32 array.
        /// Only a pointer crosses, so nothing here checks that the array holds at least Count
        /// entries.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_position_cmp_table")]
        public static extern Int16 CS_m314_position_cmp_table(UInt16 CardNo, UInt16 Channel, ref Int32 Table, Int32 Count, Int32 Address);
        /// <summary>
        /// Count is a UInt32 while Interval stays UInt16.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_position_cmp_high_speed")]
        public static extern Int16 CS_m314_position_cmp_high_speed(UInt16 CardNo, UInt16 Channel, Int16 Start, Int16 Dir, UInt16 Interval, UInt32 Count);
        [DllImport(card_dllname, EntryPoint = "_m314_position_cmp_level")]
        public static extern Int16 CS_m314_position_cmp_level(UInt16 CardNo, UInt16 Channel, Int16 Start, Int16 End, UInt16 Interval, UInt16 Level);
        [DllImport(card_dllname, EntryPoint = "_m314_cmp_oneshut")]
        public static extern Int16 CS_m314_cmp_oneshut(UInt16 CardNo, UInt16 Channel);
        [DllImport(card_dllname, EntryPoint = "_m314_cmp_gpio")]
        public static extern Int16 CS_m314_cmp_gpio(UInt16 CardNo, UInt16 Channel, UInt16 on_off);
        /// <summary>
        /// count is written into the caller's Int32.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_get_trigger_cnt")]
        public static extern Int16 CS_m314_get_trigger_cnt(UInt16 CardNo, UInt16 Channel, ref Int32 count);
        /// <summary>
        /// CardVer is written as a raw UInt16; casting it to EnumVersion maps 0 to Rev_A, 1 to
        /// Rev_B, 2 to Rev_A1 and 3 to Rev_B1 by default enum numbering, and any other value casts
        /// without error to an unnamed member.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_get_cardVer")]
        public static extern Int16 CS_m314_get_cardVer(UInt16 CardNo, ref UInt16 CardVer);
        /// <summary>
        /// FirmwareVer is returned as a raw UInt16 with no enum mapping.
        /// </summary>
        [DllImport(card_dllname, EntryPoint = "_m314_get_firmwarever")]
        public static extern Int16 CS_m314_get_firmwarever(UInt16 CardNo, ref UInt16 FirmwareVer);
    }
}
