/*
 * Keeps the shared motion-card state for the selected card family: per-axis and per-card setting
 * arrays, the selected card and axis, and interrupt counters. Load_Default fills those arrays from
 * the *_Default values and literals, then calls Update_M114_Config to write the per-axis subset to
 * every installed card through the ZendaVex dalreto_set_* calls. The three CallBackProc methods
 * read interrupt status from the M114G, M114GL or M314 driver into shared arrays and bump
 * giInt_count. Setting giSelectAxis past either end wraps the axis and moves the selected card
 * through dalreto_select_card_inc or dalreto_select_card_dec, which branch on hardwaresel.
 * Detect3264 asks WMI for the processor address width.
 */
using System;
using System.Linq;
using ZendaVex;

public partial class Global
{
    public const int MAXIMUM_CARD = 12;    // 板卡張數
    /// <summary>
    /// Bounds every default-loading loop in Load_Default: per-axis arrays are written for 16 * 4 =
    /// 64 slots and per-card arrays for 16, so each array must be at least that long or the loop
    /// throws IndexOutOfRangeException.
    /// </summary>
    public const int switch_MAXIMUM_CARD = 16;    // 板卡張數
    /// <summary>
    /// Axes per card. The callbacks and dalretoAxisTxt compute a card's first slot as card &lt;&lt;
    /// 2, that is card * 4, so they only agree with the j + AxisNumber * card indexing in
    /// Update_M114_Config while this stays 4.
    /// </summary>
    public const int AxisNumber = 4;    // 軸總數
    /// <summary>
    /// Values of hardwaresel that pick the card family; card stepping and dalretoAxisTxt branch on
    /// them.
    /// </summary>
    public const int m114g_select = 1;
    public const int m114gl_select = 2;
    public const int m314_select = 3;
    public static M114g.CM114g.InterruptDelegate dlgM114g;
    public static PCI_M114GL.CPCI_M114GL.PM114GLUserCbk dlgM114gl;
    public static PCI_M314.CPCI_M314.PM314UserCbk dlgM314;
    public static string gNaviPath;
    /// <summary>
    /// Axis within the selected card, kept in 0..AxisNumber-1 by wrapping at the two edges only;
    /// any other out-of-range value, such as 5, is stored unchanged.
    /// </summary>
    public static ushort giSelectAxis
    {
        get { return _giSelectAxis; }
        set
        {
            _giSelectAxis = value;
            // Stepping forward past axis 3 (value 4) lands on axis 0 of the next card.
            if (_giSelectAxis == AxisNumber)
            {
                _giSelectAxis = 0;
                dalreto_select_card_inc();
            }
            // 0xFFFF is what a ushort axis of 0 minus one gives once cast back to ushort, so
            // stepping back from axis 0 lands on axis 3 of the previous card.
            if (_giSelectAxis == 0xFFFF)
            {
                _giSelectAxis = (AxisNumber - 1);
                dalreto_select_card_dec();
            }
        }
    }

    /// <summary>
    /// IntAxisNo is used directly as the global slot into the factor arrays, and every call is
    /// counted, whatever factors were read.
    /// </summary>
    public static void CallBackProcM114G(short IntAxisNo)
    {
        M114g.CM114g.CS_m114g_get_int_status(IntAxisNo, ref giError_int_factor[IntAxisNo], ref giEvent_int_factor[IntAxisNo]);
        giInt_count[IntAxisNo]++;
    }

    /// <summary>
    /// Gets only the card number, so it reads the status of all four axes of that card. Slot
    /// (CardNo &lt;&lt; 2) + i gives, for card 2 axis 3, 8 + 3 = 11. Unlike the other two callbacks
    /// it counts an axis only when its error or event factor is nonzero.
    /// </summary>
    public static void CallBackProcM114GL(ushort CardNo, Byte[] Param1, Byte[] Param2)
    {
        for (int i = 0; i < AxisNumber; i++)
        {
            PCI_M114GL.CPCI_M114GL.CS_M114GL_get_int_status(CardNo, (ushort)(i), ref giError_int_factor[(CardNo << 2) + i], ref giEvent_int_factor[(CardNo << 2) + i]);
            if ((giError_int_factor[(CardNo << 2) + i] > 0) || (giEvent_int_factor[(CardNo << 2) + i] > 0))	// 任何中斷現象有產生都會count + 1
                giInt_count[(CardNo << 2) + i]++;
        }
    }

    /// <summary>
    /// The M314 driver reports one axis and only an event factor, stored in m314_giEvent_int_factor
    /// rather than giEvent_int_factor; every call is counted.
    /// </summary>
    public static void CallBackProcM314(ushort CardNo, ushort AxisNo)
    {
        PCI_M314.CPCI_M314.CS_m314_get_int_status(CardNo, AxisNo, ref m314_giEvent_int_factor[(CardNo << 2) + AxisNo]);
        giInt_count[(CardNo << 2) + AxisNo]++;
    }

    /// <summary>
    /// Covers all 16 card slots, not only installed cards, so defaults are in place for whichever
    /// card is selected later. Most values come from *_Default fields, but some are literals here:
    /// svon and ralm 0, repeat counts 5, Jog_rate 100, soft-limit text "1000" and "-1000".
    /// </summary>
    public static void Load_Default()        // 程式執行時會把 ?_default 讀進 Global Variables
    {

        // 載入所有設定值，放入Default資訊
        for (int i = 0; i < AxisNumber * switch_MAXIMUM_CARD; i++)
        {    //Global variables will be set to some values(default), temporarily
            alm_logic[i] = alm_logic_Default;
            alm_mode[i] = alm_mode_Default;
            inp_logic[i] = inp_logic_Default;
            inp_enable[i] = inp_enable_Default;
            SVON_logic[i] = SVON_logic_Default;
            el_mode[i] = el_mode_Default;
            ell_logic[i] = ell_mode_Default;
            org_logic[i] = org_logic_Default;
            ez_logic[i] = ez_logic_Default;
            ez_count[i] = ez_count_Default;
            home_move_mode[i] = home_move_mode_Default;
            ERC_output[i] = ERC_output_Default;
            ltc_logic[i] = ltc_logic_Default;
            erc_logic[i] = erc_logic_Default;
            ERC_time[i] = ERC_time_Default;
            sd_logic[i] = sd_logic_Default;
            sd_enable[i] = SD_enable_Default;
            sd_mode[i] = sd_mode_Default;
            sd_latch[i] = sd_latch_Default;
            Pulse_output_mode[i] = Pulse_output_mode_Default;
            Pulse_input_source[i] = Pulse_input_source_Default;
            Pulse_input_mode[i] = Pulse_input_mode_Default;
            Pulse_input_logic[i] = Pulse_input_logic_Default;
            move_ratio[i] = move_ratio_Default;
            INT_enable[i] = INT_enable_Default;
            int_factor[i] = int_factor_Default;
            Soft_Limit_enable[i] = Soft_Limit_enable_Default;
            Soft_Limit_mode[i] = Soft_Limit_mode_Default;
            Soft_Limit_value_P[i] = Soft_Limit_value_P_Default;
            Soft_Limit_value_N[i] = Soft_Limit_value_N_Default;
            Hw_Speed[i] = Hw_Speed_Default;
            Jog_Speed[i] = Jog_Speed_Default;
            Step_Speed[i] = step_Speed_Default;
            step_dist[i] = step_dist_Default;
            svon[i] = 0;
            ralm[i] = 0;
        }
        // Interpolation (circular, helical, linear) and jog/MPG settings hold one value per card
        // slot, not per axis.
        for (int i = 0; i < switch_MAXIMUM_CARD; i++)
        {
            Circular_FirstAxis[i] = Circular_FirstAxis_Default;
            Circular_SecondAxis[i] = Circular_SecondAxis_Default;
            Circular_FirstAxis_Center[i] = Circular_FirstAxis_Center_Default;
            Circular_FirstAxis_End[i] = Circular_FirstAxis_End_Default;
            Circular_SecondAxis_Center[i] = Circular_SecondAxis_Center_Default;
            Circular_SecondAxis_End[i] = Circular_SecondAxis_End_Default;
            Circular_Direction[i] = Circular_Direction_Default;
            Circular_Vel[i] = Circular_Vel_Default;
            Helical_FirstAxis_Center[i] = Helica_FirstAxis_Center_Default;
            Helical_FirstAxis_End[i] = Helica_FirstAxis_End_Default;
            Helical_SecondAxis_Center[i] = Helica_SecondAxis_Center_Default;
            Helical_SecondAxis_End[i] = Helica_SecondAxis_End_Default;
            Helical_ThirdAxis_End[i] = Helica_ThirdAxis_End_Default;
            Helical_Direction[i] = Helica_Direction_Default;
            Helical_StartVel[i] = Helica_StartVel_Default;
            Helical_MaxVel[i] = Helica_MaxVel_Default;
            Helical_Tacc[i] = Helica_Tacc_Default;
            Helical_Tdec[i] = Helica_Tdec_Default;
            Linear_A_ChkSCurve[i] = Linear_A_ChkSCurve_Default;
            Linear_A_Repeat[i] = Linear_A_Repeat_Default;
            Linear_A_StartVel[i] = Linear_A_StartVel_Default;
            Linear_A_MaxVel[i] = Linear_A_MaxVel_Default;
            Linear_A_Tacc[i] = Linear_A_Tacc_Default;
            Linear_A_Tdec[i] = Linear_A_Tdec_Default;
            Linear_A_SVacc[i] = Linear_A_SVacc_Default;
            Linear_A_SVdec[i] = Linear_A_SVdec_Default;
            Linear_R_ChkSCurve[i] = Linear_R_ChkSCurve_Default;
            Linear_R_Repeat[i] = Linear_R_Repeat_Default;
            Linear_R_StartVel[i] = Linear_R_StartVel_Default;
            Linear_R_MaxVel[i] = Linear_R_MaxVel_Default;
            Linear_R_Tacc[i] = Linear_R_Tacc_Default;
            Linear_R_Tdec[i] = Linear_R_Tdec_Default;
            Linear_R_SVacc[i] = Linear_R_SVacc_Default;
            Linear_R_SVdec[i] = Linear_R_SVdec_Default;
            // Repeat counts start at the literal 5, not at a *_Default field.
            Linear_A_Repeat_time[i] = 5;
            Linear_R_Repeat_time[i] = 5;

            Hw_auto[i] = 0;
            Hw_mode[i] = 0;
            Hw_sel[i] = 0;
            Hw_jog[i] = 0;
            Hw_rate[i] = 0;
            Jog_rate[i] = 100;
            Mpg_TAcc[i] = Mpg_TAcc_Default;
            Mpg_TDec[i] = Mpg_TDec_Default;
            Jog_TAcc[i] = Jog_TAcc_Default;
            Jog_TDec[i] = Jog_TDec_Default;
            Step_TAcc[i] = Step_TAcc_Default;
            Step_TDec[i] = Step_TDec_Default;
            Hw_pulseriptmode[i] = Hw_pulseriptmode_Default;
            TTLDo[i] = 0;
            AxisDo[i] = 0;
            // Soft limits are also kept as text per card, apart from the numeric per-axis
            // Soft_Limit_value_P/N set above.
            soft_Plimit[i] = "1000";
            soft_Nlimit[i] = "-1000";
        }
        // Second per-axis pass: home, continuous-move, point-to-point, latch and compare settings.
        for (int i = 0; i < AxisNumber * switch_MAXIMUM_CARD; i++)
        {
            HomeMove_StartVel[i] = HomeMove_StartVel_Default;
            HomeMove_MaxVel[i] = HomeMove_MaxVel_Default;
            HomeMove_Tacc[i] = HomeMove_Tacc_Default;
            Continuous_StartVel[i] = Continuous_StartVel_Default;
            Continuous_MaxVel[i] = Continuous_MaxVel_Default;
            Continuous_Tacc[i] = Continuous_Tacc_Default;
            Continuous_SVacc[i] = Continuous_SVacc_Default;
            Continuous_SpeedRange[i] = Continuous_SpeedRange_Default;
            Continuous_ChkSCurve[i] = Continuous_ChkSCurve_Default;
            Continuous_ChkFixSpeed[i] = Continuous_ChkFixSpeed_Default;
            Linear_A_Position1[i] = Linear_A_Position1_Default;
            Linear_A_Position2[i] = Linear_A_Position2_Default;
            Linear_A_ChkSelect[i] = Linear_A_ChkSelect_Default;
            Linear_R_Distance[i] = Linear_R_Distance_Default;
            Linear_R_ChkSelect[i] = Linear_R_ChkSelect_Default;
            PtoP_A_Repeat[i] = PtoP_A_Repeat_Default;
            PtoP_A_ChkSCurve[i] = PtoP_A_ChkSCurve_Default;
            PtoP_R_Repeat[i] = PtoP_R_Repeat_Default;
            PtoP_R_ChkSCurve[i] = PtoP_R_ChkSCurve_Default;
            PtoP_R_Repeat_time[i] = 5;
            PtoP_A_Repeat_time[i] = 5;
            Latch_InputNo[i] = Latch_InputNo_Default;
            Compare_trigger_or_Auto[i] = Compare_Trigger_or_Auto_Default;
            Compare_tigger_Src[i] = Compare_tigger_Src_Default;
            Compare_tigger_Method[i] = Compare_tigger_Method_Default;
            Compare_tigger_Data[i] = Compare_tigger_Data_Default;
            Compare_auto_CountNo[i] = Compare_auto_countno_Default;
            Compare_auto_ComparatorNo[i] = Compare_auto_ComparatorNo_Default;
            Compare_auto_Dir[i] = Compare_auto_Dir_Default;
            Compare_auto_CntMode[i] = Compare_auto_CntMode_Default;
            Compare_auto_CntDir[i] = Compare_auto_CntDir_Default;
            Compare_auto_TriggerNumber[i] = Compare_auto_TriggerNumber_Default;
            Compare_auto_StrPos[i] = Compare_auto_StrPos_Default;
            Compare_auto_PuleWidth[i] = Compare_auto_PuleWidth_Default;
            Compare_auto_Interval[i] = Compare_auto_Interval_Default;
            Latch_AxisCounterNo[i] = Latch_AxisCounterNo_Default;
            Latch_CntMode[i] = Latch_CntMode_Default;
            Latch_CntDir[i] = Latch_CntDir_Default;
        }
        // Hw_step is a two-dimensional card-by-axis array, cleared to 0 for every slot.
        for (int i = 0; i < switch_MAXIMUM_CARD; i++)
            for (int a = 0; a < AxisNumber; a++)
                Hw_step[i, a] = 0;

        // Point-to-point parameter tables hold 32 entries per card for absolute moves and 28 per
        // card for relative ones.
        for (int i = 0; i < switch_MAXIMUM_CARD * 32; i++)
            PtoP_A_Para[i] = PtoP_A_Para_Default;

        for (int i = 0; i < switch_MAXIMUM_CARD * 28; i++)
            PtoP_R_Para[i] = PtoP_R_Para_Default;

        // M314-only per-axis values; numerator and denominator of 1 give a 1:1 gear ratio.
        for (int i = 0; i < AxisNumber * switch_MAXIMUM_CARD; i++)
        {
            m314_ltc_src[i] = 0;
            m314_PlsOutFastMode[i] = 1; // Fast mode, 0: legacy mode
            m314_Pulse_output_width[i] = 1;
            m314_gear_numerator[i] = 1;
            m314_gear_denominator[i] = 1;
            m314_HomeMove_Dir[i] = 0;
            m314_HomeMove_Offset_pos[i] = 0;
            m314_ChkHomeReset[i] = 0;   // m314 Home move after reset command
            m314_ChkHomefast[i] = 0;    // m314 fast home move command
            m314_Helical_Depth[i] = 0;
            m314_Helical_Pitch[i] = 0;
        }

        // M314-only per-card values. Card and firmware versions start at 0, and the compare
        // interval starts at 1 while the other compare fields start at 0.
        for (int i = 0; i < switch_MAXIMUM_CARD; i++)
        {
            m314_giCardVer[i] = 0;
            m314_giFirmwareVer[i] = 0;
            m314_Circular_mode[i] = 0;
            m314_Circular_Angle[i] = 0;
            m314_Compare_channel[i] = 0;
            m314_Compare_source[i] = 0;
            m314_Compare_outsel[i] = 0;
            m314_Compare_pulsewidth[i] = 0;
            m314_Compare_GPIO[i] = 0;
            m314_Compare_sel_count[i] = 0;
            m314_Compare_start[i] = 0;
            m314_Compare_end[i] = 0;
            m314_Compare_interval[i] = 1;
        }

        // Called last so the hardware only receives settings after every array above has been
        // filled.
        Update_M114_Config();
    }

    /// <summary>
    /// Visits the first giNumberOfCard entries of giSelectCardArrary, each a physical card number,
    /// and sends that card's four axes their alarm, in-position, limit, home, latch, ERC,
    /// slow-down, interrupt, pulse-mode and move-ratio settings. It runs whatever hardwaresel is,
    /// and the return values of the set calls are not checked.
    /// </summary>
    public static void Update_M114_Config()       // M-114 Card 設定
    {
        for (int i = 0; i < giNumberOfCard; i++)
        {
            for (int j = 0; j < AxisNumber; j++)
            {
                // Array slot is axis + 4 * physical card number; with installed cards {0, 3}, i =
                // 1 and j = 2 read slot 2 + 4 * 3 = 14.
                ZendaVex.ZendaVex_code.dalreto_set_alm(giSelectCardArrary[i], (ushort)j, alm_logic[j + AxisNumber * giSelectCardArrary[i]], alm_mode[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_inp(giSelectCardArrary[i], (ushort)j, inp_enable[j + AxisNumber * giSelectCardArrary[i]], inp_logic[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_el(giSelectCardArrary[i], (ushort)j, el_mode[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_ell(giSelectCardArrary[i], (ushort)j, ell_logic[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_home_config(giSelectCardArrary[i], (ushort)j, home_move_mode[j + AxisNumber * giSelectCardArrary[i]], org_logic[j + AxisNumber * giSelectCardArrary[i]], ez_logic[j + AxisNumber * giSelectCardArrary[i]], ez_count[j + AxisNumber * giSelectCardArrary[i]], ERC_output[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_ltc_logic(giSelectCardArrary[i], (ushort)j, ltc_logic[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_erc(giSelectCardArrary[i], (ushort)j, erc_logic[j + AxisNumber * giSelectCardArrary[i]], ERC_time[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_sd(giSelectCardArrary[i], (ushort)j, sd_enable[j + AxisNumber * giSelectCardArrary[i]], sd_logic[j + AxisNumber * giSelectCardArrary[i]], sd_latch[j + AxisNumber * giSelectCardArrary[i]], sd_mode[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_int_factor(giSelectCardArrary[i], (ushort)j, (uint)int_factor[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_pls_outmode(giSelectCardArrary[i], (ushort)j, Pulse_output_mode[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_feedback_src(giSelectCardArrary[i], (ushort)j, Pulse_input_source[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_pls_iptmode(giSelectCardArrary[i], (ushort)j, Pulse_input_mode[j + AxisNumber * giSelectCardArrary[i]], Pulse_input_logic[j + AxisNumber * giSelectCardArrary[i]]);
                ZendaVex.ZendaVex_code.dalreto_set_move_ratio(giSelectCardArrary[i], (ushort)j, move_ratio[j + AxisNumber * giSelectCardArrary[i]]);
            }
        }

    }

    /// <summary>
    /// With M114G, giSelectCard itself counts 0..giNumberOfCard-1. With M114GL or M314, CardIndex
    /// walks the installed list and giSelectCard is mapped through giSelectCardArrary. Any other
    /// hardwaresel leaves both unchanged.
    /// </summary>
    public static void dalreto_select_card_inc()
    {
        if (hardwaresel == m114g_select)
        {
            // Pre-increment before the test: with 3 cards, 2 becomes 3, equals the count, and
            // wraps to 0.
            if ((++giSelectCard) == giNumberOfCard)
            {
                giSelectCard = 0;
            }
            return;
        }

        if (hardwaresel == m114gl_select || hardwaresel == m314_select)
        {
            if (++CardIndex == giNumberOfCard)
            {
                CardIndex = 0;
            }
            giSelectCard = giSelectCardArrary[CardIndex];
        }
    }

    /// <summary>
    /// Mirror of dalreto_select_card_inc: position 0 wraps to giNumberOfCard - 1, using the same
    /// per-family split.
    /// </summary>
    public static void dalreto_select_card_dec()
    {
        if (hardwaresel == m114g_select)
        {
            if (giSelectCard == 0)
                giSelectCard = (ushort)(giNumberOfCard - 1);
            else
                giSelectCard--;
            return;
        }
        if (hardwaresel == m114gl_select || hardwaresel == m314_select)
        {
            if (CardIndex == 0)
            {
                CardIndex = (ushort)(giNumberOfCard - 1);
            }
            else
            {
                CardIndex--;
            }
            giSelectCard = giSelectCardArrary[CardIndex];
        }
    }

    /// <summary>
    /// For M114G this is the selected card's first global axis slot, for example card 2 gives 8.
    /// Every other family gets 0.
    /// </summary>
    public static int dalretoAxisTxt()
    {
        switch (hardwaresel)
        {
            case m114g_select:
                return (giSelectCard << 2);
            case m114gl_select:
                return 0;
            default:
                return 0;
        }
    }

    /// <summary>
    /// Queries Win32_Processor on the local machine through WMI and returns AddressWidth as text,
    /// such as "32" or "64".
    /// </summary>
    public static string Detect3264()
    {

        //用連線方式進行連線
        System.Management.ConnectionOptions myConnOpt = new System.Management.ConnectionOptions();
        //建置一個連線範圍 localhost 為本機端
        System.Management.ManagementScope myManagementScope = new System.Management.ManagementScope(@"\\localhost", myConnOpt);
        //使用在 ManagementObjectCollection 查詢內容的屬性
        System.Management.ObjectQuery myObjectQuery = new System.Management.ObjectQuery("select AddressWidth from Win32_Processor");

        //進行搜尋的動作
        System.Management.ManagementObjectSearcher myMOS = new System.Management.ManagementObjectSearcher(myManagementScope, myObjectQuery);
        //使用ManagementObjectCollection來儲存 WMI 的集合 
        System.Management.ManagementObjectCollection myMOC = myMOS.Get();
        // Stays null when the query returns no processor; when it returns several, the loop keeps
        // the value from the last one.
        string OS_Arch = null;
        //取得集合內容
        foreach (System.Management.ManagementObject myManagementObject in myMOC)
        {
            //取得集合內容 AddressWidth 的內容。方式二 使用 Properties

            OS_Arch = myManagementObject["AddressWidth"].ToString();
        }
        return OS_Arch;
    }
}
