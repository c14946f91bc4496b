/*
 * Routes motion-control requests to one of three card driver libraries, chosen by the shared value
 * Global.hardwaresel: 1 selects M114g.CM114g, 2 selects PCI_M114GL.CPCI_M114GL and 3 selects
 * PCI_M314.CPCI_M314. Each public static method switches on that value and adapts its arguments to
 * the chosen driver's signature, using integer casts, a combined axis index, copied axis arrays or
 * a sign split into a direction flag. It then returns the driver's Int16 status. In most methods a
 * selector with no matching case returns 0 and calls no driver, but the soft-limit methods send
 * every value other than 1 and 2 to the M314 library. Every call reads the selector anew, so a
 * change after dalreto_initial sends later calls to a library other than the one that was opened.
 */
using System;


using System.Windows.Forms;


using PCI_M314;
using PCI_M114GL;
using M114g;

namespace ZendaVex
{
    /// <summary>
    /// The class holds no fields; its only shared input is Global.hardwaresel. The M114GL and M314
    /// drivers get card and axis numbers as given. The M114g driver instead takes a single Int16
    /// axis index, AxisNo + 4 * SwitchCardNo. So card 1, axis 2 becomes index 6, and card 0, axis 3
    /// stays 3.
    /// </summary>
    public class ZendaVex_code
    {
        /// <summary>
        /// Dalreto controller initial
        /// </summary>
        /// <param name="existCards"></param>
        /// <returns></returns>
        public static Int16 dalreto_initial(ref Int16 existCards)
        {
            // CardStatue holds the open call's result. It stays 0 when the selector matches no
            // case, and then existCards keeps the value the caller passed in.
            Int16 CardStatue = 0;
            Int16 Cards = 0;
            // The M314 open call reports its card count through a UInt16, so it needs its own
            // unsigned local; Cards serves the two other libraries, which take an Int16.
            UInt16 Cards1 = 0;
            
                // Only the one library named by the selector is opened here; the other card
                // families are not touched.
                switch (Global.hardwaresel)
                {
                    case 1:
                        CardStatue = M114g.CM114g.CS_m114g_initial(ref Cards);  
                        // The count written by the driver is copied out through the ref parameter
                        // only after the call returns.
                        existCards = Cards;
                            break;
                    case 2:
                        CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_open(ref Cards);
                        existCards = Cards;
                            break;
                    case 3:
                        CardStatue = PCI_M314.CPCI_M314.CS_m314_open(ref Cards1);
                        // The unsigned count is cast to fit the Int16 existCards; any count up to
                        // 32767 keeps its value.
                        existCards = (Int16)Cards1;
                            break;
                    default:break;
            }
            
            // The value returned is the raw status of the chosen open call, or 0 when no case
            // matched.
            return CardStatue;
        }

        /// <summary>
        /// 取得所有輸入之IO狀態包含Home Sensor.EXP Emg. SVON Sensor.SVRDY Sensor
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="io_sts"></param>
        /// <returns></returns>
        public static Int16 dalreto_get_io_status(UInt16 SwitchCardNo,UInt16 AxisNo, ref UInt16 io_sts)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // The M114g driver addresses axes by one flat index, AxisNo + 4 *
                    // SwitchCardNo, cast to Int16; for example, card 2, axis 1 gives 9. The driver
                    // writes the status bits into io_sts.
                    return M114g.CM114g.CS_m114g_get_io_status((Int16)(AxisNo + 4 * SwitchCardNo), ref io_sts);
                case 2:
                    // The M114GL and M314 drivers take card and axis as separate UInt16 values, so
                    // both are forwarded unchanged.
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_get_io_status(SwitchCardNo, AxisNo, ref io_sts);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_get_io_status(SwitchCardNo, AxisNo, ref io_sts);
                // An unmatched selector returns 0 and leaves io_sts as the caller passed it.
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定Alarm 訊號的極性與模式
        /// alm_logic→設定Alarm訊號的極性(0:b接點 1:a接點) 
        /// alm_mode→設定Alarm訊號的模式(0:緊急停止 1:減速停止)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="alm_logic"></param>
        /// <param name="alm_mode"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_alm(UInt16 SwitchCardNo, UInt16 AxisNo,
            UInt16 alm_logic, UInt16 alm_mode)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // For M114g and M314, alm_logic and alm_mode are narrowed to Int16, which
                    // keeps any value up to 32767; M114GL receives the UInt16 values directly.
                    return M114g.CM114g.CS_m114g_set_alm((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)alm_logic, (Int16)alm_mode);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_alm(SwitchCardNo, AxisNo, alm_logic, alm_mode);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_alm(SwitchCardNo, AxisNo, (Int16)alm_logic, (Int16)alm_mode);
                default:
                    return 0;
            }
                    
        }


        #region Set parameter
        /// <summary>
        /// 設定InP 訊號的極性與致能
        /// </summary>
        /// <param name="SwitchCardNo">Card number</param>
        /// <param name="AxisNo">Axis number</param>
        /// <param name="inp_enable">inp_enable→設定InP 訊號是否致能</param>
        /// <param name="inp_logic">inp_logic→設定InP 訊號的極性</param>
        /// <returns></returns>
        public static Int16 dalreto_set_inp(UInt16 SwitchCardNo, UInt16 AxisNo,
            UInt16 inp_enable, UInt16 inp_logic)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // Same flat-index rule as the other M114g calls; inp_enable and inp_logic are
                    // narrowed to Int16 only for the M114g and M314 libraries.
                    return M114g.CM114g.CS_m114g_set_inp((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)inp_enable, (Int16)inp_logic);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_inp(SwitchCardNo, AxisNo, inp_enable, inp_logic);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_inp(SwitchCardNo, AxisNo, (Int16)inp_enable, (Int16)inp_logic);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定ERC 訊號的輸出極性與輸出模式
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="erc_logic"> erc_logic→設定ERC 訊號的輸出極性(0:b接點 1:a接點) </param>
        /// <param name="erc_on_time"> erc_on_time→設定ERC 訊號的輸出脈波寬度如下：
        ///                    erc_on_time   輸出脈寬
        ///                    0      64微秒
        ///                    1      128微秒
        ///                    2      256微秒
        ///                    3      512微秒
        ///                    4      1024微秒
        ///                    5      2048微秒
        ///                    6      4096微秒
        ///                    7      8192微秒</param>
        /// <returns></returns>
        public static Int16 dalreto_set_erc(UInt16 SwitchCardNo, UInt16 AxisNo,
            UInt16 erc_logic, UInt16 erc_on_time)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // The M114g and M114GL drivers receive erc_on_time as the 0–7 width code from
                    // the parameter table.
                    return M114g.CM114g.CS_m114g_set_erc((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)erc_logic, (Int16)erc_on_time);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_erc(SwitchCardNo, AxisNo, erc_logic, erc_on_time);
                // The M314 driver takes a count rather than the width code, so the code is
                // translated here. Code 0 gives 0 and code 7 gives 255. Each code n from 1 to 6
                // gives 2^(n+1): 1→4, 2→8, 3→16, 4→32, 5→64, 6→128. Codes above 7 also take the
                // power branch, so 8 gives 512.
                case 3:
                    Int16 count;
                    if (erc_on_time == 0)
                        count = 0;
                    else if (erc_on_time == 7)
                        count = 255;
                    else
                    {
                        // Math.Pow returns a double; for the codes 1–6 the result is a small power
                        // of two, so the Int16 cast keeps it exactly.
                        count = (Int16)System.Math.Pow(2, erc_on_time + 1);
                    }
                        
                    // The M314 call takes no polarity argument, so erc_logic has no effect when
                    // the selector is 3; only the translated count is sent.
                    return PCI_M314.CPCI_M314.CS_m314_set_erc(SwitchCardNo, AxisNo, count);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定驅動器SERVO訊號的開關
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="on_off">on_off→設定SERVO訊號 (0:Off 1:On)</param>
        /// <returns></returns>
        public static Int16 dalreto_set_servo(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 on_off)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // on_off is forwarded unchecked; M114g and M314 receive it as Int16, M114GL as
                    // the original UInt16.
                    return M114g.CM114g.CS_m114g_set_servo((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)on_off);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_servo(SwitchCardNo, AxisNo, on_off);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_servo(SwitchCardNo, AxisNo, (Int16)on_off);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定驅動器ALARM清除的開關
        /// ◆ PCI-M2H314 新增對Motor裡面的Alarm Reset
        /// on_off→設定ALRM訊號 (0:Off 1:On)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="on_off">on_off→設定ALRM訊號 (0:Off 1:On)</param>
        /// <returns></returns>
        public static Int16 dalreto_set_ralm(UInt16 SwitchCardNo,UInt16 AxisNo,UInt16 on_off)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // Same routing as dalreto_set_servo. M114g gets the flat index, so card 0,
                    // axis 3 is index 3 and card 1, axis 0 is index 4.
                    return M114g.CM114g.CS_m114g_set_ralm((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)on_off);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_ralm(SwitchCardNo, AxisNo, on_off);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_ralm(SwitchCardNo, AxisNo, (Int16)on_off);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定自動ERC 訊號的出訊與否(即馬達停止時，ERC自動動作)
        /// ◆ PCI-M2H314 不支援Auto ERC功能
        /// auto_erc_logic→設定是否自動發出 ERC 訊號 (0:不發出 1:自動發出)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="auto_erc_logic"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_auto_erc(UInt16 SwitchCardNo,UInt16 AxisNo,UInt16 auto_erc_logic)
        {
            // Only M114g and M114GL have a case. With selector 3 the method returns 0 and no call
            // reaches the M314 driver.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_auto_erc((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)auto_erc_logic);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_auto_erc(SwitchCardNo, AxisNo, auto_erc_logic);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定ERC訊號的開關
        /// Dalreto 網站操作手冊note: Only used for Internal Debug, Maybe have bug.
        /// ◆ PCI-M2H114 不支援此功能
        /// on_off→此函式設定ERC訊號的開關(0:off 1:on)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="on_off"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_erc_on(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 on_off)
        {
            // Each of the three selector values reaches its library's erc_on function. M114g and
            // M314 get on_off as Int16.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_erc_on((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)on_off);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_erc_on(SwitchCardNo, AxisNo, on_off);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_erc_on(SwitchCardNo, AxisNo, (Int16)on_off);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定EL訊號的極性與EL Stop Mode
        /// ◆每張晶片皆共用一組EL設定
        /// ell_logic→EL訊號的極性 (0:b接點 1:a接點)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="ell_logic"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_ell(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 ell_logic)
        {
            // Routed to all three libraries with the usual axis addressing; ell_logic is narrowed
            // to Int16 for M114g and M314.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_ell((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)ell_logic);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_ell(SwitchCardNo, AxisNo, ell_logic);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_ell(SwitchCardNo, AxisNo, (Int16)ell_logic);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// PCI-M2H314 不支援el
        /// ell_logic→設定EL的極性(0:b接點 1:a接點)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="el_logic"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_el(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 el_logic)
        {
            // Selector 3 has no case here, so M314 setups get 0 back and no EL polarity call is
            // made.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_el((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)el_logic);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_el(SwitchCardNo, AxisNo, el_logic);
                default:
                    return 0;
            }
            
        }

        /// <summary>
        /// 設定馬達一般原點回歸模式的相關參數
        /// home_mode→設定回歸原點模式(0:一般原點回歸 1:源象限原點回歸 
        ///                             2:反源象限原點回歸 3:一般原点回归+ Z-Phase)
        /// org_logic→設定原點訊號的極性(0:b接點 1:a接點)
        /// ez_logic→設定Z相訊號的極性(0:b接點 1:a接點)
        /// ez_count→當回歸模式為3時，此參數為設定Z相訊號的數量(0~3)
        /// erc_out→設定home traveling完畢是否發出ERC訊號 (0:不發出 1:自動發出)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="home_mode"></param>
        /// <param name="org_logic"></param>
        /// <param name="ez_logic"></param>
        /// <param name="ez_count"></param>
        /// <param name="erc_out"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_home_config(UInt16 SwitchCardNo, UInt16 AxisNo,
            UInt16 home_mode, UInt16 org_logic,
            UInt16 ez_logic, UInt16 ez_count, UInt16 erc_out)
        {
            // The M114g and M114GL calls receive all five settings. The M314 call takes only
            // home_mode, org_logic, ez_logic and ez_count, so erc_out has no effect when the
            // selector is 3.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_home_config((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)home_mode,
                    (Int16)org_logic, (Int16)ez_logic, (Int16)ez_count, (Int16)erc_out);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_home_config(SwitchCardNo, AxisNo, home_mode, org_logic, ez_logic, ez_count, erc_out);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_home_config(SwitchCardNo, AxisNo, (Int16)home_mode, (Int16)org_logic, (Int16)ez_logic, (Int16)ez_count);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定SD訊號極性與SD停止減速度
        /// ◆每張晶片皆共用一組SD設定
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="enable"></param>
        /// <param name="sd_logic"></param>
        /// <param name="sd_latch"></param>
        /// <param name="sd_mode"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_sd(UInt16 SwitchCardNo, UInt16 AxisNo, UInt16 enable,
            UInt16 sd_logic,UInt16 sd_latch,UInt16 sd_mode)
        {
            // The M314 call has no latch parameter, so sd_latch is not forwarded for selector 3.
            // enable, sd_logic and sd_mode still go through as Int16.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_sd((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)enable, (Int16)sd_logic,
                    (Int16)sd_latch, (Int16)sd_mode);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_sd(SwitchCardNo, AxisNo, enable, sd_logic, sd_latch, sd_mode);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_sd(SwitchCardNo, AxisNo, (Int16)enable, (Int16)sd_logic, (Int16)sd_mode);
                default:
                    return 0;
            }
        }
        
        /// <summary>
        /// 設定LTC訊號的極性
        /// ltc_logic→設定LTC訊號的極性(0:b接點 1:a接點)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="ltc_logic"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_ltc_logic(UInt16 SwitchCardNo, UInt16 AxisNo,
            UInt16 ltc_logic)
        {
            // Plain routing; ltc_logic is narrowed to Int16 for the M114g and M314 libraries and
            // passed unchanged to M114GL.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_ltc_logic((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)ltc_logic);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_ltc_logic(SwitchCardNo, AxisNo, ltc_logic);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_ltc_logic(SwitchCardNo, AxisNo, (Int16)ltc_logic);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定脈波命令的輸出模式
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="pls_outmode">pls_outmode→設定脈波命令的輸出模式
        /// 範圍：  0~3(0:OUT/DIR模式  1:OUT/DIR_負邏輯模式 
        ///              2:CW/CCW  3:CW/CCW_負邏輯模式)</param>
        /// <returns></returns>
        public static Int16 dalreto_set_pls_outmode(UInt16 SwitchCardNo, UInt16 AxisNo,
            UInt16 pls_outmode)
        {
            // The 0–3 mode code goes to all three libraries; no range check happens here, so
            // out-of-range codes reach the driver as they are.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_pls_outmode((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)pls_outmode);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_pls_outmode(SwitchCardNo, AxisNo, pls_outmode);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_pls_outmode(SwitchCardNo, AxisNo, (Int16)pls_outmode);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定編碼器的訊號來源
        /// ◆ PCI-M2H314 此functional along without function effect.
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="Src">設定台次的編碼器是由內部或外部脈波提供 (0:由驅動器提供 1:由外部編碼器提供)</param>
        /// <returns></returns>
        public static Int16 dalreto_set_feedback_src(UInt16 SwitchCardNo,UInt16 AxisNo,UInt16 Src)
        {
            // Src is forwarded to all three libraries, M314 included, as an Int16 for M114g and
            // M314.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_feedback_src((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)Src);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_feedback_src(SwitchCardNo, AxisNo, Src);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_feedback_src(SwitchCardNo, AxisNo, (Int16)Src);
                default:
                    return 0;
            }
        }


        /// <summary>
        /// 設定脈波命令的輸入模式
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="pls_iptmode"></param>
        /// <param name="pls_logic"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_pls_iptmode(UInt16 SwitchCardNo, UInt16 AxisNo,
            UInt16 pls_iptmode, UInt16 pls_logic)
        {
            // Both the input mode and the polarity pass through; only their integer type changes
            // for M114g and M314.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_pls_iptmode((Int16)(AxisNo + 4 * SwitchCardNo), (Int16)pls_iptmode,
                    (Int16)pls_logic);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_pls_iptmode(SwitchCardNo, AxisNo, pls_iptmode, pls_logic);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_pls_iptmode(SwitchCardNo, AxisNo, (Int16)pls_iptmode, (Int16)pls_logic);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// Sets a move ratio on the axis the selector's library addresses. Unlike most setters, it
        /// passes the double unchanged to all three libraries. M114g again gets the flat index
        /// AxisNo + 4 * SwitchCardNo.
        /// </summary>
        public static Int16 dalreto_set_move_ratio(UInt16 SwitchCardNo,UInt16 AxisNo,
            double move_ratio)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_move_ratio((Int16)(AxisNo + 4 * SwitchCardNo), move_ratio);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_move_ratio(SwitchCardNo, AxisNo, move_ratio);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_move_ratio(SwitchCardNo, AxisNo, move_ratio);
                default:
                    return 0;
            }
           
        }
        #endregion Set

        #region 控制module

        #region Interrupt

        /// <summary>
        /// 終止程式與硬體的連線
        /// </summary>
        public static Int16 dalreto_int_disable(UInt16 CardNo)
        {
            // Interrupt calls address a whole card, so CardNo goes to the driver without the axis
            // arithmetic; it is cast to Int16 for M114g. Selector 3 has no case and returns 0.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_int_disable((Int16)CardNo);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_int_disable(CardNo);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定各個中斷因子是否能在中斷程式中觸發中斷事件
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="int_factor"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_int_factor(UInt16 SwitchCardNo, UInt16 AxisNo,
            UInt32 int_factor)
        {
            // int_factor is a 32-bit mask for M114g and M114GL. M314 takes a UInt16, so the cast
            // keeps only the low 16 bits; for example, 0x00012345 becomes 0x2345.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_int_factor((Int16)(AxisNo + 4 * SwitchCardNo), int_factor);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_int_factor(SwitchCardNo, AxisNo, int_factor);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_int_factor(SwitchCardNo, AxisNo, (UInt16)int_factor);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 啟始程式與硬體的連線(並設定HW event)
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="phEvent"></param>
        /// <returns></returns>
        public static Int16 dalreto_int_enable(UInt16 CardNo, ref IntPtr phEvent)
        {
            // phEvent is passed by ref, so whatever the driver writes is visible to the caller.
            // For selector 3 or an unmatched value, phEvent comes back unchanged with status 0.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_int_enable((Int16)CardNo, ref phEvent);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_int_enable(CardNo, ref phEvent);
                default:
                    return 0;
            }
            
        }
        #endregion Interrupt

        /// <summary>
        /// 設定運動速度模式(T-curve)，進行單軸連續運動
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <returns></returns>
        public static Int16 dalreto_tv_move(UInt16 SwitchCardNo, UInt16 AxisNo,
            double StrVel, double MaxVel, double Tacc)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // M114g and M114GL receive StrVel and MaxVel as doubles, signs included, with
                    // no direction flag.
                    return M114g.CM114g.CS_m114g_tv_move((Int16)(AxisNo + 4 * SwitchCardNo), StrVel, MaxVel, Tacc);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_tv_move(SwitchCardNo, AxisNo, StrVel, MaxVel, Tacc);
                case 3:
                    // The M314 call takes Int32 speeds plus a direction flag, and the sign of
                    // MaxVel picks the branch. MaxVel 500 with StrVel 100 sends (100, 500, flag
                    // 0); MaxVel -500 with StrVel -100 sends (100, 500, flag 1). StrVel is negated
                    // whenever MaxVel is negative, whatever its own sign. The Int32 casts drop
                    // fractions, so 500.9 becomes 500.
                    if (MaxVel >= 0)
                        return PCI_M314.CPCI_M314.CS_m314_tv_move(SwitchCardNo, AxisNo, (Int32)StrVel, (Int32)MaxVel, Tacc, 0);
                    else
                        return PCI_M314.CPCI_M314.CS_m314_tv_move(SwitchCardNo, AxisNo, (Int32)(-1.0 * StrVel), (Int32)(-1.0 * MaxVel), Tacc, 1);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定運動速度模式(S-curve)，進行單軸連續運動
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="SVacc"></param>
        /// <returns></returns>
        public static Int16 dalreto_sv_move(UInt16 SwitchCardNo, UInt16 AxisNo,
            double StrVel, double MaxVel, double Tacc, double SVacc)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_sv_move((Int16)(AxisNo + 4 * SwitchCardNo), StrVel, MaxVel, Tacc, SVacc);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_sv_move(SwitchCardNo, AxisNo, StrVel, MaxVel, Tacc, SVacc);
                case 3:
                    // Same sign split as dalreto_tv_move. The M314 call has no S-curve argument,
                    // so SVacc is not forwarded for selector 3, while M114g and M114GL receive it.
                    if (MaxVel >= 0)
                        return PCI_M314.CPCI_M314.CS_m314_sv_move(SwitchCardNo, AxisNo, (Int32)StrVel, (Int32)MaxVel, Tacc, 0);
                    else
                        return PCI_M314.CPCI_M314.CS_m314_sv_move(SwitchCardNo, AxisNo, (Int32)(-1.0 * StrVel), (Int32)(-1.0 * MaxVel), Tacc, 1);
                default:
                    return 0;
            }
            
        }

        /// <summary>
        /// 鎖定最高速度的範圍
        /// 當fix_speed_range函式被呼叫後，速度最高將不能超過MaxVel
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="MaxVel"></param>
        /// <returns></returns>
        public static Int16 dalreto_fix_speed_range(UInt16 SwitchCardNo, UInt16 AxisNo,
            double MaxVel)
        {
            // Selector 3 has no case, so M314 setups get 0 back and no driver call is made.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_fix_speed_range((Int16)(AxisNo + 4 * SwitchCardNo), MaxVel);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_fix_speed_range(SwitchCardNo, AxisNo, MaxVel);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 解除最高速度的範圍
        /// 當fix_speed_range函式被呼叫後，需要使用unfix_speed_range函式才能將其解除
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <returns></returns>
        public static Int16 dalreto_unfix_speed_range(UInt16 SwitchCardNo, UInt16 AxisNo)
        {
            // This only reverses dalreto_fix_speed_range, so it too returns 0 for the M314
            // driver.
            switch (Global.hardwaresel)
            {
                // M114g receives the flat index here too, e.g. card 1, axis 0 gives 4.
                case 1:
                    return M114g.CM114g.CS_m114g_unfix_speed_range((Int16)(AxisNo + 4 * SwitchCardNo));
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_unfix_speed_range(SwitchCardNo, AxisNo);
                default:
                    return 0;
            }
            
        }

        /// <summary>
        /// 設定馬達的原點回歸執行
        /// 在主機Server端內部自動設定，不需此函式。
        /// TR模式不支援此函式，可使用SR模式。
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Dir"></param>
        /// <returns></returns>
        public static Int16 dalreto_home_move(UInt16 SwitchCardNo, UInt16 AxisNo,
            double StrVel, double MaxVel, double Tacc, Int16 Dir)
        {
            // Dir is used only by the M314 library; the M114g and M114GL calls take no direction
            // argument, so for them Dir has no effect. M314 also receives StrVel and MaxVel
            // truncated to Int32.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_home_move((Int16)(AxisNo + 4 * SwitchCardNo), StrVel, MaxVel, Tacc);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_home_move(SwitchCardNo, AxisNo, StrVel, MaxVel, Tacc);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_home_move(SwitchCardNo, AxisNo, (Int32)StrVel, (Int32)MaxVel, Tacc, Dir);
                default:
                    return 0;
            }
            
        }

        /// <summary>
        /// 執行梯型加速度運動(T-curve)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="Dist"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_tr_move(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Dist, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // Dist and both speeds stay doubles for M114g and M114GL.
                    return M114g.CM114g.CS_m114g_start_tr_move((Int16)(AxisNo + 4 * SwitchCardNo), Dist, StrVel, MaxVel, Tacc, Tdec);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_start_tr_move(SwitchCardNo, AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec);
                // For M314, Dist and both speeds are truncated toward zero to Int32: a distance of
                // 1000.6 becomes 1000 and -2.9 becomes -2. Tacc and Tdec stay doubles.
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_start_tr_move(SwitchCardNo, AxisNo, (Int32)Dist, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                default:
                    return 0;
            }
            
        }

        /// <summary>
        /// 執行S-curve型加速度運動(Symmetric S-curve)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="Dist"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <param name="SVacc"></param>
        /// <param name="SVdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_sr_move(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Dist, double StrVel, double MaxVel, double Tacc, double Tdec,
            double SVacc, double SVdec)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // The M114g and M114GL calls receive all eight motion values, including SVacc
                    // and SVdec.
                    return M114g.CM114g.CS_m114g_start_sr_move((Int16)(AxisNo + 4 * SwitchCardNo), Dist, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_start_sr_move(SwitchCardNo, AxisNo, Dist, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                // SVacc and SVdec are not forwarded to M314. Its call has the same argument list
                // as the trapezoid call in dalreto_start_tr_move, with Dist and both speeds as
                // Int32.
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_start_sr_move(SwitchCardNo, AxisNo, (Int32)Dist, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// start_ta_move:執行絕對座標定位–梯型加速度運動
        /// </summary>
        public static Int16 dalreto_start_ta_move(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Pos, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            // Uses the target position Pos instead of a distance, but otherwise routes the same
            // way as dalreto_start_tr_move.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_start_ta_move((Int16)(AxisNo + 4 * SwitchCardNo), Pos, StrVel, MaxVel, Tacc, Tdec);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_start_ta_move(SwitchCardNo, AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec);
                case 3:
                    // Pos is truncated to Int32 for M314, so 250.75 becomes 250 and the move ends
                    // at the whole-number position.
                    return PCI_M314.CPCI_M314.CS_m314_start_ta_move(SwitchCardNo, AxisNo, (Int32)Pos, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);

                default:
                    return 0;
            }
        }

        /// <summary>
        /// start_sa_move:執行絕對座標定位–S-Curve型加速度運動
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="Pos"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <param name="SVacc"></param>
        /// <param name="SVdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_sa_move(UInt16 SwitchCardNo, UInt16 AxisNo,
            double Pos, double StrVel, double MaxVel, double Tacc, double Tdec,
            double SVacc, double SVdec)
        {
            switch (Global.hardwaresel)
            {
                case 1:
                    // M114g gets the flat axis index; M114GL gets card and axis separately, each
                    // with both S-curve values.
                    return M114g.CM114g.CS_m114g_start_sa_move((Int16)(AxisNo + 4 * SwitchCardNo), Pos, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_start_sa_move(SwitchCardNo, AxisNo, Pos, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                // As in dalreto_start_sr_move, the M314 call carries no SVacc or SVdec, and Pos
                // and both speeds become Int32.
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_start_sa_move(SwitchCardNo, AxisNo, (Int32)Pos, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 2D的絕對直線插補(Absolute line interpolation)運動
        /// Linear interpolation is the most commonly used trajectory 
        /// planning function to move the two axis along straight line.
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="AxisArray"></param>
        /// <param name="PosX"></param>
        /// <param name="PosY"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_ta_line2(UInt16 CardNo, ref UInt16[] AxisArray,
            double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            // The line-interpolation methods with an axis array share one pattern. The leading
            // entries of AxisArray are copied into a fresh array of the element type the chosen
            // library expects, the copy is passed on, and the driver's status is returned. Here
            // AxisArray needs at least two entries, or the copy loop throws
            // IndexOutOfRangeException; extra entries are ignored. Although it is passed by ref,
            // this method only reads it.
            Int16 CardStatue = 0;
            // Both buffers are allocated on every call, but the selector decides which one, if
            // any, is filled and used.
            Int16[] AxisArray_M114g = new Int16[2];
            UInt16[] AxisArray_Pci = new UInt16[2];
            switch (Global.hardwaresel)
            {
                case 1:
                    for (int i = 0; i < 2; i++)
                    {
                        // UInt16 axis numbers are cast to Int16 for M114g; numbers up to 32767
                        // keep their value.
                        AxisArray_M114g[i] = (Int16)AxisArray[i]; 
                    }
                    CardStatue = M114g.CM114g.CS_m114g_start_ta_line2((Int16)CardNo, AxisArray_M114g,
                    PosX, PosY, StrVel, MaxVel, Tacc, Tdec);
                    break;
                case 2:
                    for (int i = 0; i < 2; i++)
                    {
                        // The element type already matches, so this loop only copies, and the
                        // driver gets a separate array from the caller's.
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_ta_line2(CardNo, AxisArray_Pci,
                    PosX, PosY, StrVel, MaxVel, Tacc, Tdec);
                    break;
                case 3:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    // M314 takes the axes as a ref to the copy's first element rather than as an
                    // array. It takes positions and speeds as Int32, so PosX 10.8 becomes 10.
                    // CardNo is passed unchanged.
                    CardStatue = PCI_M314.CPCI_M314.CS_m314_start_ta_move_xy(CardNo, ref AxisArray_Pci[0], (Int32)PosX, (Int32)PosY, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                    break;
                default:
                    // An unmatched selector leaves CardStatue at 0, which is returned and no
                    // driver is called.
                    break;
            }
            
            return CardStatue;
        }

        /// <summary>
        /// 2D的絕對直線插補(Absolute line interpolation)－S-Curve
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="AxisArray"></param>
        /// <param name="PosX"></param>
        /// <param name="PosY"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <param name="SVacc"></param>
        /// <param name="SVdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_sa_line2(UInt16 CardNo, ref UInt16[] AxisArray,
            double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec,
            double SVacc, double SVdec)
        {
            // Same copy-and-dispatch pattern as dalreto_start_ta_line2, with SVacc and SVdec added
            // for the M114g and M114GL libraries.
            Int16 CardStatue = 0;
            Int16[] AxisArray_M114g = new Int16[2];
            UInt16[] AxisArray_Pci = new UInt16[2];
            switch (Global.hardwaresel)
            {
                case 1:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_M114g[i] = (Int16)AxisArray[i]; 
                    }
                    CardStatue = M114g.CM114g.CS_m114g_start_sa_line2((Int16)CardNo, AxisArray_M114g,
                    PosX, PosY, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                    break;
                case 2:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_sa_line2(CardNo, AxisArray_Pci,
                    PosX, PosY, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                    break;
                case 3:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    // The M314 xy call has no S-curve arguments, so SVacc and SVdec are not
                    // passed. Its argument list matches the one used in dalreto_start_ta_line2.
                    CardStatue = PCI_M314.CPCI_M314.CS_m314_start_sa_move_xy(CardNo, ref AxisArray_Pci[0], (Int32)PosX, (Int32)PosY, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                    break;
                default:
                    break;
            }
            
            return CardStatue;
        }

        /// <summary>
        /// 2D的相對直線插補(Relative line interpolation)－S-Curve
        /// </summary>
        public static Int16 dalreto_start_sr_line2(UInt16 CardNo, ref UInt16[] AxisArray,
            double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec,
            double SVacc, double SVdec)
        {
            // Relative variant: DistX and DistY are offsets rather than target positions; the same
            // two-entry axis copy applies.
            Int16 CardStatue = 0;
            Int16[] AxisArray_M114g = new Int16[2];
            UInt16[] AxisArray_Pci = new UInt16[2];
            switch (Global.hardwaresel)
            {
                case 1:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_M114g[i] = (Int16)AxisArray[i]; 
                    }
                    CardStatue = M114g.CM114g.CS_m114g_start_sr_line2((Int16)CardNo, AxisArray_M114g,
                    DistX, DistY, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                    break;
                case 2:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_sr_line2(CardNo, AxisArray_Pci,
                    DistX, DistY, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                    break;
                case 3:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    // Offsets and speeds become Int32 for M314 and SVacc and SVdec are not passed;
                    // for example, DistX -3.7 becomes -3.
                    CardStatue = PCI_M314.CPCI_M314.CS_m314_start_sr_move_xy(CardNo, ref AxisArray_Pci[0], (Int32)DistX, (Int32)DistY, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                    break;
                default:
                    break;
            }
            
            return CardStatue;
        }


        /// <summary>
        /// 2D的相對座標定位直線插補–梯型加速度運動
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="AxisArray"></param>
        /// <param name="DistX"></param>
        /// <param name="DistY"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_tr_line2(UInt16 CardNo, ref UInt16[] AxisArray,
            double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            // Trapezoid relative 2D move. It uses the same two-entry copy, and no S-curve values
            // are involved for any library.
            Int16 CardStatue = 0;
            Int16[] AxisArray_M114g = new Int16[2];
            UInt16[] AxisArray_Pci = new UInt16[2];
            switch (Global.hardwaresel)
            {
                case 1:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_M114g[i] = (Int16)AxisArray[i]; 
                    }
                    CardStatue = M114g.CM114g.CS_m114g_start_tr_line2((Int16)CardNo, AxisArray_M114g,
                    DistX, DistY, StrVel, MaxVel, Tacc, Tdec);
                    break;
                case 2:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_tr_line2(CardNo, AxisArray_Pci,
                    DistX, DistY, StrVel, MaxVel, Tacc, Tdec);
                    break;
                case 3:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    // M314 is reached through its tr_move_xy function with Int32 offsets and
                    // speeds and double Tacc and Tdec.
                    CardStatue = PCI_M314.CPCI_M314.CS_m314_start_tr_move_xy(CardNo, ref AxisArray_Pci[0], (Int32)DistX, (Int32)DistY, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                    break;
                default:
                    break;
            }
            
            return CardStatue;
        }

        /// <summary>
        /// 3D的相對直線插補(Relative line interpolation)－S-Curve
        /// 啟始在平面以外某一座標位置的與原先直線插補相同方向的直線插補。
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="AxisArray"></param>
        /// <param name="DistX"></param>
        /// <param name="DistY"></param>
        /// <param name="DistZ"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <param name="SVacc"></param>
        /// <param name="SVdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_sr_line3(UInt16 CardNo, ref UInt16[] AxisArray,
            double DistX, double DistY, double DistZ, double StrVel, double MaxVel, double Tacc, double Tdec,
            double SVacc, double SVdec)
        {
            // The 3D versions copy three axis entries, so AxisArray must hold at least three; a
            // two-entry array makes the loop throw before any driver call.
            Int16 CardStatue = 0;
            Int16[] AxisArray_M114g = new Int16[3];
            UInt16[] AxisArray_Pci = new UInt16[3];
            switch (Global.hardwaresel)
            {
                case 1:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_M114g[i] = (Int16)AxisArray[i]; 
                    }
                    CardStatue = M114g.CM114g.CS_m114g_start_sr_line3((Int16)CardNo, AxisArray_M114g,
                    DistX, DistY, DistZ, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                    break;
                case 2:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_sr_line3(CardNo, AxisArray_Pci,
                    DistX, DistY, DistZ, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                    break;
                case 3:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    // The M314 xyz call takes Int32 distances and speeds and receives neither
                    // SVacc nor SVdec.
                    CardStatue = PCI_M314.CPCI_M314.CS_m314_start_sr_move_xyz(CardNo, ref AxisArray_Pci[0], (Int32)DistX, (Int32)DistY, (Int32)DistZ, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                    break;
                default:
                    break;
            }
            
            return CardStatue;
        }

        /// <summary>
        /// 啟始在平面以外某一座標位置的與原先直線插補相同方向的直線插補。
        /// 3D的相對座標定位直線插補–梯型加速度運動
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="AxisArray"></param>
        /// <param name="DistX"></param>
        /// <param name="DistY"></param>
        /// <param name="DistZ"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_tr_line3(UInt16 CardNo, ref UInt16[] AxisArray,
            double DistX, double DistY, double DistZ, double StrVel, double MaxVel, 
            double Tacc, double Tdec)
        {
            // Trapezoid relative 3D move, using the same three-entry copy as
            // dalreto_start_sr_line3 but without S-curve values.
            Int16 CardStatue = 0;
            Int16[] AxisArray_M114g = new Int16[3];
            UInt16[] AxisArray_Pci = new UInt16[3];
            switch (Global.hardwaresel)
            {
                case 1:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_M114g[i] = (Int16)AxisArray[i]; 
                    }
                    CardStatue = M114g.CM114g.CS_m114g_start_tr_line3((Int16)CardNo, AxisArray_M114g,
                    DistX, DistY, DistZ, StrVel, MaxVel, Tacc, Tdec);
                    break;
                case 2:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_tr_line3(CardNo, AxisArray_Pci,
                    DistX, DistY, DistZ, StrVel, MaxVel, Tacc, Tdec);
                    break;
                case 3:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    // Int32 truncation applies to DistX, DistY, DistZ and both speeds before the
                    // M314 call.
                    CardStatue = PCI_M314.CPCI_M314.CS_m314_start_tr_move_xyz(CardNo, ref AxisArray_Pci[0], (Int32)DistX, (Int32)DistY, (Int32)DistZ, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                    break;
                default:
                    break;
            }
          
            return CardStatue;
        }

        /// <summary>
        /// 3D的絕對直線插補(Absolute line interpolation - S-curve speed profile)運動
        /// Linear interpolation is the most commonly used trajectory 
        /// planning function to move the two axis along straight line.
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="AxisArray"></param>
        /// <param name="PosX"></param>
        /// <param name="PosY"></param>
        /// <param name="PosZ"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <param name="SVacc"></param>
        /// <param name="SVdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_sa_line3(UInt16 CardNo, ref UInt16[] AxisArray,
            double PosX, double PosY, double PosZ, double StrVel, double MaxVel, double Tacc,
            double Tdec, double SVacc, double SVdec)
        {
            // Absolute S-curve 3D move. The same three-entry copy applies, and PosX, PosY and PosZ
            // are target positions.
            Int16 CardStatue = 0;
            Int16[] AxisArray_M114g = new Int16[3];
            UInt16[] AxisArray_Pci = new UInt16[3];
            switch (Global.hardwaresel)
            {
                case 1:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_M114g[i] = (Int16)AxisArray[i]; 
                    }
                    CardStatue = M114g.CM114g.CS_m114g_start_sa_line3((Int16)CardNo, AxisArray_M114g,
                    PosX, PosY, PosZ, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                    break;
                case 2:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_sa_line3(CardNo, AxisArray_Pci,
                    PosX, PosY, PosZ, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                    break;
                case 3:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    // For M314, the positions are truncated to Int32 and the S-curve values are
                    // not passed, as in the relative 3D case.
                    CardStatue = PCI_M314.CPCI_M314.CS_m314_start_sa_move_xyz(CardNo, ref AxisArray_Pci[0], (Int32)PosX, (Int32)PosY, (Int32)PosZ, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                    break;
                default:
                    break;
            }
            
            return CardStatue;
        }

        /// <summary>
        /// 3D的絕對直線插補(Absolute line interpolation - Trapezoidal speed profile)運動
        /// Linear interpolation is the most commonly used trajectory 
        /// planning function to move the two axis along straight line.
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="AxisArray"></param>
        /// <param name="PosX"></param>
        /// <param name="PosY"></param>
        /// <param name="PosZ"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_ta_line3(UInt16 CardNo, ref UInt16[] AxisArray,
            double PosX, double PosY, double PosZ, double StrVel, double MaxVel, 
            double Tacc, double Tdec)
        {
            // Absolute trapezoid 3D move, using the three-entry copy and no S-curve values.
            Int16 CardStatue = 0;
            Int16[] AxisArray_M114g = new Int16[3];
            UInt16[] AxisArray_Pci = new UInt16[3];
            switch (Global.hardwaresel)
            {
                case 1:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_M114g[i] = (Int16)AxisArray[i]; 
                    }
                    CardStatue = M114g.CM114g.CS_m114g_start_ta_line3((Int16)CardNo, AxisArray_M114g,
                    PosX, PosY, PosZ, StrVel, MaxVel, Tacc, Tdec);
                    break;
                case 2:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_ta_line3(CardNo, AxisArray_Pci,
                    PosX, PosY, PosZ, StrVel, MaxVel, Tacc, Tdec);
                    break;
                case 3:
                    for (int i = 0; i < 3; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    // M314 receives Int32 positions and speeds through its ta_move_xyz function.
                    CardStatue = PCI_M314.CPCI_M314.CS_m314_start_ta_move_xyz(CardNo, ref AxisArray_Pci[0], (Int32)PosX, (Int32)PosY, (Int32)PosZ, (Int32)StrVel, (Int32)MaxVel, Tacc, Tdec);
                    break;
                default:
                    break;
            }
            
            return CardStatue;
        }

        /// <summary>
        /// 4D的相對座標定位直線插補–S型加速度運動
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="DistX"></param>
        /// <param name="DistY"></param>
        /// <param name="DistZ"></param>
        /// <param name="DistU"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <param name="SVacc"></param>
        /// <param name="SVdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_sr_line4(UInt16 CardNo, double DistX, double DistY,
            double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec,
            double SVacc, double SVdec)
        {
            // The 4D line methods take no axis array. Each passes CardNo, cast to Int16 for M114g,
            // and four values to the M114g or M114GL library. Selector 3 returns 0 with no driver
            // call.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_start_sr_line4((Int16)CardNo, DistX,
                    DistY, DistZ, DistU, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_start_sr_line4(CardNo, DistX,
                    DistY, DistZ, DistU, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                default:
                    return 0;
            }
            
        }

        /// <summary>
        /// 4維的絕對座標定位直線插補–S型加速度運動。
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="PosX"></param>
        /// <param name="PosY"></param>
        /// <param name="PosZ"></param>
        /// <param name="PosU"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <param name="SVacc"></param>
        /// <param name="SVdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_sa_line4(UInt16 CardNo, double PosX, double PosY,
            double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec,
            double SVacc, double SVdec)
        {
            // Absolute S-curve 4D move, with the same two-library routing as
            // dalreto_start_sr_line4.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_start_sa_line4((Int16)CardNo, PosX, PosY,
                    PosZ, PosU, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_start_sa_line4(CardNo, PosX, PosY,
                    PosZ, PosU, StrVel, MaxVel, Tacc, Tdec, SVacc, SVdec);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 4D的相對座標定位直線插補–梯型加速度運動
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="DistX"></param>
        /// <param name="DistY"></param>
        /// <param name="DistZ"></param>
        /// <param name="DistU"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_tr_line4(UInt16 CardNo, double DistX, double DistY,
            double DistZ, double DistU, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            // Relative trapezoid 4D move. Only M114g and M114GL are called, and the other
            // selectors return 0.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_start_tr_line4((Int16)CardNo, DistX,
                    DistY, DistZ, DistU, StrVel, MaxVel, Tacc, Tdec);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_start_tr_line4(CardNo, DistX,
                    DistY, DistZ, DistU, StrVel, MaxVel, Tacc, Tdec);
                default:
                    return 0;
            }
            
        }

        /// <summary>
        /// 4D的絕對座標定位直線插補–梯型加速度運動
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="PosX"></param>
        /// <param name="PosY"></param>
        /// <param name="PosZ"></param>
        /// <param name="PosU"></param>
        /// <param name="StrVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_ta_line4(UInt16 CardNo, double PosX, double PosY,
            double PosZ, double PosU, double StrVel, double MaxVel, double Tacc, double Tdec)
        {
            // Absolute trapezoid 4D move, with the same routing and the same 0 result for selector
            // 3.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_start_ta_line4((Int16)CardNo, PosX, PosY,
                    PosZ, PosU, StrVel, MaxVel, Tacc, Tdec);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_start_ta_line4(CardNo, PosX, PosY,
                    PosZ, PosU, StrVel, MaxVel, Tacc, Tdec);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// PCI-M114GL-R不支援此運動模式，請使用PCI-M114GL-J、M114g或PCI-M2H314
        /// 以2軸當圓點執行相對座標運動串列圓弧或螺旋運動
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="AxisArray"></param>
        /// <param name="OffsetCx"></param>
        /// <param name="OffsetCy"></param>
        /// <param name="OffsetEx"></param>
        /// <param name="OffsetEy"></param>
        /// <param name="DIR"></param>
        /// <param name="MaxVel"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_r_arc2(UInt16 CardNo, ref UInt16[] AxisArray,
            double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double MaxVel)
        {
            // For M114g the arc is passed with MaxVel alone. For M114GL, the trapezoid arc call
            // takes further speed and timing arguments: StartVel is set equal to MaxVel, and 0
            // fills the last two arguments. So MaxVel 2000 sends 2000, 2000, 0, 0. Selector 3 has
            // no case and returns 0.
            Int16 CardStatue = 0;
            Int16[] AxisArray_M114g = new Int16[2];
            UInt16[] AxisArray_Pci = new UInt16[2];
            // StartVel is used only by the M114GL call.
            double StartVel = MaxVel;
            switch (Global.hardwaresel)
            {
                case 1:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_M114g[i] = (Int16)AxisArray[i];
                    }
                    CardStatue = M114g.CM114g.CS_m114g_start_r_arc2((Int16)CardNo, AxisArray_M114g,
                    OffsetCx, OffsetCy, OffsetEx, OffsetEy, DIR, MaxVel);
                    break;
                case 2:
                    for (int i = 0; i < 2; i++)
                    {
                        AxisArray_Pci[i] = (UInt16)AxisArray[i];
                    }
                    // M114GL is served by its tr_arc2 function, with the copied axes and DIR
                    // passed unchanged.
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_tr_arc2(CardNo,
                    AxisArray_Pci, OffsetCx, OffsetCy, OffsetEx, OffsetEy, DIR, StartVel, MaxVel, 0, 0);                    
                    break;
                default:
                    break;
            }
            return CardStatue;
        }


        /// <summary>
        /// PCI-M114GL-J不支援此運動模式，請使用M114g、PCI-M114GL或PCI-M2H314
        /// 以3軸當圓點執行相對座標運動串列3維的圓弧或螺旋運動
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="OffsetCx"></param>
        /// <param name="OffsetCy"></param>
        /// <param name="OffsetEx"></param>
        /// <param name="OffsetEy"></param>
        /// <param name="DistZ"></param>
        /// <param name="DIR"></param>
        /// <param name="StartVel"></param>
        /// <param name="MaxVel"></param>
        /// <param name="Tacc"></param>
        /// <param name="Tdec"></param>
        /// <returns></returns>
        public static Int16 dalreto_start_tr_arc_xyz(UInt16 CardNo,
            double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, Int16 DIR,
            double StartVel, double MaxVel, double Tacc, double Tdec)
        {
            // The M114g and M114GL libraries receive the same argument list. Selector 3 has its
            // own case that calls nothing, so it returns 0, just as an unmatched value does.
            Int16 CardStatue = 0;
            switch (Global.hardwaresel)
            {
                case 1:
                    CardStatue = M114g.CM114g.CS_m114g_start_tr_arc_xyz((Int16)CardNo,
                    OffsetCx, OffsetCy, OffsetEx, OffsetEy, DistZ, DIR, StartVel, MaxVel, Tacc, Tdec);
                    break;
                case 2:
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_start_tr_arc_xyz(CardNo,
                    OffsetCx, OffsetCy, OffsetEx, OffsetEy, DistZ, DIR, StartVel, MaxVel, Tacc, Tdec);
                    break;
                case 3:
                    break;
                default:
                    break;
            }
            return CardStatue;
        }

        /// <summary>
        /// Reads card-level TTL inputs from the M114g library only, passing CardNo cast to Int16
        /// with no axis arithmetic. For any other selector, including 2, input_sts is left as
        /// passed and 0 is returned.
        /// </summary>
        public static Int16 dalreto_ttl_input(UInt16 CardNo, ref Int16 input_sts)
        {
            Int16 CardStatue = 0;
            switch (Global.hardwaresel)
            {
                case 1:
                    CardStatue = M114g.CM114g.CS_m114g_ttl_input((Int16)CardNo, ref input_sts);
                    break;
                case 2:
                     break;
                default:
                    
                    break;
            }
            return CardStatue;
        }
        /// <summary>
        /// Reads a card's axis input bits. Each library writes into a local of the type it expects,
        /// which is then copied to input_sts. An Int16 value of -1 from M114g becomes 65535 through
        /// the cast, so the bit pattern is kept. Selector 3 or an unmatched value leaves input_sts
        /// unchanged and returns 0.
        /// </summary>
        public static Int16 dalreto_axis_input(UInt16 CardNo, ref UInt16 input_sts)
        {
            Int16 CardStatue = 0;
            // Separate locals let each call pass a ref of the exact type its driver declares.
            Int16 input_sts_M114 = 0;
            UInt16 input_sts_PCI = 0;
            switch (Global.hardwaresel)
            {
                case 1:
                    CardStatue = M114g.CM114g.CS_m114g_axis_input((Int16)CardNo, ref input_sts_M114);
                    input_sts = (UInt16)input_sts_M114;
                    break;
                case 2:
                    CardStatue = PCI_M114GL.CPCI_M114GL.CS_M114GL_axis_input(CardNo, ref input_sts_PCI);
                    input_sts = (UInt16)input_sts_PCI;
                    break;
                default:
                    break;
            }
            return CardStatue;
        }
        #region Syncros IO
        #region GPIO Digital IO
        /// <summary>
        /// 數位output.範圍(0~4)
        /// CardNo→伺服器號碼。
        /// Ch_No→訊號線號碼。
        /// value→輸出量。
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="Ch_No"></param>
        /// <param name="value"></param>
        /// <returns></returns>
        public static Int16 dalreto_ttl_output(UInt16 CardNo,
            Int16 Ch_No, Int16 value)
        {
            // Only M114g drives the TTL outputs. Selector 2 breaks out of the switch like the
            // default, and the method returns 0 without writing any output.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_ttl_output((Int16)CardNo, Ch_No, value);
                case 2:
                    break;
                default:
                    break;
            }
            return 0;
        }
        /// <summary>
        /// 數位output.範圍(0~28)
        /// CardNo→伺服器號碼。
        /// Ch_No→訊號線號碼。
        /// value→輸出量。
        /// </summary>
        /// <param name="CardNo"></param>
        /// <param name="Ch_No"></param>
        /// <param name="value"></param>
        /// <returns></returns>
        public static Int16 dalreto_axis_output(UInt16 CardNo,
            UInt16 Ch_No, UInt16 value)
        {
            // M114g gets all three values cast to Int16, and M114GL gets them unchanged. Selector
            // 3 falls to the final return 0.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_axis_output((Int16)CardNo, (Int16)Ch_No, (Int16)value);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_axis_output(CardNo, Ch_No, value);
                default:
                    break;
            }
            return 0;
        }
        #endregion
        #endregion

        /// <summary>
        /// 讀取位置命令計數器(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="cmd"></param>
        /// <returns></returns>
        public static Int16 dalreto_get_command(UInt16 SwitchCardNo,UInt16 AxisNo,
            ref Int32 cmd)
        {
            // cmd is an Int32 written by the driver for all three libraries; an unmatched selector
            // leaves it unchanged and returns 0.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_get_command((Int16)(AxisNo + 4 * SwitchCardNo), ref cmd);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_get_command(SwitchCardNo, AxisNo, ref cmd);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_get_command(SwitchCardNo, AxisNo, ref cmd);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 讀取位置編碼器計數器(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="pos"></param>
        /// <returns></returns>
        public static Int16 dalreto_get_position(UInt16 SwitchCardNo,UInt16 AxisNo,
            ref double pos)
        {
            // pos is a double in every library's signature; an unmatched selector leaves it as
            // passed.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_get_position((Int16)(AxisNo + 4 * SwitchCardNo), ref pos);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_get_position(SwitchCardNo, AxisNo, ref pos);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_get_position(SwitchCardNo, AxisNo, ref pos);
                default:
                    return 0;

            }
            
        }

        /// <summary>
        /// 立即停止馬達(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <returns></returns>
        public static Int16 dalreto_emg_stop(UInt16 SwitchCardNo,UInt16 AxisNo)
        {
            // The stop request goes only to the axis named; M114g receives the flat index, so card
            // 1, axis 1 is index 5.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_emg_stop((Int16)(AxisNo + 4 * SwitchCardNo));
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_emg_stop(SwitchCardNo, AxisNo);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_emg_stop(SwitchCardNo, AxisNo);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 讀取位置誤差計數器(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="error"></param>
        /// <returns></returns>
        public static Int16 dalreto_get_error_counter(UInt16 SwitchCardNo,UInt16 AxisNo,
            ref Int16 error)
        {
            // error is an Int16 in all three driver signatures, so it is passed straight through
            // without a local.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_get_error_counter((Int16)(AxisNo + 4 * SwitchCardNo), ref error);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_get_error_counter(SwitchCardNo, AxisNo, ref error);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_get_error_counter(SwitchCardNo, AxisNo, ref error);
                default:
                    return 0;
            }
        }


        /// <summary>
        /// 讀取目標位置(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="pos"></param>
        /// <returns></returns>
        public static Int16 dalreto_get_target_pos(UInt16 SwitchCardNo,UInt16 AxisNo,
            ref double pos)
        {
            // Reads the target position into pos for all three libraries, with the usual axis
            // addressing.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_get_target_pos((Int16)(AxisNo + 4 * SwitchCardNo), ref pos);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_get_target_pos(SwitchCardNo, AxisNo, ref pos);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_get_target_pos(SwitchCardNo, AxisNo, ref pos);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 讀取目前速度(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="speed"></param>
        /// <returns></returns>
        public static Int16 dalreto_get_current_speed(UInt16 SwitchCardNo,UInt16 AxisNo, 
            ref double speed)
        {
            // speed is written as a double by each library; an unmatched selector returns 0 and
            // leaves it unchanged.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_get_current_speed((Int16)(AxisNo + 4 * SwitchCardNo), ref speed);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_get_current_speed(SwitchCardNo, AxisNo, ref speed);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_get_current_speed(SwitchCardNo, AxisNo, ref speed);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 詢問台次的狀態-包含Ready/Busy
        /// ※※※注意，此函式不支援PCI-M314。請使用axis_state函式套件庫替代。
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <returns></returns>
        public static Int16 dalreto_motion_done
            (UInt16 SwitchCardNo,UInt16 AxisNo)
        {
            // Selector 3 has no case here, so M314 setups get 0 and no driver is queried.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_motion_done((Int16)(AxisNo + 4 * SwitchCardNo));
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_motion_done(SwitchCardNo, AxisNo);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定位置編碼器計數器(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="pos"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_position(UInt16 SwitchCardNo,UInt16 AxisNo,
            double pos)
        {
            // Writes pos into the encoder counter of the one axis named, for each of the three
            // libraries.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_position((Int16)(AxisNo + 4 * SwitchCardNo), pos);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_position(SwitchCardNo, AxisNo, pos);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_position(SwitchCardNo, AxisNo, pos);
                default:
                    return 0;
            }
            
        }

        /// <summary>
        /// 設定位置命令計數器(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="cmd"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_command(UInt16 SwitchCardNo,UInt16 AxisNo,
            Int32 cmd)
        {
            // cmd is an Int32 for every library, so no conversion happens before the call.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_command((Int16)(AxisNo + 4 * SwitchCardNo), cmd);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_command(SwitchCardNo, AxisNo, cmd);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_set_command(SwitchCardNo, AxisNo, cmd);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 清除位置誤差計數器(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <returns></returns>
        public static Int16 dalreto_reset_error_counter
            (UInt16 SwitchCardNo,UInt16 AxisNo)
        {
            // Clears the error counter through each library's reset function, with the usual flat
            // index for M114g.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_reset_error_counter((Int16)(AxisNo + 4 * SwitchCardNo));
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_reset_error_counter(SwitchCardNo, AxisNo);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_reset_error_counter(SwitchCardNo, AxisNo);
                default:
                    return 0;
            }
        }

        /// <summary>
        /// 設定目標位置(指定台次)
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="pos"></param>
        /// <returns></returns>
        public static Int16 dalreto_reset_target_pos(UInt16 SwitchCardNo,UInt16 AxisNo,
            double pos)
        {
            // M114GL is served by its set_target_pos function, while M114g and M314 use their
            // reset_target_pos functions; pos is a double for all three.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_reset_target_pos((Int16)(AxisNo + 4 * SwitchCardNo), pos);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_target_pos(SwitchCardNo, AxisNo, pos);
                case 3:
                    return PCI_M314.CPCI_M314.CS_m314_reset_target_pos(SwitchCardNo, AxisNo, pos);
                default:
                    return 0;
            }
        }
        #endregion 控制module

        #region Encoder Module
        /// <summary>
        /// 設定軸計數器數值
        /// </summary>
        /// <param name="SwitchCardNo"></param>
        /// <param name="AxisNo"></param>
        /// <param name="setValue"></param>
        /// <returns></returns>
        public static Int16 dalreto_set_axis_counter_value(UInt16 SwitchCardNo,UInt16 AxisNo,
            Int32 setValue)
        {
            // Only M114GL has a driver call. Selectors 1 and 3 return 0 in explicit cases and
            // write no counter.
            switch (Global.hardwaresel)
            {
                case 1:
                    return 0;
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_axis_counter_value(SwitchCardNo,AxisNo,setValue);
                case 3:
                    return 0;
                default:
                    return 0;
            }
            
        }

        #endregion

        #region Softwarelimit
        /// <summary>
        /// 設置軟體限位：設置正負軟體限位的位置
        /// </summary>
        public static Int16 dalreto_set_soft_limit(UInt16 CardNo,UInt16 AxisNo,
            Int32 Plimit,Int32 Nlimit)
        {
            // Here the default branch calls the M314 library, so every selector other than 1 or 2
            // reaches CS_m314_set_soft_limit, including values such as 0. M114g gets CardNo * 4 +
            // AxisNo, the same value as AxisNo + 4 * SwitchCardNo elsewhere; card 1, axis 3 gives
            // 7.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_set_soft_limit((Int16)(CardNo * 4 + AxisNo), Plimit,Nlimit); 
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_set_soft_limit(CardNo, AxisNo, Plimit,Nlimit);

                default:
                    return PCI_M314.CPCI_M314.CS_m314_set_soft_limit(CardNo, AxisNo, Plimit,Nlimit);
            }
        }

        /// <summary>
        ///enable softwarelimit 
        ///如果action值為0關閉函式功能，反之則設開啟軟體限位
        /// </summary>
        /// <param name="CardNo">Card number</param>
        /// <param name="AxisNo">Axis number</param>
        /// <param name="Action"></param>
        /// <returns></returns>
        public static Int16 dalreto_enable_soft_limit(UInt16 CardNo, UInt16 AxisNo, Int16 Action)
        {
            // Action is forwarded unchanged to every library. As in dalreto_set_soft_limit, the
            // default branch sends any selector other than 1 or 2 to M314.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_enable_soft_limit((Int16)(CardNo * 4 + AxisNo),Action);
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_enable_soft_limit(CardNo, AxisNo,Action);

                default:
                    return PCI_M314.CPCI_M314.CS_m314_enable_soft_limit(CardNo, AxisNo,Action);
            }
        }


        /// <summary>
        ///disable soft limit 函式關閉軟體限位功能 
        /// </summary>
        /// <param name="CardNo">Card number</param>
        /// <param name="AxisNo">Axis number</param>
        /// <returns></returns>
        public static Int16 dalreto_disable_soft_limit(UInt16 CardNo, UInt16 AxisNo)
        {
            // Same routing as the other soft-limit methods: M114g gets the flat index, M114GL gets
            // card and axis, and every remaining selector goes to M314.
            switch (Global.hardwaresel)
            {
                case 1:
                    return M114g.CM114g.CS_m114g_disable_soft_limit((Int16)(CardNo * 4 + AxisNo)); 
                case 2:
                    return PCI_M114GL.CPCI_M114GL.CS_M114GL_disable_soft_limit(CardNo, AxisNo);
                default:
                    return PCI_M314.CPCI_M314.CS_m314_disable_soft_limit(CardNo, AxisNo);
            }
        }


        #endregion
    }
}
