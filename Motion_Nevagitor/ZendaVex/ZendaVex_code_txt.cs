/*
 * Turns the arguments of each public method into the source text of one driver call, choosing the
 * class prefix and the argument shape from Global.hardwaresel. A value of 1 gives the M114g form
 * with one flat Int16 axis number, 2 gives the M114GL form with card and axis unchanged, 3 gives
 * the M314 form with some values cast, dropped or remapped, and any other value gives an empty
 * string. Each public method hands its values to one of the private shapers Set, Move, Line, Card
 * or Vel, or formats them itself, and every path that writes text ends in T, which builds the
 * final "name(args);" string. J joins a list of values into one argument so that T can drop it
 * whole when the list is empty. Global.hardwaresel is read on each call, so the text follows the
 * selection at that moment, while the CS_ wrapper methods don't read it and always give their one
 * form.
 */
using System;
using System.Linq;

namespace ZendaVex
{
    /// <summary>
    /// Builds the text of the driver call that the matching ZendaVex_code method (or, for the
    /// CS_M114GL_* and CS_m314_* names, the named wrapper method) makes for the current
    /// Global.hardwaresel, with the argument values as that method passes them on. Nothing is sent
    /// to a card. Where ZendaVex_code calls no driver the text is empty.
    /// </summary>
    public class ZendaVex_code_txt
    {
        /// <summary>
        /// Prefixes for M114g (hardwaresel 1), M114GL (2) and M314 (3); each shaper appends the
        /// driver suffix, so G + "set_alm" gives CM114g.CS_m114g_set_alm.
        /// </summary>
        const string G = "CM114g.CS_m114g_", L = "CPCI_M114GL.CS_M114GL_", P = "CPCI_M314.CS_m314_";

        /// <summary>
        /// "f(a, b, ...);" - empty strings (an empty list of values) are left out.
        /// </summary>
        static string T(string f, params object[] a)
        {
            // Values go through string.Join, so each one is written by its own ToString under the
            // current culture, and a value already joined by J stays one argument. "".Equals(x) is
            // false for any number, so only empty strings are dropped: T("f", 6, "") gives "f(6);"
            // and T("f", 6, "1, 0") gives "f(6, 1, 0);".
            return f + "(" + string.Join(", ", a.Where(x => !"".Equals(x))) + ");";
        }

        /// <summary>
        /// An empty sequence gives the empty string, which T then leaves out, so a call with no
        /// extra values gets no trailing comma.
        /// </summary>
        static string J<V>(System.Collections.Generic.IEnumerable<V> v)
        {
            return string.Join(", ", v);
        }

        /// <summary>
        /// The flat M114g axis number, as in ZendaVex_code: card 1 axis 2 gives 6.
        /// </summary>
        static Int16 F(UInt16 SwitchCardNo, UInt16 AxisNo)
        {
            // The sum is taken in int and then cast, and each card step adds 4: card 3 axis 1
            // gives 13. A result above 32767 wraps to a negative number in the default unchecked
            // context.
            return (Int16)(AxisNo + 4 * SwitchCardNo);
        }

        /// <summary>
        /// A call that passes the same values to all three drivers, as Int16 to M114g and M314.
        /// </summary>
        static string Set(string f, UInt16 SwitchCardNo, UInt16 AxisNo, params UInt16[] v)
        {
            // The UInt16 to Int16 cast is unchecked, so values up to 32767 print unchanged and
            // larger ones print negative (40000 prints as -25536). Select is lazy and runs only
            // when J joins it.
            var s = v.Select(x => (Int16)x);
            switch (Global.hardwaresel)
            {
                case 1:
                    // M114g gets no separate card argument; card and axis go out as the one number
                    // from F.
                    return T(G + f, F(SwitchCardNo, AxisNo), J(s));
                case 2:
                    // M114GL gets the raw UInt16 values, so these never print negative.
                    return T(L + f, SwitchCardNo, AxisNo, J(v));
                case 3:
                    return T(P + f, SwitchCardNo, AxisNo, J(s));
                default:
                    return "";
            }
        }

        /// <summary>
        /// Single axis move: v is Dist or Pos, StrVel, MaxVel, Tacc, Tdec and, for S-curve, SVacc
        /// and SVdec. M314 gets the first three as Int32 and no S-curve values.
        /// </summary>
        static string Move(string f, UInt16 SwitchCardNo, UInt16 AxisNo, params double[] v)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    return T(G + f, F(SwitchCardNo, AxisNo), J(v));
                case 2:
                    return T(L + f, SwitchCardNo, AxisNo, J(v));
                case 3:
                    // The (Int32) casts truncate toward zero, so 12.7 gives 12 and -12.7 gives
                    // -12. v[3] and v[4] are Tacc and Tdec, and the S-curve values at v[5] and
                    // v[6] are never written. A caller must pass at least five values, or the
                    // indexing throws.
                    return T(P + f, SwitchCardNo, AxisNo, J(v.Take(3).Select(x => (Int32)x)), v[3], v[4]);
                default:
                    return "";
            }
        }

        /// <summary>
        /// 2D/3D line of n axes: v is the n positions or distances, StrVel, MaxVel, Tacc, Tdec and,
        /// for S-curve, SVacc and SVdec. The first n entries of AxisArray are passed on; M314 gets
        /// a reference to the first one, the n + 2 first values as Int32 and no S-curve values.
        /// </summary>
        static string Line(string f, string m314, UInt16 CardNo, UInt16[] AxisArray, int n, params double[] v)
        {
            // Take(n) lists only the entries present when the array is shorter than n, but a null
            // AxisArray throws.
            string a = J(AxisArray.Take(n));
            switch (Global.hardwaresel)
            {
                case 1:
                    // Only the card number is cast to Int16; the axis numbers are printed as they
                    // are inside the short[] initializer text.
                    return T(G + f, (Int16)CardNo, "new short[] { " + a + " }", J(v));
                case 2:
                    return T(L + f, CardNo, "new ushort[] { " + a + " }", J(v));
                case 3:
                    // The M314 method name comes from m314, not f. For n = 2, v is PosX, PosY,
                    // StrVel, MaxVel, Tacc, Tdec: the first four print as Int32, v[4] and v[5]
                    // follow as Tacc and Tdec, and SVacc and SVdec at v[6] and v[7] are not
                    // written.
                    return T(P + m314, CardNo, "ref new ushort[] { " + a + " }[0]", J(v.Take(n + 2).Select(x => (Int32)x)), v[n + 2], v[n + 3]);
                default:
                    return "";
            }
        }

        /// <summary>
        /// Calls made by M114g and M114GL only, with the card number and the values unchanged.
        /// </summary>
        static string Card(string f, UInt16 CardNo, params object[] v)
        {
            // Because there is no case 3, a selection of M314 gives empty text for the four-axis
            // lines and the arc that use this shaper.
            switch (Global.hardwaresel)
            {
                case 1:
                    // All values are joined by J into one argument, so an Int16 such as DIR prints
                    // as a plain number among the doubles.
                    return T(G + f, (Int16)CardNo, J(v));
                case 2:
                    return T(L + f, CardNo, J(v));
                default:
                    return "";
            }
        }

        #region Set parameter
        /// <summary>
        /// With hardwaresel 2, card 0, axis 1, logic 1 and mode 0, this gives
        /// CPCI_M114GL.CS_M114GL_set_alm(0, 1, 1, 0);
        /// </summary>
        public static string dalreto_set_alm_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 alm_logic, UInt16 alm_mode)
        {
            return Set("set_alm", SwitchCardNo, AxisNo, alm_logic, alm_mode);
        }

        public static string dalreto_set_inp_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 inp_enable, UInt16 inp_logic)
        {
            return Set("set_inp", SwitchCardNo, AxisNo, inp_enable, inp_logic);
        }

        public static string dalreto_set_erc_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 erc_logic, UInt16 erc_on_time)
        {
            switch (Global.hardwaresel)
            {
                case 3:
                    // The width code 0 to 7 goes out as the M314 ERC count, as in ZendaVex_code.
                    Int16 count = erc_on_time == 0 ? (Int16)0 : erc_on_time == 7 ? (Int16)255 : (Int16)Math.Pow(2, erc_on_time + 1);
                    // Only the count follows the axis here, and erc_logic is left out. Codes 1 to
                    // 6 give 2 to the power code + 1, so 1 gives 4, 3 gives 16 and 6 gives 128,
                    // while 0 gives 0 and 7 gives 255.
                    return T(P + "set_erc", SwitchCardNo, AxisNo, count);
                default:
                    // Selections 1 and 2 get the logic and the raw width code through Set; any
                    // other selection gets empty text from Set.
                    return Set("set_erc", SwitchCardNo, AxisNo, erc_logic, erc_on_time);
            }
        }

        public static string dalreto_set_servo_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 on_off)
        {
            return Set("set_servo", SwitchCardNo, AxisNo, on_off);
        }

        public static string dalreto_set_ralm_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 on_off)
        {
            return Set("set_ralm", SwitchCardNo, AxisNo, on_off);
        }

        /// <summary>
        /// No M314 call, so empty for hardwaresel 3.
        /// </summary>
        public static string dalreto_set_auto_erc_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 auto_erc_logic)
        {
            return Global.hardwaresel == 3 ? "" : Set("set_auto_erc", SwitchCardNo, AxisNo, auto_erc_logic);
        }

        public static string dalreto_set_erc_on_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 on_off)
        {
            return Set("set_erc_on", SwitchCardNo, AxisNo, on_off);
        }

        public static string dalreto_set_ell_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 ell_logic)
        {
            return Set("set_ell", SwitchCardNo, AxisNo, ell_logic);
        }

        /// <summary>
        /// No M314 call, so empty for hardwaresel 3.
        /// </summary>
        public static string dalreto_set_el_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 el_logic)
        {
            return Global.hardwaresel == 3 ? "" : Set("set_el", SwitchCardNo, AxisNo, el_logic);
        }

        /// <summary>
        /// The M314 call takes no erc_out.
        /// </summary>
        public static string dalreto_set_home_config_txt(UInt16 SwitchCardNo, UInt16 AxisNo,
            UInt16 home_mode, UInt16 org_logic, UInt16 ez_logic, UInt16 ez_count, UInt16 erc_out)
        {
            if (Global.hardwaresel == 3)
                return Set("set_home_config", SwitchCardNo, AxisNo, home_mode, org_logic, ez_logic, ez_count);
            return Set("set_home_config", SwitchCardNo, AxisNo, home_mode, org_logic, ez_logic, ez_count, erc_out);
        }

        /// <summary>
        /// The M314 call takes no sd_latch.
        /// </summary>
        public static string dalreto_set_sd_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 enable,
            UInt16 sd_logic, UInt16 sd_latch, UInt16 sd_mode)
        {
            // For M314, sd_mode moves up to the third value, straight after sd_logic.
            if (Global.hardwaresel == 3)
                return Set("set_sd", SwitchCardNo, AxisNo, enable, sd_logic, sd_mode);
            return Set("set_sd", SwitchCardNo, AxisNo, enable, sd_logic, sd_latch, sd_mode);
        }

        public static string dalreto_set_ltc_logic_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 ltc_logic)
        {
            return Set("set_ltc_logic", SwitchCardNo, AxisNo, ltc_logic);
        }

        public static string dalreto_set_pls_outmode_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 pls_outmode)
        {
            return Set("set_pls_outmode", SwitchCardNo, AxisNo, pls_outmode);
        }

        public static string dalreto_set_feedback_src_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 Src)
        {
            return Set("set_feedback_src", SwitchCardNo, AxisNo, Src);
        }

        public static string dalreto_set_pls_iptmode_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 pls_iptmode, UInt16 pls_logic)
        {
            return Set("set_pls_iptmode", SwitchCardNo, AxisNo, pls_iptmode, pls_logic);
        }

        public static string dalreto_set_move_ratio_txt(UInt16 SwitchCardNo, UInt16 AxisNo, double move_ratio)
        {
            // The double goes to all three drivers without the Int16 cast that Set would apply;
            // M114g again gets the flat axis number.
            switch (Global.hardwaresel)
            {
                case 1:
                    return T(G + "set_move_ratio", F(SwitchCardNo, AxisNo), move_ratio);
                case 2:
                    return T(L + "set_move_ratio", SwitchCardNo, AxisNo, move_ratio);
                case 3:
                    return T(P + "set_move_ratio", SwitchCardNo, AxisNo, move_ratio);
                default:
                    return "";
            }
        }
        #endregion Set

        /// <summary>
        /// M314 takes a 16-bit factor mask.
        /// </summary>
        public static string dalreto_set_int_factor_txt(UInt16 SwitchCardNo, UInt16 AxisNo, UInt32 int_factor)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    return T(G + "set_int_factor", F(SwitchCardNo, AxisNo), int_factor);
                case 2:
                    return T(L + "set_int_factor", SwitchCardNo, AxisNo, int_factor);
                case 3:
                    // The cast keeps only the low 16 bits in the default unchecked context, so
                    // 0x12345 is written as 9029 (0x2345).
                    return T(P + "set_int_factor", SwitchCardNo, AxisNo, (UInt16)int_factor);
                default:
                    return "";
            }
        }

        /// <summary>
        /// M314 gets whole-number speeds and a direction flag: a negative MaxVel goes out negated,
        /// with StrVel, and direction 1.
        /// </summary>
        static string Vel(string f, UInt16 SwitchCardNo, UInt16 AxisNo, double StrVel, double MaxVel, double Tacc, params double[] SVacc)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // SVacc is joined by J, so tv_move, which passes none, ends its text with
                    // Tacc.
                    return T(G + f, F(SwitchCardNo, AxisNo), StrVel, MaxVel, Tacc, J(SVacc));
                case 2:
                    return T(L + f, SwitchCardNo, AxisNo, StrVel, MaxVel, Tacc, J(SVacc));
                case 3:
                    // Zero counts as forward and gets direction 0. A negative MaxVel negates
                    // StrVel too, whatever its sign, and both then truncate toward zero: StrVel
                    // 100 and MaxVel -2000.5 give -100, 2000 and direction 1. No SVacc is written
                    // for M314.
                    if (MaxVel >= 0)
                        return T(P + f, SwitchCardNo, AxisNo, (Int32)StrVel, (Int32)MaxVel, Tacc, 0);
                    return T(P + f, SwitchCardNo, AxisNo, (Int32)(-1.0 * StrVel), (Int32)(-1.0 * MaxVel), Tacc, 1);
                default:
                    return "";
            }
        }

        public static string dalreto_tv_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo, double StrVel, double MaxVel, double Tacc)
        {
            return Vel("tv_move", SwitchCardNo, AxisNo, StrVel, MaxVel, Tacc);
        }

        public static string dalreto_sv_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo, double StrVel, double MaxVel, double Tacc, double SVacc)
        {
            return Vel("sv_move", SwitchCardNo, AxisNo, StrVel, MaxVel, Tacc, SVacc);
        }

        public static string dalreto_start_tr_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Dist, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            return Move("start_tr_move", SwitchCardNo, AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string dalreto_start_sr_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Dist, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            // All seven values print for M114g and M114GL, but the M314 text stops after Tdec.
            return Move("start_sr_move", SwitchCardNo, AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string dalreto_start_ta_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Pos, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            return Move("start_ta_move", SwitchCardNo, AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string dalreto_start_sa_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Pos, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            return Move("start_sa_move", SwitchCardNo, AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string dalreto_start_ta_line2_txt(UInt16 CardNo, ref UInt16[] AxisArray,
            double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            // The M314 text is named start_ta_move_xy, not a line2 name. The other line methods
            // pair names the same way, with _xy for two axes and _xyz for three. AxisArray is
            // taken by ref but only read.
            return Line("start_ta_line2", "start_ta_move_xy", CardNo, AxisArray, 2, PosX, PosY, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string dalreto_start_sa_line2_txt(UInt16 CardNo, ref UInt16[] AxisArray,
            double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            return Line("start_sa_line2", "start_sa_move_xy", CardNo, AxisArray, 2, PosX, PosY, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string dalreto_start_sr_line2_txt(UInt16 CardNo, ref UInt16[] AxisArray,
            double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            return Line("start_sr_line2", "start_sr_move_xy", CardNo, AxisArray, 2, DistX, DistY, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string dalreto_start_tr_line2_txt(UInt16 CardNo, ref UInt16[] AxisArray,
            double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            return Line("start_tr_line2", "start_tr_move_xy", CardNo, AxisArray, 2, DistX, DistY, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string dalreto_start_sr_line3_txt(UInt16 CardNo, ref UInt16[] AxisArray,
            double DistX, double DistY, double DistZ, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            return Line("start_sr_line3", "start_sr_move_xyz", CardNo, AxisArray, 3, DistX, DistY, DistZ, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string dalreto_start_tr_line3_txt(UInt16 CardNo, ref UInt16[] AxisArray,
            double DistX, double DistY, double DistZ, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            return Line("start_tr_line3", "start_tr_move_xyz", CardNo, AxisArray, 3, DistX, DistY, DistZ, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string dalreto_start_sa_line3_txt(UInt16 CardNo, ref UInt16[] AxisArray,
            double PosX, double PosY, double PosZ, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            return Line("start_sa_line3", "start_sa_move_xyz", CardNo, AxisArray, 3, PosX, PosY, PosZ, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string dalreto_start_ta_line3_txt(UInt16 CardNo, ref UInt16[] AxisArray,
            double PosX, double PosY, double PosZ, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            return Line("start_ta_line3", "start_ta_move_xyz", CardNo, AxisArray, 3, PosX, PosY, PosZ, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string dalreto_start_sr_line4_txt(UInt16 CardNo, double DistX, double DistY,
            double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            // All ten values follow the card number unchanged, and hardwaresel 3 gives empty text.
            return Card("start_sr_line4", CardNo, DistX, DistY, DistZ, DistU, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string dalreto_start_sa_line4_txt(UInt16 CardNo, double PosX, double PosY,
            double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            return Card("start_sa_line4", CardNo, PosX, PosY, PosZ, PosU, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string dalreto_start_tr_line4_txt(UInt16 CardNo, double DistX, double DistY,
            double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            return Card("start_tr_line4", CardNo, DistX, DistY, DistZ, DistU, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string dalreto_start_ta_line4_txt(UInt16 CardNo, double PosX, double PosY,
            double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            return Card("start_ta_line4", CardNo, PosX, PosY, PosZ, PosU, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string dalreto_start_tr_arc_xyz_txt(UInt16 CardNo,
            double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, Int16 DIR,
            double StartVel, double MaxVel, double Tacc, double Tdec)
        {
            // DIR is an Int16 printed between DistZ and StartVel. Like the four-axis lines, this
            // call has no M314 form.
            return Card("start_tr_arc_xyz", CardNo, OffsetCx, OffsetCy, OffsetEx, OffsetEy, DistZ, DIR, StartVel, MaxVel, Tacc, Tdec);
        }

        public static string dalreto_emg_stop_txt(UInt16 SwitchCardNo, UInt16 AxisNo)
        {
            // No values follow the axis, so J gives an empty string and the text ends right after
            // the axis. Card 0 axis 1 with hardwaresel 2 gives CPCI_M114GL.CS_M114GL_emg_stop(0,
            // 1);
            return Set("emg_stop", SwitchCardNo, AxisNo);
        }

        #region Wrapper calls
        public static string CS_M114GL_sync_start_tr_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Dist, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            // The wrapper methods don't read Global.hardwaresel. Each gives its one driver's form
            // whatever card type is selected, with card and axis unchanged and the doubles as
            // given.
            return T(L + "sync_start_tr_move", SwitchCardNo, AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string CS_M114GL_sync_start_ta_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Pos, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            return T(L + "sync_start_ta_move", SwitchCardNo, AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec);
        }

        public static string CS_M114GL_sync_start_sr_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Dist, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            return T(L + "sync_start_sr_move", SwitchCardNo, AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string CS_M114GL_sync_start_sa_move_txt(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Pos, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec)
        {
            return T(L + "sync_start_sa_move", SwitchCardNo, AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
        }

        public static string CS_m314_set_org_txt(UInt16 CardNo, UInt16 AxisNo, Int16 org_logic)
        {
            return T(P + "set_org", CardNo, AxisNo, org_logic);
        }

        public static string CS_m314_set_ez_txt(UInt16 CardNo, UInt16 AxisNo, Int16 ez_logic)
        {
            return T(P + "set_ez", CardNo, AxisNo, ez_logic);
        }

        public static string CS_m314_set_ltc_src_txt(UInt16 CardNo, UInt16 AxisNo, Int16 ltc_src)
        {
            return T(P + "set_ltc_src", CardNo, AxisNo, ltc_src);
        }

        public static string CS_m314_set_pls_outfastmode_txt(UInt16 CardNo, UInt16 AxisNo, Int16 mode)
        {
            return T(P + "set_pls_outfastmode", CardNo, AxisNo, mode);
        }

        public static string CS_m314_set_pls_outwidth_txt(UInt16 CardNo, UInt16 AxisNo, Int16 width)
        {
            return T(P + "set_pls_outwidth", CardNo, AxisNo, width);
        }

        public static string CS_m314_set_electronic_cam_txt(UInt16 CardNo, UInt16 AxisNo, Int16 numerator, Int16 denominator, Int16 enable)
        {
            return T(P + "set_electronic_cam", CardNo, AxisNo, numerator, denominator, enable);
        }

        /// <summary>
        /// Only a reference to the first axis number is passed in, so the text names it.
        /// </summary>
        public static string CS_m314_start_tr_heli_xy_txt(UInt16 CardNo, ref UInt16 AxisArray,
            Int32 OffsetCx, Int32 OffsetCy, Int32 Depth, Int32 Pitch, Int16 DIR, Int32 StrVel, Int32 MaxVel, double Tacc, double Tdec)
        {
            // The axis argument is the literal text ref AxisArray[0], followed by the Int32 values
            // and the two doubles unchanged.
            return T(P + "start_tr_heli_xy", CardNo, "ref AxisArray[0]", OffsetCx, OffsetCy, Depth, Pitch, DIR, StrVel, MaxVel, Tacc, Tdec);
        }
        #endregion
    }
}
