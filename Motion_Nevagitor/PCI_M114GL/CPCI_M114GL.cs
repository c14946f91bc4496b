/*
 * Declares the managed entry points for a native motion-control card library, plus four kernel32
 * event and wait functions, so .NET code can drive the card through platform invoke. Every member
 * is static and the class keeps no state of its own; card state lives inside the native library,
 * which most calls address by a card number and many also by an axis number. Each card function
 * returns an Int16 status that the runtime hands back unchanged and never turns into an exception,
 * so callers must check it themselves. Results come back through ref parameters, caller-allocated
 * arrays or the return value itself. Interrupts reach managed code either as an event handle to
 * wait on or as a callback delegate registered with the library.
 */
using System;
using System.Windows.Forms;

namespace PCI_M114GL
{
    /// <summary>
    /// Only static members and one nested delegate type are declared, so no instance is needed.
    /// Each method is a bare extern bound to the export named in its EntryPoint, and none adds
    /// argument checks, so out-of-range axis, flag or mode values go straight to the native code.
    /// </summary>
    public class CPCI_M114GL
    {

        /// <summary>
        /// Being a const, the name can appear inside every DllImport attribute below. The runtime
        /// loads the library on the first call to any of these methods. A missing file surfaces as
        /// DllNotFoundException at that first call, and a library built for the wrong process
        /// bitness surfaces as BadImageFormatException, rather than either happening when the class
        /// is first touched.
        /// </summary>
        private const string card_dllname = "PCI_M114GLC_X64.dll";

        /// <summary>
        /// Signature the native library calls back with once registered through CS_M114GL_int_link.
        /// Because of SizeConst = 4, each byte parameter arrives as a four-element managed array
        /// built from a native pointer. The handler runs on whatever thread the native code calls
        /// from, so touching Windows Forms controls there needs Control.Invoke.
        /// </summary>
        public delegate void PM114GLUserCbk(UInt16 CardNo, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeConst = 4)] byte[] Param1, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray, SizeConst = 4)] byte[] Param2);

        /// <summary>
        /// Win32 value for an unlimited wait. WaitForSingleObject below takes an int, so this
        /// UInt32 has to be converted with unchecked((int)INFINITE), which yields -1, the same bit
        /// pattern the API expects.
        /// </summary>
        public static UInt32 INFINITE = 0xFFFFFFFF;
        /// <summary>
        /// WaitForSingleObject returns this when the waited handle became signalled; any other
        /// result means a timeout, an abandoned handle or a failure.
        /// </summary>
        public static int WAIT_OBJECT_0 = 0;

        /// <summary>
        /// Blocks the calling thread until the handle is signalled or the millisecond timeout runs
        /// out; 0 polls without blocking. SetLastError = true lets Marshal.GetLastWin32Error report
        /// why a failed wait happened. ExactSpelling skips the A/W suffix lookup, since this export
        /// has no such variants. Called on the UI thread, it freezes the form for the whole wait.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("kernel32", SetLastError = true, ExactSpelling = true)]
        public static extern int WaitForSingleObject(IntPtr handle, int milliseconds);


        //--------------------------------------------------------------------------
        [System.Runtime.InteropServices.DllImport("kernel32.dll")]
        public static extern IntPtr CreateEvent(ref int lpEventAttributes, bool bManualReset, bool bInitialState, string lpName);

        //--------------------------------------------------------------------------
        [System.Runtime.InteropServices.DllImport("kernel32.dll")]
        public static extern bool ResetEvent(IntPtr hEvent);

        //--------------------------------------------------------------------------
        [System.Runtime.InteropServices.DllImport("kernel32.dll")]
        public static extern bool SetEvent(IntPtr hEvent);

        /// <summary>
        /// Writes the number of cards found into existcards through the ref. Because the parameter
        /// is ref, C# requires the variable to be assigned before the call, even though only the
        /// native side's value matters afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_open")]
        public static extern Int16 CS_M114GL_open(ref Int16 existcards);

        /// <summary>
        /// Takes no card number, so whatever it releases is chosen inside the native library rather
        /// than per card.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_close")]
        public static extern Int16 CS_M114GL_close();

        /// <summary>
        /// Per-card call taking only the card number. Like the setters below, it reports the
        /// outcome solely through its Int16 return.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_initial")]
        public static extern Int16 CS_M114GL_initial(UInt16 SwitchCardNo);

        /// <summary>
        /// Has the same single-argument shape as CS_M114GL_initial. Nothing in this wrapper
        /// requires either call to come before the other, so any ordering rule belongs to the
        /// native library.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_open_mnet")]
        public static extern Int16 CS_M114GL_open_mnet(UInt16 SwitchCardNo);

        /// <summary>
        /// Writes a ring number into RingNo through the ref. The first parameter is named
        /// CardSwitchNo where the rest use SwitchCardNo, but P/Invoke binds arguments by position,
        /// so the name has no effect on the call.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_start_ring_num")]
        public static extern Int16 CS_M114GL_get_start_ring_num(UInt16 CardSwitchNo, ref UInt16 RingNo);

        /// <summary>
        /// commSpd is a plain UInt16 handed over unchanged; which numbers are accepted is decided
        /// by the native side and reported through the status.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_ring_config")]
        public static extern Int16 CS_M114GL_set_ring_config(UInt16 SwitchCardNo, UInt16 commSpd);

        /// <summary>
        /// Reads a per-axis UInt16 into io_sts through the ref. It is the first of many calls that
        /// pair the card number with an AxisNo.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_io_status")]
        public static extern Int16 CS_M114GL_get_io_status(UInt16 SwitchCardNo, UInt16 AxisNo, ref UInt16 io_sts);

        /// <summary>
        /// Unlike the getters around it, this has no ref parameter: its answer is the Int16 return
        /// itself, so a polling loop inspects the return value directly instead of an out variable.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_motion_done")]
        public static extern Int16 CS_M114GL_motion_done(UInt16 SwitchCardNo, UInt16 AxisNo);

        /// <summary>
        /// Begins the per-axis signal configuration setters. Each passes its UInt16 logic or mode
        /// values straight through with no C# range check, so a value such as 2 given where only 0
        /// and 1 make sense is caught, if at all, by the native status.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_alm")]
        public static extern Int16 CS_M114GL_set_alm(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 alm_logic, UInt16 alm_mode);

        /// <summary>
        /// Takes a single mode value, where CS_M114GL_set_alm takes both a logic and a mode; the
        /// two settings are made by separate calls.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_el")]
        public static extern Int16 CS_M114GL_set_el(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 el_mode);

        /// <summary>
        /// inp_enable and inp_logic travel together, so changing only the logic still means passing
        /// the current enable value again; the wrapper keeps no copy of either.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_inp")]
        public static extern Int16 CS_M114GL_set_inp(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 inp_enable, UInt16 inp_logic);

        /// <summary>
        /// erc_on_time is a UInt16, so the largest value this signature can carry is 65535.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_erc")]
        public static extern Int16 CS_M114GL_set_erc(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 erc_logic, UInt16 erc_on_time);

        /// <summary>
        /// Switches the servo output for one axis. The move calls below do not check that this was
        /// done first; any such requirement is enforced natively or not at all.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_servo")]
        public static extern Int16 CS_M114GL_set_servo(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 on_off);

        /// <summary>
        /// Four separate UInt16 flags follow the axis number. Since they share one type, swapping
        /// enable and sd_logic, or sd_latch and sd_mode, compiles silently and changes the meaning.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_sd")]
        public static extern Int16 CS_M114GL_set_sd(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 enable, UInt16 sd_logic, UInt16 sd_latch, UInt16 sd_mode);

        /// <summary>
        /// Takes only an on_off value for the axis, with no logic or mode argument.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_ralm")]
        public static extern Int16 CS_M114GL_set_ralm(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 on_off);

        /// <summary>
        /// Sets a logic value for automatic erc output, separate from the logic and on-time given
        /// to CS_M114GL_set_erc.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_auto_erc")]
        public static extern Int16 CS_M114GL_set_auto_erc(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 auto_erc_logic);

        /// <summary>
        /// Drives the erc output directly by on_off. CS_M114GL_set_erc and CS_M114GL_set_auto_erc
        /// configure the same signal through their own separate calls.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_erc_on")]
        public static extern Int16 CS_M114GL_set_erc_on(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 on_off);

        /// <summary>
        /// Configures ell with one logic value, independent of the mode passed to CS_M114GL_set_el.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_ell")]
        public static extern Int16 CS_M114GL_set_ell(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 ell_logic);

        /// <summary>
        /// Per-axis on_off for the mechanical input filter. It closes the configuration setters;
        /// the counter and position accessors follow.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_mechanical_input_filter")]
        public static extern Int16 CS_M114GL_set_mechanical_input_filter(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 on_off);
        //-------------------------------------------------------------------------
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_position")]
        public static extern Int16 CS_M114GL_get_position(UInt16 SwitchCardNo, UInt16 AxisNo, ref double pos);

        /// <summary>
        /// Writes the axis position as a double. Its pair CS_M114GL_get_position reads back through
        /// a ref double of the same type, so a set-then-get round trip loses no precision in the
        /// managed layer.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_position")]
        public static extern Int16 CS_M114GL_set_position(UInt16 SwitchCardNo, UInt16 AxisNo, double pos);

        /// <summary>
        /// The command counter crosses as a 32-bit int, unlike the position's double, so it holds
        /// only whole values from -2,147,483,648 to 2,147,483,647.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_command")]
        public static extern Int16 CS_M114GL_get_command(UInt16 SwitchCardNo, UInt16 AxisNo, ref int cmd);

        /// <summary>
        /// A double or long must be cast to int before it is passed here. The cast truncates
        /// fractions, so (int)2.9 is 2, and under unchecked conversion a long beyond the int range
        /// wraps around.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_command")]
        public static extern Int16 CS_M114GL_set_command(UInt16 SwitchCardNo, UInt16 AxisNo, int cmd);

        /// <summary>
        /// The error counter comes back as Int16, so the value received in managed code always lies
        /// between -32768 and 32767.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_error_counter")]
        public static extern Int16 CS_M114GL_get_error_counter(UInt16 SwitchCardNo, UInt16 AxisNo, ref Int16 error);

        /// <summary>
        /// Takes no value, unlike CS_M114GL_set_command or CS_M114GL_set_position, so it cannot
        /// load an arbitrary number into the counter.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_reset_error_counter")]
        public static extern Int16 CS_M114GL_reset_error_counter(UInt16 SwitchCardNo, UInt16 AxisNo);

        /// <summary>
        /// Reads the general counter as a double through the ref. It is the read side of
        /// CS_M114GL_set_general_counter.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_general_counter")]
        public static extern Int16 CS_M114GL_get_general_counter(UInt16 SwitchCardNo, UInt16 AxisNo, ref double GetValue);

        /// <summary>
        /// CntSrc is the only source selector in this class typed Int16 rather than UInt16, so a
        /// UInt16 variable must be cast. The same call both picks the source and loads SetValue.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_general_counter")]
        public static extern Int16 CS_M114GL_set_general_counter(UInt16 SwitchCardNo, UInt16 AxisNo, Int16 CntSrc, double SetValue);

        /// <summary>
        /// Target position is read and written as a double, the same type the Pos argument of the
        /// move calls uses.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_target_pos")]
        public static extern Int16 CS_M114GL_get_target_pos(UInt16 SwitchCardNo, UInt16 AxisNo, ref double pos);

        /// <summary>
        /// Writes the target position without starting any motion of its own. The move calls set
        /// their own Pos or Dist independently.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_target_pos")]
        public static extern Int16 CS_M114GL_set_target_pos(UInt16 SwitchCardNo, UInt16 AxisNo, double Pos);

        /// <summary>
        /// rest_command comes back through the ref as an int, the same width as the command
        /// counter.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_rest_command")]
        public static extern Int16 CS_M114GL_get_rest_command(UInt16 SwitchCardNo, UInt16 AxisNo, ref int rest_command);

        /// <summary>
        /// Despite the check_ prefix, the answer arrives through the ref int rdp_command, with the
        /// Int16 return left for status.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_check_rdp")]
        public static extern Int16 CS_M114GL_check_rdp(UInt16 SwitchCardNo, UInt16 AxisNo, ref int rdp_command);

        //-------------------------------------------------------------------------
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_pls_outmode")]
        public static extern Int16 CS_M114GL_set_pls_outmode(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 pls_outmode);
        /// <summary>
        /// Sets the pulse input mode and its logic in one call; the output side has its own
        /// single-value setter, CS_M114GL_set_pls_outmode.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_pls_iptmode")]
        public static extern Int16 CS_M114GL_set_pls_iptmode(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 pls_iptmode, UInt16 pls_logic);
        /// <summary>
        /// Selects the feedback source for one axis with a single UInt16 Src.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_feedback_src")]
        public static extern Int16 CS_M114GL_set_feedback_src(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 Src);

        /// <summary>
        /// After the card and axis come five UInt16 values: home_mode, org_logic, ez_logic,
        /// ez_count and erc_out. Because they all share one type, a misordered argument compiles
        /// silently.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_home_config")]
        public static extern Int16 CS_M114GL_set_home_config(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 home_mode, UInt16 org_logic, UInt16 ez_logic, UInt16 ez_count, UInt16 erc_out);
        /// <summary>
        /// Home moves take StrVel, MaxVel and Tacc as doubles but no distance or position, so no
        /// end point is passed from managed code.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_home_move")]
        public static extern Int16 CS_M114GL_home_move(UInt16 SwitchCardNo, UInt16 AxisNo, double StrVel, double MaxVel, double Tacc);
        /// <summary>
        /// Same three motion arguments as CS_M114GL_home_move, in the same order.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_escape_home")]
        public static extern Int16 CS_M114GL_escape_home(UInt16 SwitchCardNo, UInt16 AxisNo, double StrVel, double MaxVel, double Tacc);
        /// <summary>
        /// Adds ORGOffset to the home_move arguments, making it the only homing call declared here
        /// that takes an offset.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_home_search")]
        public static extern Int16 CS_M114GL_home_search(UInt16 SwitchCardNo, UInt16 AxisNo, double StrVel, double MaxVel, double Tacc, double ORGOffset);

        //-------------------------------------------------------------------------
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_move")]
        public static extern Int16 CS_M114GL_start_tr_move(UInt16 SwitchCardNo, UInt16 AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Takes Pos where CS_M114GL_start_tr_move takes Dist; otherwise both carry StrVel, MaxVel,
        /// Tacc and Tdec in the same order.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_move")]
        public static extern Int16 CS_M114GL_start_ta_move(UInt16 SwitchCardNo, UInt16 AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Adds SVacc and SVdec after Tdec, giving seven doubles after the axis number. Positional
        /// mistakes among them are not caught by the compiler.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sr_move")]
        public static extern Int16 CS_M114GL_start_sr_move(UInt16 SwitchCardNo, UInt16 AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Pos counterpart of CS_M114GL_start_sr_move, with the same seven-double layout.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sa_move")]
        public static extern Int16 CS_M114GL_start_sa_move(UInt16 SwitchCardNo, UInt16 AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// move_ratio is a double applied per axis.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_move_ratio")]
        public static extern Int16 CS_M114GL_set_move_ratio(UInt16 SwitchCardNo, UInt16 AxisNo, double move_ratio);

        /// <summary>
        /// Passes a new position as a double for an axis, with no velocity arguments.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_p_change")]
        public static extern Int16 CS_M114GL_p_change(UInt16 SwitchCardNo, UInt16 AxisNo, double NewPos);

        /// <summary>
        /// BCompPulse is a UInt16, so compensation is a whole pulse count from 0 to 65535 and
        /// cannot be negative.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_backlash_comp")]
        public static extern Int16 CS_M114GL_backlash_comp(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 BCompPulse);

        /// <summary>
        /// ReverseTime and ForwardTime are both UInt16, so each is limited to 0 to 65535 and their
        /// order matters.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_suppress_vibration")]
        public static extern Int16 CS_M114GL_suppress_vibration(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 ReverseTime, UInt16 ForwardTime);

        /// <summary>
        /// idl_pulse is a UInt16 count passed unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_idle_pulse")]
        public static extern Int16 CS_M114GL_set_idle_pulse(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 idl_pulse);

        /// <summary>
        /// Takes only StrVel, MaxVel and Tacc, with no distance or position, so no end point is
        /// given. CS_M114GL_sd_stop and CS_M114GL_emg_stop are the stop calls declared here.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_tv_move")]
        public static extern Int16 CS_M114GL_tv_move(UInt16 SwitchCardNo, UInt16 AxisNo, double StrVel, double MaxVel, double Tacc);

        /// <summary>
        /// Adds SVacc to the tv_move arguments but, unlike the sr and sa moves, takes no SVdec.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_sv_move")]
        public static extern Int16 CS_M114GL_sv_move(UInt16 SwitchCardNo, UInt16 AxisNo, double StrVel, double MaxVel, double Tacc, double SVacc);

        /// <summary>
        /// Passes NewVel together with a Time value, both doubles, for an axis.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_v_change")]
        public static extern Int16 CS_M114GL_v_change(UInt16 SwitchCardNo, UInt16 AxisNo, double NewVel, double Time);

        /// <summary>
        /// Takes a MaxVel double for the axis; CS_M114GL_unfix_speed_range takes no value.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_fix_speed_range")]
        public static extern Int16 CS_M114GL_fix_speed_range(UInt16 SwitchCardNo, UInt16 AxisNo, double MaxVel);

        /// <summary>
        /// Takes only card and axis, so it cannot carry a speed of its own.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_unfix_speed_range")]
        public static extern Int16 CS_M114GL_unfix_speed_range(UInt16 SwitchCardNo, UInt16 AxisNo);

        /// <summary>
        /// Reads the axis speed as a double through the ref.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_current_speed")]
        public static extern Int16 CS_M114GL_get_current_speed(UInt16 SwitchCardNo, UInt16 AxisNo, ref double speed);

        /// <summary>
        /// Takes no card or axis number, so it works purely on its arguments: StrVel, MaxVel and
        /// MaxSpeed go in, and minAccT and maxAccT come out through refs.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_verify_speed")]
        public static extern Int16 CS_M114GL_verify_speed(double StrVel, double MaxVel, ref double minAccT, ref double maxAccT, double MaxSpeed);

        /// <summary>
        /// Takes no Tdec, unlike CS_M114GL_sd_stop, whose extra Tdec double is the only difference
        /// between the two signatures.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_emg_stop")]
        public static extern Int16 CS_M114GL_emg_stop(UInt16 SwitchCardNo, UInt16 AxisNo);

        /// <summary>
        /// Adds one Tdec double to the card and axis arguments of CS_M114GL_emg_stop.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_sd_stop")]
        public static extern Int16 CS_M114GL_sd_stop(UInt16 SwitchCardNo, UInt16 AxisNo, double Tdec);

        //-------------------------------------------------------------------------
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_line2")]
        public static extern Int16 CS_M114GL_start_tr_line2(UInt16 SwitchCardNo, UInt16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// AxisArray reaches the native code as a pointer to its first element, with no length
        /// passed beside it. The array must therefore hold at least as many entries as the call has
        /// axis values, two here for X and Y; a shorter array lets the native code read past its
        /// end.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_line2")]
        public static extern Int16 CS_M114GL_start_ta_line2(UInt16 SwitchCardNo, UInt16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Relative two-axis form with SVacc and SVdec; AxisArray still needs at least two entries.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sr_line2")]
        public static extern Int16 CS_M114GL_start_sr_line2(UInt16 SwitchCardNo, UInt16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Pos counterpart of CS_M114GL_start_sr_line2, taking PosX and PosY.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sa_line2")]
        public static extern Int16 CS_M114GL_start_sa_line2(UInt16 SwitchCardNo, UInt16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Three-axis form: DistZ joins X and Y, so AxisArray needs at least three entries.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_line3")]
        public static extern Int16 CS_M114GL_start_tr_line3(UInt16 SwitchCardNo, UInt16[] AxisArray, double DistX, double DistY, double DistZ, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Takes PosX, PosY and PosZ, with the same three-entry AxisArray requirement.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_line3")]
        public static extern Int16 CS_M114GL_start_ta_line3(UInt16 SwitchCardNo, UInt16[] AxisArray, double PosX, double PosY, double PosZ, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Three-axis form with SVacc and SVdec after Tdec.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sr_line3")]
        public static extern Int16 CS_M114GL_start_sr_line3(UInt16 SwitchCardNo, UInt16[] AxisArray, double DistX, double DistY, double DistZ, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Pos counterpart of CS_M114GL_start_sr_line3.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sa_line3")]
        public static extern Int16 CS_M114GL_start_sa_line3(UInt16 SwitchCardNo, UInt16[] AxisArray, double PosX, double PosY, double PosZ, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// The four-axis line calls take no AxisArray, so which axes move is decided inside the
        /// native library for the given card.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_line4")]
        public static extern Int16 CS_M114GL_start_tr_line4(UInt16 SwitchCardNo, double DistX, double DistY, double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Takes PosX, PosY, PosZ and PosU in place of the Dist values of CS_M114GL_start_tr_line4.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_line4")]
        public static extern Int16 CS_M114GL_start_ta_line4(UInt16 SwitchCardNo, double PosX, double PosY, double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Four-axis form with SVacc and SVdec.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sr_line4")]
        public static extern Int16 CS_M114GL_start_sr_line4(UInt16 SwitchCardNo, double DistX, double DistY, double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Pos counterpart of CS_M114GL_start_sr_line4.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sa_line4")]
        public static extern Int16 CS_M114GL_start_sa_line4(UInt16 SwitchCardNo, double PosX, double PosY, double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //-------------------------------------------------------------------------
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_arc_data_from_3points")]
        public static extern Int16 CS_M114GL_get_arc_data_from_3points(double x0, double y0, double x1, double y1, double x2, double y2, ref double Cx, ref double Cy, ref UInt16 Dir);

        /// <summary>
        /// Like CS_M114GL_get_arc_data_from_3points, this takes no card number and writes the
        /// center into Cx and Cy. DIR is UInt16 in these two calls but Int16 in the arc move calls,
        /// so passing a direction on to them needs a cast.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_arc_get_center")]
        public static extern Int16 CS_M114GL_arc_get_center(double Sx, double Sy, double Ex, double Ey, double Radius, UInt16 DIR, ref double Cx, ref double Cy);

        /// <summary>
        /// Takes the center and end as OffsetCx through OffsetEy, where CS_M114GL_start_ta_arc2
        /// takes Cx through Ey. AxisArray needs at least two entries for the X and Y axes.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_arc2")]
        public static extern Int16 CS_M114GL_start_tr_arc2(UInt16 SwitchCardNo, UInt16[] AxisArray, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same layout as CS_M114GL_start_tr_arc2 except the four coordinates are named Cx, Cy, Ex
        /// and Ey.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_arc2")]
        public static extern Int16 CS_M114GL_start_ta_arc2(UInt16 SwitchCardNo, UInt16[] AxisArray, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Offset arc form with SVacc and SVdec after Tdec.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sr_arc2")]
        public static extern Int16 CS_M114GL_start_sr_arc2(UInt16 SwitchCardNo, UInt16[] AxisArray, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Cx/Ex counterpart of CS_M114GL_start_sr_arc2.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sa_arc2")]
        public static extern Int16 CS_M114GL_start_sa_arc2(UInt16 SwitchCardNo, UInt16[] AxisArray, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Adds a Z component, DistZ, to the arc and, like the line4 calls, takes no AxisArray.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_arc_xyz")]
        public static extern Int16 CS_M114GL_start_tr_arc_xyz(UInt16 SwitchCardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Takes PosZ where CS_M114GL_start_tr_arc_xyz takes DistZ.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_arc_xyz")]
        public static extern Int16 CS_M114GL_start_ta_arc_xyz(UInt16 SwitchCardNo, double Cx, double Cy, double Ex, double Ey, double PosZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Offset xyz arc form with SVacc and SVdec.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sr_arc_xyz")]
        public static extern Int16 CS_M114GL_start_sr_arc_xyz(UInt16 SwitchCardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Cx/PosZ counterpart of CS_M114GL_start_sr_arc_xyz.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sa_arc_xyz")]
        public static extern Int16 CS_M114GL_start_sa_arc_xyz(UInt16 SwitchCardNo, double Cx, double Cy, double Ex, double Ey, double PosZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);
        //-------------------------------------------------------------------------
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_continuous_move")]
        public static extern Int16 CS_M114GL_set_continuous_move(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 conti_logic);

        /// <summary>
        /// Returns its answer as the Int16 itself, with no ref parameter, as do the buffer status
        /// and cancel calls that follow.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_check_continuous_buffer")]
        public static extern Int16 CS_M114GL_check_continuous_buffer(UInt16 SwitchCardNo, UInt16 AxisNo);

        /// <summary>
        /// The status comes back as the return value, so status and result share one Int16.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_continuous_buffer_status")]
        public static extern Int16 CS_M114GL_get_continuous_buffer_status(UInt16 SwitchCardNo, UInt16 AxisNo);

        /// <summary>
        /// Takes only card and axis, with no buffer contents or count.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_cancel_continuous_buffer")]
        public static extern Int16 CS_M114GL_cancel_continuous_buffer(UInt16 SwitchCardNo, UInt16 AxisNo);

        /// <summary>
        /// Each _conti variant has exactly the same parameters as its non-conti counterpart, so
        /// switching between them changes only the entry point, not the arguments.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_arc2_conti")]
        public static extern Int16 CS_M114GL_start_tr_arc2_conti(UInt16 SwitchCardNo, UInt16[] AxisArray, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_ta_arc2.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_arc2_conti")]
        public static extern Int16 CS_M114GL_start_ta_arc2_conti(UInt16 SwitchCardNo, UInt16[] AxisArray, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sr_arc2.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sr_arc2_conti")]
        public static extern Int16 CS_M114GL_start_sr_arc2_conti(UInt16 SwitchCardNo, UInt16[] AxisArray, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sa_arc2.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sa_arc2_conti")]
        public static extern Int16 CS_M114GL_start_sa_arc2_conti(UInt16 SwitchCardNo, UInt16[] AxisArray, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_tr_arc_xyz, with no AxisArray.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_arc_xyz_conti")]
        public static extern Int16 CS_M114GL_start_tr_arc_xyz_conti(UInt16 SwitchCardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_ta_arc_xyz.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_arc_xyz_conti")]
        public static extern Int16 CS_M114GL_start_ta_arc_xyz_conti(UInt16 SwitchCardNo, double Cx, double Cy, double Ex, double Ey, double PosZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sr_arc_xyz.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sr_arc_xyz_conti")]
        public static extern Int16 CS_M114GL_start_sr_arc_xyz_conti(UInt16 SwitchCardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sa_arc_xyz.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sa_arc_xyz_conti")]
        public static extern Int16 CS_M114GL_start_sa_arc_xyz_conti(UInt16 SwitchCardNo, double Cx, double Cy, double Ex, double Ey, double PosZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_tr_line4.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_tr_line4_conti")]
        public static extern Int16 CS_M114GL_start_tr_line4_conti(UInt16 SwitchCardNo, double DistX, double DistY, double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_ta_line4.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_ta_line4_conti")]
        public static extern Int16 CS_M114GL_start_ta_line4_conti(UInt16 SwitchCardNo, double PosX, double PosY, double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sr_line4.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sr_line4_conti")]
        public static extern Int16 CS_M114GL_start_sr_line4_conti(UInt16 SwitchCardNo, double DistX, double DistY, double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sa_line4.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_sa_line4_conti")]
        public static extern Int16 CS_M114GL_start_sa_line4_conti(UInt16 SwitchCardNo, double PosX, double PosY, double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);


        //--------------------

        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_axis_input")]
        public static extern Int16 CS_M114GL_axis_input(UInt16 SwitchCardNo, ref UInt16 input_sts);

        /// <summary>
        /// Sets one output channel by on_off, while CS_M114GL_axis_input reads a single card-wide
        /// UInt16 with no axis or channel number.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_axis_output")]
        public static extern Int16 CS_M114GL_axis_output(UInt16 SwitchCardNo, UInt16 ChannelNo, UInt16 on_off);

        /// <summary>
        /// Sets a latch logic value per axis.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_ltc_logic")]
        public static extern Int16 CS_M114GL_set_ltc_logic(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 ltc_logic);

        /// <summary>
        /// LatchNo selects which latched value of the axis is written into Pos as a double.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_latch_data")]
        public static extern Int16 CS_M114GL_get_latch_data(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 LatchNo, ref double Pos);

        /// <summary>
        /// Links a latch input to an axis counter for the FIFO and switches that link with Enable.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_FIFO_latch_src")]
        public static extern Int16 CS_M114GL_set_FIFO_latch_src(UInt16 SwitchCardNo, UInt16 AxisCounterNo, UInt16 LatchInputNo, UInt16 Enable);

        /// <summary>
        /// Takes only the card number, so it acts on the card's latch data as a whole.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_reset_latch_data")]
        public static extern Int16 CS_M114GL_reset_latch_data(UInt16 SwitchCardNo);

        /// <summary>
        /// The FIFO length comes back as a UInt16 through the ref, capping it at 65535.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_latch_FIFO_length")]
        public static extern Int16 CS_M114GL_get_latch_FIFO_length(UInt16 SwitchCardNo, ref UInt16 length);

        /// <summary>
        /// LatchDataTable is an Int32[] passed with no capacity. Being blittable, it is pinned and
        /// written in place, so it must be allocated large enough before the call. AxisCounterNo
        /// and LatchDataCnt also come back through refs.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_latch_data_from_buffer")]
        public static extern Int16 CS_M114GL_get_latch_data_from_buffer(UInt16 SwitchCardNo, UInt16 BufferNo, ref UInt16 AxisCounterNo, ref UInt16 LatchDataCnt, Int32[] LatchDataTable);

        /// <summary>
        /// Declared with short, the C# alias of Int16, so the status type is the same as everywhere
        /// else; int_factor is a full UInt32.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_int_factor")]
        public static extern short CS_M114GL_set_int_factor(UInt16 SwitchCardNo, UInt16 AxisNo, UInt32 int_factor);

        /// <summary>
        /// IntType is a single UInt16 for the whole card.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_int_control")]
        public static extern Int16 CS_M114GL_int_control(UInt16 SwitchCardNo, UInt16 IntType);

        /// <summary>
        /// The native code writes an event handle into phEvent. That handle can be passed to
        /// WaitForSingleObject and the result compared with WAIT_OBJECT_0, ideally on a worker
        /// thread so the form stays responsive.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_int_enable")]
        public static extern Int16 CS_M114GL_int_enable(UInt16 SwitchCardNo, ref IntPtr phEvent);

        /// <summary>
        /// Takes only the card number, with no handle argument.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_int_disable")]
        public static extern Int16 CS_M114GL_int_disable(UInt16 SwitchCardNo);

        /// <summary>
        /// The delegate passed here must stay referenced, for example from a field, for as long as
        /// the native side may call it. The marshaller does not keep it alive after this call
        /// returns, and a collected delegate makes later callbacks jump into freed memory.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_int_link")]
        public static extern Int16 CS_M114GL_int_link(UInt16 SwitchCardNo, PM114GLUserCbk CbkFunc);

        /// <summary>
        /// Two UInt32 values come back through refs, error_int_status first and event_int_status
        /// second.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_int_status")]
        public static extern Int16 CS_M114GL_get_int_status(UInt16 SwitchCardNo, UInt16 AxisNo, ref UInt32 error_int_status, ref UInt32 event_int_status);

        /// <summary>
        /// file_name is marshalled as a null-terminated ANSI string, the DllImport default, so
        /// characters outside the system code page do not survive the trip.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_config_from_file")]
        public static extern Int16 CS_M114GL_config_from_file(UInt16 SwitchCardNo, string file_name);

        /// <summary>
        /// Takes CmpSrc, CmpMethod and CmpAction as UInt16 and the compare value as a double.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_general_comparator")]
        public static extern Int16 CS_M114GL_set_general_comparator(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 CmpSrc, UInt16 CmpMethod, UInt16 CmpAction, double Data);

        /// <summary>
        /// Same as CS_M114GL_set_general_comparator without CmpAction.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_trigger_comparator")]
        public static extern Int16 CS_M114GL_set_trigger_comparator(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 CmpSrc, UInt16 CmpMethod, double Data);

        /// <summary>
        /// TriggerType is one UInt16 per axis.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_trigger_type")]
        public static extern Int16 CS_M114GL_set_trigger_type(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 TriggerType);

        /// <summary>
        /// CompType selects which compare value is written into Pos as a double.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_check_compare_data")]
        public static extern Int16 CS_M114GL_check_compare_data(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 CompType, ref double Pos);

        /// <summary>
        /// cmp_sts comes back as a UInt16 through the ref.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_check_compare_status")]
        public static extern Int16 CS_M114GL_check_compare_status(UInt16 SwitchCardNo, UInt16 AxisNo, ref UInt16 cmp_sts);

        /// <summary>
        /// Start is a signed Int32, Interval a UInt16 and TriggerNum a UInt32, so the interval is
        /// limited to 0 to 65535 while the count can reach 4,294,967,295.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_auto_trigger_comparator")]
        public static extern Int16 CS_M114GL_set_auto_trigger_comparator(UInt16 SwitchCardNo, UInt16 CompareNo, UInt16 AxisCounterNo, UInt16 DIR, Int32 Start, UInt16 Interval, UInt32 TriggerNum);

        /// <summary>
        /// Switches the auto trigger of one comparator by On_Off.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_start_auto_trigger")]
        public static extern Int16 CS_M114GL_start_auto_trigger(UInt16 SwitchCardNo, UInt16 CompareNo, UInt16 On_Off);

        /// <summary>
        /// Loads the auto compare counter with a signed Int32.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_auto_compare_counter")]
        public static extern Int16 CS_M114GL_set_auto_compare_counter(UInt16 SwitchCardNo, UInt16 CompareNo, Int32 SetValue);

        /// <summary>
        /// PulseWidth is a UInt16, limiting it to 0 to 65535.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_trigger_pulsewidth")]
        public static extern Int16 CS_M114GL_set_trigger_pulsewidth(UInt16 SwitchCardNo, UInt16 CompareNo, UInt16 PulseWidth);

        /// <summary>
        /// Sets mode, direction and value in one call. CS_M114GL_set_axis_counter_value and
        /// CS_M114GL_set_axis_counter_param split the same arguments into two calls.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_axis_counter")]
        public static extern Int16 CS_M114GL_set_axis_counter(UInt16 SwitchCardNo, UInt16 AxisCounterNo, UInt16 CntMode, UInt16 CntDir, Int32 SetValue);

        /// <summary>
        /// SetValue is an output here despite its name; the counter arrives through the ref as an
        /// Int32.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_axis_counter")]
        public static extern Int16 CS_M114GL_get_axis_counter(UInt16 SwitchCardNo, UInt16 AxisCounterNo, ref Int32 SetValue);

        /// <summary>
        /// Loads only the value, leaving mode and direction to CS_M114GL_set_axis_counter_param.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_axis_counter_value")]
        public static extern Int16 CS_M114GL_set_axis_counter_value(UInt16 SwitchCardNo, UInt16 AxisCounterNo, Int32 SetValue);

        /// <summary>
        /// Sets mode and direction without touching the value.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_axis_counter_param")]
        public static extern Int16 CS_M114GL_set_axis_counter_param(UInt16 SwitchCardNo, UInt16 AxisCounterNo, UInt16 CntMode, UInt16 CntDir);

        /// <summary>
        /// PLimit and NLimit are Int32 while positions elsewhere cross as doubles, so limits are
        /// whole numbers and a double must be cast, dropping any fraction.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_soft_limit")]
        public static extern Int16 CS_M114GL_set_soft_limit(UInt16 SwitchCardNo, UInt16 AxisNo, Int32 PLimit, Int32 NLimit);

        /// <summary>
        /// Action is an Int16 selecting what happens at the limits set by CS_M114GL_set_soft_limit.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_enable_soft_limit")]
        public static extern Int16 CS_M114GL_enable_soft_limit(UInt16 SwitchCardNo, UInt16 AxisNo, Int16 Action);

        /// <summary>
        /// Takes only card and axis, so the limit values stay as last set.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_disable_soft_limit")]
        public static extern Int16 CS_M114GL_disable_soft_limit(UInt16 SwitchCardNo, UInt16 AxisNo);

        /// <summary>
        /// on_off is Int16 here and in CS_M114GL_set_soft_stp_signal, unlike the UInt16 on_off of
        /// the per-axis setters, and neither takes an axis number.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_soft_sta_signal")]
        public static extern Int16 CS_M114GL_set_soft_sta_signal(UInt16 SwitchCardNo, Int16 on_off);

        /// <summary>
        /// Card-wide like CS_M114GL_set_soft_sta_signal, with the same Int16 on_off.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_soft_stp_signal")]
        public static extern Int16 CS_M114GL_set_soft_stp_signal(UInt16 SwitchCardNo, Int16 on_off);

        /// <summary>
        /// The sync_start_ variants have exactly the same parameters as their start_ counterparts;
        /// only the entry point differs.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_sync_start_tr_move")]
        public static extern Int16 CS_M114GL_sync_start_tr_move(UInt16 SwitchCardNo, UInt16 AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_ta_move.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_sync_start_ta_move")]
        public static extern Int16 CS_M114GL_sync_start_ta_move(UInt16 SwitchCardNo, UInt16 AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sr_move.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_sync_start_sr_move")]
        public static extern Int16 CS_M114GL_sync_start_sr_move(UInt16 SwitchCardNo, UInt16 AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sa_move.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_sync_start_sa_move")]
        public static extern Int16 CS_M114GL_sync_start_sa_move(UInt16 SwitchCardNo, UInt16 AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// The autosync line2 calls match the start line2 calls argument for argument, including an
        /// AxisArray that needs at least two entries.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_autosync_start_tr_line2")]
        public static extern Int16 CS_M114GL_autosync_start_tr_line2(UInt16 SwitchCardNo, UInt16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_ta_line2.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_autosync_start_ta_line2")]
        public static extern Int16 CS_M114GL_autosync_start_ta_line2(UInt16 SwitchCardNo, UInt16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sr_line2.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_autosync_start_sr_line2")]
        public static extern Int16 CS_M114GL_autosync_start_sr_line2(UInt16 SwitchCardNo, UInt16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// Same parameters as CS_M114GL_start_sa_line2.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_autosync_start_sa_line2")]
        public static extern Int16 CS_M114GL_autosync_start_sa_line2(UInt16 SwitchCardNo, UInt16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        /// <summary>
        /// ref byte passes the address of one byte. To receive more, pass ref buf[0] of a byte
        /// array: the runtime pins the array for the call and the native code writes into it, so
        /// the array must already be large enough because no length is given.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_card_series_number")]
        public static extern Int16 CS_M114GL_get_card_series_number(UInt16 SwitchCardNo, ref byte NumArray);

        /// <summary>
        /// Uses the same ref byte idiom, so the key buffer must be sized before the call.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_card_product_key")]
        public static extern Int16 CS_M114GL_get_card_product_key(UInt16 SwitchCardNo, ref byte KeyNumArray);

        /// <summary>
        /// PageNo selects the page; DataArray uses the ref byte idiom and must be large enough for
        /// a whole page.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_retain_data")]
        public static extern Int16 CS_M114GL_get_retain_data(UInt16 SwitchCardNo, UInt16 PageNo, ref byte DataArray);

        /// <summary>
        /// Here the native code reads from the buffer starting at the referenced byte, so the array
        /// must hold a full page of data.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_set_retain_data")]
        public static extern Int16 CS_M114GL_set_retain_data(UInt16 SwitchCardNo, UInt16 PageNo, ref byte DataArray);

        /// <summary>
        /// status comes back as a UInt16 per comparator.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_auto_compare_status")]
        public static extern Int16 CS_M114GL_get_auto_compare_status(UInt16 SwitchCardNo, UInt16 CompareNo, ref UInt16 status);

        /// <summary>
        /// Uses the ref byte idiom again, so passing a lone byte variable leaves room for just one
        /// byte.
        /// </summary>
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_M114GL_get_hardware_info")]
        public static extern Int16 CS_M114GL_get_hardware_info(UInt16 SwitchCardNo, ref byte status);
    }
}
