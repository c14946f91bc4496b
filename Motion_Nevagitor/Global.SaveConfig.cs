/*
 * Saves the motion settings held in Global's static arrays to the file chosen in a save dialog, in
 * one of three layouts. The extension picks the layout. .114Gini and .114GLini give a keyed
 * 48-axis INI file, .314ini gives a keyed 64-axis INI file with m314 fields, and .cfg gives an
 * unkeyed binary stream. For .cfg, hardwaresel, not the file name, picks the 48-axis or 64-axis
 * form. Each INI layout is built in several passes over the same CARDn sections, four axes per
 * section, and every pass restarts card_index at 0. The arrays are only read, so they must already
 * hold the values to keep and be long enough for the axis, card and slot counts each branch uses.
 */
using System.Windows.Forms;
using System.IO;
using Ini;
using System.Drawing.Printing;
using System.Management;
using System.Runtime.CompilerServices;

public partial class Global
{
   
#region reload_config

    /// <summary>
    /// Writes every axis and card setting to the file chosen in saveFileDialog1, and the extension
    /// alone picks the layout. An extension other than the four listed here writes nothing.
    /// </summary>
    public static void save_config(string open_exe_dir, SaveFileDialog saveFileDialog1)
    {
        // Holds the extension with its leading dot, as Path.GetExtension returns it. A name with
        // no extension matches none of the four literals below, so the method returns having
        // written nothing.
        string filetype;
        // The match is case-sensitive, so a name ending in ".CFG" or ".314INI" matches no branch
        // and nothing is saved.
        filetype = Path.GetExtension(saveFileDialog1.FileName);

        //------------------------------------------
        //儲存成新格式
        if (filetype == ".114Gini" || filetype == ".114GLini")
        {

            // Each section is named "CARD" plus this index, and every key inside it is prefixed
            // with the axis number on that card (0 to 3).
            int card_index = 0;
            // Every key of this branch goes through this one IniFile, which is bound to the name
            // taken from the dialog. Unlike the .cfg branch, this branch never calls the dialog's
            // OpenFile, so the file is reached by its name alone.
            IniFile ini = new IniFile(saveFileDialog1.FileName);

            // Forty-eight axes at four axes per card fill sections CARD0 to CARD11. For example,
            // axis 9 goes to CARD2 under the "AxisNo1." prefix.
            for (int i = 0; i < 48; i++)
            {

                // Values go through ToString with the current culture, so a double can be written
                // with a comma as the decimal separator. Whatever reads the file back must parse
                // it with the same culture.
                string str = alm_logic[i].ToString();
                // Section and key prefix are rebuilt on each call from card_index and i % 4. For
                // the last axis, 47, they come out as CARD11 and AxisNo3., so no per-axis pass of
                // this branch writes beyond CARD11.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ALM_Logic", str);
                // Every field is read at index i for the current axis. If any of these arrays
                // holds fewer than 48 elements, an IndexOutOfRangeException stops the save partway
                // through this pass.
                str = alm_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ALM_Mode", str);
                str = inp_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".INP_Logic", str);
                str = inp_enable[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".INP_Enable", str);
                str = SVON_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SVON_Logic", str);
                str = el_mode[i].ToString();
                // Key names are the file's contract with the loader. They are kept as written even
                // where the key text differs from the field name, as with "EL_Logic" for el_mode,
                // "ELL_Mode" for ell_logic and "Spet_Speed" for Step_Speed.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".EL_Logic", str);
                str = ell_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ELL_Mode", str);
                str = org_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ORG_Logic", str);
                str = ez_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".EZ_Logic", str);
                str = ez_count[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".EZ_Count", str);
                str = home_move_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Home_Move_Mode", str);
                str = ERC_output[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ERC_Output", str);
                str = ltc_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".LTC_Logic", str);
                str = erc_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ERC_Logic", str);
                str = ERC_time[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ERC_Time", str);
                str = sd_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SD_Logic", str);
                str = sd_enable[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SD_enable", str);
                str = sd_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SD_Mode", str);
                str = sd_latch[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SD_Latch", str);
                str = Pulse_output_mode[i].ToString();
                // Pulse_Output_Mode has the same key spelling in both INI layouts. The .314ini
                // branch writes it after three m314 pulse keys, not right after SD_Latch as here.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Pulse_Output_Mode", str);
                str = Pulse_input_source[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Pulse_Input_Source", str);
                str = Pulse_input_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Pulse_Input_Mode", str);
                str = Pulse_input_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Pulse_Input_Logic", str);
                str = move_ratio[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Move_Ratio", str);
                str = INT_enable[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".INT_Enable", str);
                str = int_factor[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Int_Factor", str);
                str = Soft_Limit_enable[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Soft_Limit_Enable", str);
                str = Soft_Limit_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Soft_Limit_Mode", str);
                //------
                str = Soft_Limit_value_P[i].ToString();
                // Positive and negative soft limits are separate arrays under separate keys. The
                // .314ini branch writes neither, so the soft limits of a 64-axis setup reach a
                // file only through the .cfg layout, which keeps them in each axis record.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Soft_Limit_Value_P", str);
                str = Soft_Limit_value_N[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Soft_Limit_Value_N", str);
                // Hw_Speed, Jog_Speed, Spet_Speed and Step_Dist close this pass. The .314ini
                // branch writes none of the four, and in the 64-axis .cfg record their slots hold
                // double_NULL, so only the 48-axis layouts save these per-axis speeds.
                str = Hw_Speed[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Hw_Speed", str);
                str = Jog_Speed[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Jog_Speed", str);
                str = Step_Speed[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Spet_Speed", str);
                str = step_dist[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Step_Dist", str);

                // The card index rises after the fourth axis of each card, so it stays equal to i
                // / 4. Every later per-axis loop resets it to 0 and repeats this step so the same
                // sections are written again.
                if ((i % 4) == 3) //每四軸為一個控制卡,第幾個控制卡
                {
                    card_index++;
                }

            }
            //------------
            card_index = 0;
            // The second pass puts homing, continuous, linear, point-to-point flag, compare and
            // latch keys into the same CARD0 to CARD11 sections, next to the first pass's keys for
            // the same axes. An axis's keys are spread over several passes, but they always share
            // one section and one AxisNo prefix.
            for (int i = 0; i < 48; i++)
            {

                // Homing here saves start velocity, maximum velocity and acceleration time. Offset
                // and direction appear only in the .314ini branch, taken from the m314 arrays, so
                // a 48-axis INI file carries no homing offset or direction.
                string str = HomeMove_StartVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".HomeMove_StartVel", str);
                str = HomeMove_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".HomeMove_MaxVel", str);
                str = HomeMove_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".HomeMove_Tacc", str);
                //--
                str = Continuous_StartVel[i].ToString();
                // Continuous moves save one acceleration time and SVacc but no deceleration
                // values. The linear and point-to-point groups save Tdec and SVdec as well.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_StartVel", str);
                str = Continuous_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_MaxVel", str);
                str = Continuous_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_Tacc", str);
                str = Continuous_SVacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_SVacc", str);
                str = Continuous_SpeedRange[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_SpeedRange", str);
                str = Continuous_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_ChkSCurve", str);
                str = Continuous_ChkFixSpeed[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_ChkFixSpeed", str);
                //--
                str = Linear_A_Position1[i].ToString();
                // Linear positions and select flags are saved per axis. The velocities, times and
                // S-curve flags for linear moves are saved once per card in the MotionNAVI pass
                // further down, so one linear move's settings span two passes and two kinds of
                // key.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_A_Position1", str);
                str = Linear_A_Position2[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_A_Position2", str);
                str = Linear_A_ChkSelect[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_A_ChkSelect", str);
                //--
                str = Linear_R_Distance[i].ToString();
                // The R group keeps one distance per axis where the A group keeps two positions,
                // and each group keeps its own select flag next to them.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_R_Distance", str);
                str = Linear_R_ChkSelect[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_R_ChkSelect", str);
                //--
                str = PtoP_A_Repeat[i].ToString();
                // Only the Repeat value and S-curve flag of point-to-point moves are per-axis keys
                // here. The numeric point-to-point values come from the flat PtoP_A_Para and
                // PtoP_R_Para arrays in the two passes after this one.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".PtoP_A_Repeat", str);
                str = PtoP_A_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".PtoP_A_ChkSCurve", str);
                //--
                str = PtoP_R_Repeat[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".PtoP_R_Repeat", str);
                str = PtoP_R_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".PtoP_R_ChkSCurve", str);

                //--
                str = Latch_InputNo[i].ToString();
                // Compare and latch keys exist only in this layout. The .314ini branch saves its
                // compare settings per card under m314 names, and the 64-axis .cfg layout has no
                // per-axis compare or latch block.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Latch_InputNo", str);
                str = Compare_trigger_or_Auto[i].ToString();
                // This key spells Trigger with a capital T, while the next three keys keep the
                // tigger spelling of their fields. A reader has to match each spelling exactly,
                // because a corrected name is a different key.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_Trigger_or_Auto", str);
                str = Compare_tigger_Src[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_tigger_Src", str);
                str = Compare_tigger_Method[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_tigger_Method", str);
                str = Compare_tigger_Data[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_tigger_Data", str);

                // The automatic compare values run CountNo through CntDir first, then
                // TriggerNumber through Interval. The .cfg writer keeps this same order inside
                // each 14-value compare record, and Compare_auto_PuleWidth keeps its field's
                // spelling as its key.
                str = Compare_auto_CountNo[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_auto_CountNo", str);
                str = Compare_auto_ComparatorNo[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_auto_ComparatorNo", str);
                str = Compare_auto_Dir[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_auto_Dir", str);
                str = Compare_auto_CntMode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_auto_CntMode", str);
                str = Compare_auto_CntDir[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_auto_CntDir", str);

                str = Compare_auto_TriggerNumber[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_auto_TriggerNumber", str);
                str = Compare_auto_StrPos[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_auto_StrPos", str);
                str = Compare_auto_PuleWidth[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_auto_PuleWidth", str);
                str = Compare_auto_Interval[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Compare_auto_Interval", str);
                // The three latch counter keys close this pass. The .cfg layout writes the same
                // three fields in a loop of their own after the whole compare block, so its order
                // differs from the key order here.
                str = Latch_AxisCounterNo[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Latch_AxisCounterNo", str);
                str = Latch_CntMode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Latch_CntMode", str);
                str = Latch_CntDir[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Latch_CntDir", str);
                

                // Without this step every axis would stay in CARD0. Axes 4, 8, 12 and so on would
                // then reuse the AxisNo0 to AxisNo3 keys and replace the values of axes 0 to 3.
                if ((i % 4) == 3) //每四軸為一個控制卡,第幾個控制卡
                {
                    card_index++;
                }

            }
            //---------------
            card_index = 0;
            // PtoP_A_Para holds eight values per axis, one after another. Axis i owns slots 8*i to
            // 8*i+7, so axis 5 uses slots 40 to 47 and writes them under CARD1, "AxisNo1.".
            for (int i = 0; i < 48; i++)
            {

                // Index 8 * i is the first slot of axis i. The last axis, 47, reads slots 376 to
                // 383, so PtoP_A_Para must hold at least 384 values for this branch.
                string str = PtoP_A_Para[8 * i].ToString();
                // Format "0." prints an integer with no decimal point, for example 3 becomes "3".
                // These keys therefore match the plain ToString keys of the other loops.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_Position1", str);
                str = PtoP_A_Para[8 * i + 1].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_Position2", str);
                str = PtoP_A_Para[8 * i + 2].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_StartVel", str);
                str = PtoP_A_Para[8 * i + 3].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_MaxVel", str);
                str = PtoP_A_Para[8 * i + 4].ToString();
                // Keys and slots follow one fixed order, from Position1 at offset 0 to SVdec at
                // offset 7. For axis 1, Tacc is read from slot 8 + 4 = 12.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_Tacc", str);
                str = PtoP_A_Para[8 * i + 5].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_Tdec", str);
                str = PtoP_A_Para[8 * i + 6].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_SVacc", str);
                str = PtoP_A_Para[8 * i + 7].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_SVdec", str);

                if ((i % 4) == 3)
                {
                    card_index++;
                }
            }

            // After 48 axes the previous pass leaves card_index at 12. Without this reset the
            // PtoP_R keys would go to CARD12 and above, sections that hold no other keys of these
            // axes.
            card_index = 0;
            // PtoP_R_Para holds seven values per axis. Axis i owns slots 7*i to 7*i+6, so axis 5
            // uses slots 35 to 41.
            for (int i = 0; i < 48; i++)
            {

                // For the last axis, 47, the reads cover slots 329 to 335, so PtoP_R_Para must
                // hold at least 336 values.
                string str = PtoP_R_Para[7 * i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_Dist", str);
                str = PtoP_R_Para[7 * i + 1].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_StartVel", str);
                str = PtoP_R_Para[7 * i + 2].ToString();
                // Dist sits at offset 0, so MaxVel is at offset 2. For axis 2 that is slot 7 * 2 +
                // 2 = 16.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_MaxVel", str);
                str = PtoP_R_Para[7 * i + 3].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_Tacc", str);
                str = PtoP_R_Para[7 * i + 4].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_Tdec", str);
                str = PtoP_R_Para[7 * i + 5].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_SVacc", str);
                str = PtoP_R_Para[7 * i + 6].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_SVdec", str);
                if ((i % 4) == 3)
                {
                    card_index++;
                }
            }

            //---------------
            card_index = 0;
            // These values are stored once per card, not per axis, so the index counts cards
            // directly and the keys carry the "MotionNAVI." prefix in place of an axis prefix.
            for (int i = 0; i < MAXIMUM_CARD; i++)
            {

                // Here i is both the card number and the array index, so Circular_FirstAxis[2]
                // lands in section CARD2, next to the per-axis keys of axes 8 to 11. If
                // MAXIMUM_CARD is above twelve, the extra cards go to sections such as CARD12 that
                // no per-axis pass of this branch writes.
                string str = Circular_FirstAxis[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_FirstAxis", str);
                str = Circular_SecondAxis[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_SecondAxis", str);
                str = Circular_FirstAxis_Center[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_FirstAxis_Center", str);
                str = Circular_FirstAxis_End[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_FirstAxis_End", str);
                str = Circular_SecondAxis_Center[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_SecondAxis_Center", str);
                str = Circular_SecondAxis_End[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_SecondAxis_End", str);
                str = Circular_Direction[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_Direction", str);
                str = Circular_Vel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_Vel", str);
                // The A and R linear groups each write the same eight keys in the same order:
                // ChkSCurve, Repeat, StartVel, MaxVel, Tacc, Tdec, SVacc and SVdec. The .cfg
                // per-card record repeats that order.
                str = Linear_A_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_ChkSCurve", str);
                str = Linear_A_Repeat[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_Repeat", str);
                str = Linear_A_StartVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_StartVel", str);
                str = Linear_A_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_MaxVel", str);
                str = Linear_A_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_Tacc", str);
                str = Linear_A_Tdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_Tdec", str);
                str = Linear_A_SVacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_SVacc", str);
                str = Linear_A_SVdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_SVdec", str);
                str = Linear_R_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_ChkSCurve", str);
                str = Linear_R_Repeat[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_Repeat", str);
                str = Linear_R_StartVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_StartVel", str);
                str = Linear_R_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_MaxVel", str);
                str = Linear_R_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_Tacc", str);
                str = Linear_R_Tdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_Tdec", str);
                str = Linear_R_SVacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_SVacc", str);
                str = Linear_R_SVdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_SVdec", str);
                // Hw_pulseriptmode is the last key the .314ini per-card pass writes. The MPG, jog
                // and step times after it are saved only by this branch and by the .cfg layouts.
                str = Hw_pulseriptmode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Hw_pulseriptmode", str);


                // The MPG, jog and step acceleration and deceleration times are saved per card
                // here, while Jog_Speed and Step_Speed were saved per axis in the first pass. The
                // jog and step settings of one axis are therefore split between its own keys and
                // its card's MotionNAVI keys.
                str = Mpg_TAcc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Mpg_TAcc", str);
                str = Mpg_TDec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Mpg_TDec", str);
                str = Jog_TAcc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Jog_TAcc", str);
                str = Jog_TDec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Jog_TDec", str);
                str = Step_TAcc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Step_TAcc", str);
                
                str = Step_TDec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Step_TDec", str);
                // Here the index rises on every pass because each pass is one whole card.
                card_index++;
            }

            //------------
            card_index = 0;
            // Helical settings have a pass of their own after the circular and linear one. As in
            // that pass, card_index counts cards, so the helical keys go to CARD0 through
            // CARD(MAXIMUM_CARD - 1).
            for (int i = 0; i < MAXIMUM_CARD; i++)
            {
                string str = Helical_FirstAxis_Center[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_FirstAxis_Center", str);
                str = Helical_FirstAxis_End[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_FirstAxis_End", str);
                str = Helical_SecondAxis_Center[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_SecondAxis_Center", str);
                str = Helical_SecondAxis_End[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_SecondAxis_End", str);
                // Only the third axis has an end point without a centre here. The .314ini branch
                // writes this same key next to depth and pitch.
                str = Helical_ThirdAxis_End[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_ThirdAxis_End", str);
                str = Helical_Direction[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_Direction", str);
                str = Helical_StartVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_StartVel", str);
                str = Helical_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_MaxVel", str);
                str = Helical_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_Tacc", str);
                str = Helical_Tdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_Tdec", str);

                card_index++;
            }

            //卡數
            string NumberOfCard = (giNumberOfCard).ToString();
            // The card count goes in its own section so that it stays apart from the CARDn
            // sections.
            ini.IniWriteValue("NumberOfCard", "NumberOfCard", NumberOfCard);

            

        }

        // This layout has 64 axes, which fill sections CARD0 to CARD15 at four axes per card. It
        // also adds settings used only by this board family.
        if (filetype == ".314ini")
        {

            // This branch makes its own IniFile and card_index. For a given extension at most one
            // of the two INI branches runs, because each tests different literals.
            int card_index = 0;
            IniFile ini = new IniFile(saveFileDialog1.FileName);

            // For the last axis, 63, section and prefix come out as CARD15 and AxisNo3. Every
            // per-axis array read in this branch must hold at least 64 elements, where the other
            // INI branch needs 48.
            for (int i = 0; i < 64; i++)
            {

                // The first nineteen keys, ALM_Logic through SD_Latch, are the same keys in the
                // same order as in the 48-axis first pass. The two layouts differ only after
                // SD_Latch.
                string str = alm_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ALM_Logic", str);
                str = alm_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ALM_Mode", str);
                str = inp_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".INP_Logic", str);
                str = inp_enable[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".INP_Enable", str);
                str = SVON_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SVON_Logic", str);
                str = el_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".EL_Logic", str);
                str = ell_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ELL_Mode", str);
                str = org_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ORG_Logic", str);
                str = ez_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".EZ_Logic", str);
                str = ez_count[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".EZ_Count", str);
                str = home_move_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Home_Move_Mode", str);
                str = ERC_output[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ERC_Output", str);
                str = ltc_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".LTC_Logic", str);
                str = erc_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ERC_Logic", str);
                str = ERC_time[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".ERC_Time", str);
                str = sd_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SD_Logic", str);
                str = sd_enable[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SD_enable", str);
                str = sd_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SD_Mode", str);
                str = sd_latch[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".SD_Latch", str);
                //---------------------------------------------------------------
                str = m314_ltc_src[i].ToString();
                // The m314 pulse and latch keys keep the m314_ prefix of their fields, so none of
                // them shares a name with a key of the 48-axis layout.
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".m314_ltc_src", str);
                str = m314_Pulse_output_width[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".m314_Pulse_output_width", str);
                str = m314_PlsOutFastMode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".m314_PlsOutFastMode", str);
                str = Pulse_output_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Pulse_Output_Mode", str);
                //---------------------------------------------------------------
                str = Pulse_input_source[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Pulse_Input_Source", str);
                str = Pulse_input_mode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Pulse_Input_Mode", str);
                str = Pulse_input_logic[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Pulse_Input_Logic", str);
                str = move_ratio[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Move_Ratio", str);
                str = INT_enable[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".INT_Enable", str);
                str = int_factor[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Int_Factor", str);
                // Numerator and denominator are saved as two keys, exactly as held in their
                // arrays, with no check or reduction on the way.
                str = m314_gear_numerator[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".m314_gear_numerator", str);
                str = m314_gear_denominator[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".m314_gear_denominator", str);
                if ((i % 4) == 3) //每四軸為一個控制卡,第幾個控制卡
                {
                    card_index++;
                }

            }

            // The homing and motion pass for this family starts with the m314 home options. Homing
            // offset and direction are stored under keys without the m314 prefix.
            card_index = 0;
            // This pass has no compare or latch keys. The 48-axis branch writes those at the end
            // of its second pass.
            for (int i = 0; i < 64; i++)
            {

                string str = m314_ChkHomeReset[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".m314_ChkHomeReset", str);
                str = m314_ChkHomefast[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".m314_ChkHomefast", str);
                //---------------
                str = m314_HomeMove_Offset_pos[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".HomeMove_Offset_pos", str);
                str = m314_HomeMove_Dir[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".HomeMove_Dir", str);
                // From HomeMove_StartVel to PtoP_R_ChkSCurve, keys and order match the 48-axis
                // second pass, so these keys are named alike in both INI layouts.
                str = HomeMove_StartVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".HomeMove_StartVel", str);
                str = HomeMove_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".HomeMove_MaxVel", str);
                str = HomeMove_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".HomeMove_Tacc", str);
                //--
                str = Continuous_StartVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_StartVel", str);
                str = Continuous_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_MaxVel", str);
                str = Continuous_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_Tacc", str);
                str = Continuous_SVacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_SVacc", str);
                str = Continuous_SpeedRange[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_SpeedRange", str);
                str = Continuous_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_ChkSCurve", str);
                str = Continuous_ChkFixSpeed[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Continuous_ChkFixSpeed", str);

                str = Linear_A_Position1[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_A_Position1", str);
                str = Linear_A_Position2[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_A_Position2", str);
                str = Linear_A_ChkSelect[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_A_ChkSelect", str);

                str = Linear_R_Distance[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_R_Distance", str);
                str = Linear_R_ChkSelect[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".Linear_R_ChkSelect", str);

                str = PtoP_A_Repeat[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".PtoP_A_Repeat", str);
                str = PtoP_A_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".PtoP_A_ChkSCurve", str);

                str = PtoP_R_Repeat[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".PtoP_R_Repeat", str);
                str = PtoP_R_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString() + ".PtoP_R_ChkSCurve", str);


                if ((i % 4) == 3) //每四軸為一個控制卡,第幾個控制卡
                {
                    card_index++;
                }

            }
            //------------
            card_index = 0;
            // These are the same keys as the 48-axis PtoP_A pass, but over 64 axes. The last axis,
            // 63, reads slots 504 to 511, so PtoP_A_Para needs 512 elements here.
            for (int i = 0; i < 64; i++)
            {

                string str = PtoP_A_Para[8 * i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_Position1", str);
                str = PtoP_A_Para[8 * i + 1].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_Position2", str);
                str = PtoP_A_Para[8 * i + 2].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_StartVel", str);
                str = PtoP_A_Para[8 * i + 3].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_MaxVel", str);
                str = PtoP_A_Para[8 * i + 4].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_Tacc", str);
                str = PtoP_A_Para[8 * i + 5].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_Tdec", str);
                str = PtoP_A_Para[8 * i + 6].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_SVacc", str);
                str = PtoP_A_Para[8 * i + 7].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_A_SVdec", str);

                if ((i % 4) == 3)
                {
                    card_index++;
                }
            }

            // The previous pass leaves card_index at 16, hence this reset. The last axis, 63,
            // reads PtoP_R_Para slots 441 to 447, so the array needs 448 elements.
            card_index = 0;
            for (int i = 0; i < 64; i++)
            {

                string str = PtoP_R_Para[7 * i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_Dist", str);
                str = PtoP_R_Para[7 * i + 1].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_StartVel", str);
                str = PtoP_R_Para[7 * i + 2].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_MaxVel", str);
                str = PtoP_R_Para[7 * i + 3].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_Tacc", str);
                str = PtoP_R_Para[7 * i + 4].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_Tdec", str);
                str = PtoP_R_Para[7 * i + 5].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_SVacc", str);
                str = PtoP_R_Para[7 * i + 6].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "AxisNo" + (i % 4).ToString("0.") + ".PtoP_R_SVdec", str);
                if ((i % 4) == 3)
                {
                    card_index++;
                }
            }

            //---------------
            card_index = 0;
            // Per-card motion settings for this family are counted up to switch_MAXIMUM_CARD, not
            // MAXIMUM_CARD.
            for (int i = 0; i < switch_MAXIMUM_CARD; i++)
            {

                // If switch_MAXIMUM_CARD is below sixteen, the higher CARDn sections get per-axis
                // keys but no MotionNAVI keys. If it is above sixteen, these keys reach sections
                // that hold no axis keys.
                string str = Circular_FirstAxis[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_FirstAxis", str);
                str = Circular_SecondAxis[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_SecondAxis", str);
                str = Circular_FirstAxis_Center[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_FirstAxis_Center", str);
                str = Circular_FirstAxis_End[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_FirstAxis_End", str);
                str = Circular_SecondAxis_Center[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_SecondAxis_Center", str);
                str = Circular_SecondAxis_End[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_SecondAxis_End", str);
                str = Circular_Direction[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_Direction", str);
                str = Circular_Vel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Circular_Vel", str);
                str = Linear_A_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_ChkSCurve", str);
                str = Linear_A_Repeat[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_Repeat", str);
                str = Linear_A_StartVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_StartVel", str);
                str = Linear_A_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_MaxVel", str);
                str = Linear_A_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_Tacc", str);
                str = Linear_A_Tdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_Tdec", str);
                str = Linear_A_SVacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_SVacc", str);
                str = Linear_A_SVdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_A_SVdec", str);
                str = Linear_R_ChkSCurve[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_ChkSCurve", str);
                str = Linear_R_Repeat[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_Repeat", str);
                str = Linear_R_StartVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_StartVel", str);
                str = Linear_R_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_MaxVel", str);
                str = Linear_R_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_Tacc", str);
                str = Linear_R_Tdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_Tdec", str);
                str = Linear_R_SVacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_SVacc", str);
                str = Linear_R_SVdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Linear_R_SVdec", str);
                str = Hw_pulseriptmode[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Hw_pulseriptmode", str);
                card_index++;
            }

            //------------
            card_index = 0;
            // Helical and m314 compare settings share one per-card pass, so within each CARDn
            // section the compare keys follow the helical ones.
            for (int i = 0; i < switch_MAXIMUM_CARD; i++)
            {
                string str = Helical_FirstAxis_Center[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_FirstAxis_Center", str);
                // This family stores depth and pitch in place of the first-axis and second-axis
                // end points used by the other INI layout. The keys are ordered the same way as in
                // that layout.
                str = m314_Helical_Depth[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_Depth", str);
                str = Helical_SecondAxis_Center[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_SecondAxis_Center", str);
                str = m314_Helical_Pitch[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_Pitch", str);
                str = Helical_ThirdAxis_End[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_ThirdAxis_End", str);
                str = Helical_Direction[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_Direction", str);
                str = Helical_StartVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_StartVel", str);
                str = Helical_MaxVel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_MaxVel", str);
                str = Helical_Tacc[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_Tacc", str);
                str = Helical_Tdec[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.Helical_Tdec", str);
                //---------------------------------------------------------------
                str = m314_Compare_channel[i].ToString();
                // Compare settings for this family are saved once per card under m314_Compare
                // names, while the 48-axis layout saves its compare settings once per axis. The
                // two sets share no key.
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.m314_Compare_channel", str);
                str = m314_Compare_source[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.m314_Compare_source", str);
                str = m314_Compare_outsel[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.m314_Compare_outsel", str);
                str = m314_Compare_pulsewidth[i].ToString();
                // Pulse width is written before start, end and interval, the same order the
                // 64-axis .cfg card record uses, where filler values come between those three.
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.m314_Compare_pulsewidth", str);
                str = m314_Compare_start[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.m314_Compare_start", str);
                str = m314_Compare_end[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.m314_Compare_end", str);
                str = m314_Compare_interval[i].ToString();
                ini.IniWriteValue("CARD" + card_index.ToString(), "MotionNAVI.m314_Compare_interval", str);
                //---------------------------------------------------------------

                card_index++;
            }

            // Only this branch returns early. The first INI branch falls through to the ".cfg"
            // test, which cannot match because the extension differs.
            return;
        }

        // The binary file has no keys or markers. Every value sits at a fixed offset set by the
        // write order and the CLR type of each array, so adding a field, removing one, reordering
        // them or changing an element type breaks existing files and the reader.
        if (filetype == ".cfg")
        {

            // The binary branch does not use IniFile. It writes straight through a BinaryWriter
            // over the stream the dialog opens, and SaveFileDialog.OpenFile creates the file, so
            // any earlier contents under that name are replaced.
            System.IO.Stream myStream;
            BinaryWriter binWriter1;

            // OpenFile opens the file the user picked in the dialog. The stream is closed only at
            // the end of this block, so an exception during a write leaves it open.
            myStream = saveFileDialog1.OpenFile();
            // Each Write overload is picked from the C# type of its argument, so an array's
            // element type fixes how many bytes its value takes. A bool takes one byte, and a
            // string would add a length prefix that makes record sizes vary.
            binWriter1 = new System.IO.BinaryWriter(myStream);
            // Values 1 and 2 select the 48-axis layout and 3 selects the 64-axis layout. Any other
            // value writes nothing, and the file is left empty.
            if ((hardwaresel == 1) || (hardwaresel == 2))
            {
                // Each axis record here holds 34 values, with axis 0 first. Nothing marks where a
                // record starts, so a reader reaches axis 5 only by reading the five records
                // before it with the same types.
                for (int i = 0; i < 48; i++)
                {


                    // BinaryWriter writes each value little-endian, at the fixed size of its type
                    // and with no separator between values.
                    binWriter1.Write(alm_logic[i]);
                    binWriter1.Write(alm_mode[i]);
                    binWriter1.Write(inp_logic[i]);
                    binWriter1.Write(inp_enable[i]);
                    binWriter1.Write(SVON_logic[i]);
                    binWriter1.Write(el_mode[i]);
                    binWriter1.Write(ell_logic[i]);
                    binWriter1.Write(org_logic[i]);
                    binWriter1.Write(ez_logic[i]);
                    binWriter1.Write(ez_count[i]);
                    binWriter1.Write(home_move_mode[i]);
                    binWriter1.Write(ERC_output[i]);
                    binWriter1.Write(ltc_logic[i]);
                    binWriter1.Write(erc_logic[i]);
                    binWriter1.Write(ERC_time[i]);
                    binWriter1.Write(sd_logic[i]);
                    binWriter1.Write(sd_enable[i]);
                    binWriter1.Write(sd_mode[i]);
                    binWriter1.Write(sd_latch[i]);
                    binWriter1.Write(Pulse_output_mode[i]);
                    binWriter1.Write(Pulse_input_source[i]);
                    binWriter1.Write(Pulse_input_mode[i]);
                    binWriter1.Write(Pulse_input_logic[i]);
                    binWriter1.Write(move_ratio[i]);
                    binWriter1.Write(INT_enable[i]);
                    binWriter1.Write(int_factor[i]);
                    binWriter1.Write(Soft_Limit_enable[i]);
                    binWriter1.Write(Soft_Limit_mode[i]);
                    binWriter1.Write(Soft_Limit_value_P[i]);
                    binWriter1.Write(Soft_Limit_value_N[i]);
                    binWriter1.Write(Hw_Speed[i]);
                    binWriter1.Write(Jog_Speed[i]);
                    binWriter1.Write(Step_Speed[i]);
                    binWriter1.Write(step_dist[i]);
                }
                // Per-card block: one record per card, up to MAXIMUM_CARD, written between the two
                // per-axis blocks.
                for (int i = 0; i < MAXIMUM_CARD; i++)
                {
                    // Each card record holds 31 values: eight circular values, eight for each
                    // linear group, Hw_pulseriptmode, then the six MPG, jog and step times.
                    binWriter1.Write(Circular_FirstAxis[i]);
                    binWriter1.Write(Circular_SecondAxis[i]);
                    binWriter1.Write(Circular_FirstAxis_Center[i]);
                    binWriter1.Write(Circular_FirstAxis_End[i]);
                    binWriter1.Write(Circular_SecondAxis_Center[i]);
                    binWriter1.Write(Circular_SecondAxis_End[i]);
                    binWriter1.Write(Circular_Direction[i]);
                    binWriter1.Write(Circular_Vel[i]);
                    binWriter1.Write(Linear_A_ChkSCurve[i]);
                    binWriter1.Write(Linear_A_Repeat[i]);
                    binWriter1.Write(Linear_A_StartVel[i]);
                    binWriter1.Write(Linear_A_MaxVel[i]);
                    binWriter1.Write(Linear_A_Tacc[i]);
                    binWriter1.Write(Linear_A_Tdec[i]);
                    binWriter1.Write(Linear_A_SVacc[i]);
                    binWriter1.Write(Linear_A_SVdec[i]);
                    binWriter1.Write(Linear_R_ChkSCurve[i]);
                    binWriter1.Write(Linear_R_Repeat[i]);
                    binWriter1.Write(Linear_R_StartVel[i]);
                    binWriter1.Write(Linear_R_MaxVel[i]);
                    binWriter1.Write(Linear_R_Tacc[i]);
                    binWriter1.Write(Linear_R_Tdec[i]);
                    binWriter1.Write(Linear_R_SVacc[i]);
                    binWriter1.Write(Linear_R_SVdec[i]);
                    binWriter1.Write(Hw_pulseriptmode[i]);
                    binWriter1.Write(Mpg_TAcc[i]);
                    binWriter1.Write(Mpg_TDec[i]);
                    binWriter1.Write(Jog_TAcc[i]);
                    binWriter1.Write(Jog_TDec[i]);
                    binWriter1.Write(Step_TAcc[i]);
                    binWriter1.Write(Step_TDec[i]);
                }
                //----------------------------------------------
                for (int i = 0; i < 48; i++)
                {
                    // The second per-axis block, 19 values per axis, starts only after all the
                    // card records. Its offset therefore depends on MAXIMUM_CARD as well as on the
                    // 48 first records.
                    binWriter1.Write(HomeMove_StartVel[i]);
                    binWriter1.Write(HomeMove_MaxVel[i]);
                    binWriter1.Write(HomeMove_Tacc[i]);
                    //--
                    binWriter1.Write(Continuous_StartVel[i]);
                    binWriter1.Write(Continuous_MaxVel[i]);
                    binWriter1.Write(Continuous_Tacc[i]);
                    binWriter1.Write(Continuous_SVacc[i]);
                    binWriter1.Write(Continuous_SpeedRange[i]);
                    binWriter1.Write(Continuous_ChkSCurve[i]);
                    binWriter1.Write(Continuous_ChkFixSpeed[i]);
                    //--
                    binWriter1.Write(Linear_A_Position1[i]);
                    binWriter1.Write(Linear_A_Position2[i]);
                    binWriter1.Write(Linear_A_ChkSelect[i]);
                    //--
                    binWriter1.Write(Linear_R_Distance[i]);
                    binWriter1.Write(Linear_R_ChkSelect[i]);
                    //--
                    binWriter1.Write(PtoP_A_Repeat[i]);
                    binWriter1.Write(PtoP_A_ChkSCurve[i]);
                    //--
                    binWriter1.Write(PtoP_R_Repeat[i]);
                    binWriter1.Write(PtoP_R_ChkSCurve[i]);
                    //------
                }
                //-------
                for (int i = 0; i < 48 * 8; i++)
                {
                    // The flat array is written whole, eight values per axis for 48 axes, which is
                    // 384 values in axis order.
                    binWriter1.Write(PtoP_A_Para[i]);
                }

                for (int i = 0; i < 48 * 7; i++)
                {
                    // Seven values per axis for 48 axes gives 336 values.
                    binWriter1.Write(PtoP_R_Para[i]);
                }

                // Each card gets ten helical values, up to MAXIMUM_CARD, in the same order as the
                // helical INI keys of the 48-axis branch.
                for (int i = 0; i < MAXIMUM_CARD; i++)
                {
                    binWriter1.Write(Helical_FirstAxis_Center[i]);
                    binWriter1.Write(Helical_FirstAxis_End[i]);
                    binWriter1.Write(Helical_SecondAxis_Center[i]);
                    binWriter1.Write(Helical_SecondAxis_End[i]);
                    binWriter1.Write(Helical_ThirdAxis_End[i]);
                    binWriter1.Write(Helical_Direction[i]);
                    binWriter1.Write(Helical_StartVel[i]);
                    binWriter1.Write(Helical_MaxVel[i]);
                    binWriter1.Write(Helical_Tacc[i]);
                    binWriter1.Write(Helical_Tdec[i]);
                    // Three filler ushort values end every helical record. This keeps each record
                    // the same size, so later offsets stay fixed.
                    binWriter1.Write(ushort_NULL);
                    binWriter1.Write(ushort_NULL);
                    binWriter1.Write(ushort_NULL);
                }

                // The compare and latch settings come after the helical block. Their position in
                // the file depends on the exact size of everything written before them.
                for (int i = 0; i < 48; i++)
                {
                    
                    // Each axis record here holds 14 values, latch input number first, in the same
                    // order as the matching INI keys.
                    binWriter1.Write(Latch_InputNo[i]);
                    binWriter1.Write(Compare_trigger_or_Auto[i]);                  
                    binWriter1.Write(Compare_tigger_Src[i]);
                    binWriter1.Write(Compare_tigger_Method[i]);
                    binWriter1.Write(Compare_tigger_Data[i]);

                    binWriter1.Write(Compare_auto_CountNo[i]);
                    binWriter1.Write(Compare_auto_ComparatorNo[i]);
                    binWriter1.Write(Compare_auto_Dir[i]);
                    binWriter1.Write(Compare_auto_CntMode[i]);
                    binWriter1.Write(Compare_auto_CntDir[i]);
                
                    binWriter1.Write(Compare_auto_TriggerNumber[i]);
                    binWriter1.Write(Compare_auto_StrPos[i]);
                    binWriter1.Write(Compare_auto_PuleWidth[i]);
                    binWriter1.Write(Compare_auto_Interval[i]);
               
                }
                // Three latch counter values per axis, over 48 axes, are the last values written
                // to a 48-axis .cfg file.
                for (int i = 0; i < 48; i++)
                {
                    binWriter1.Write(Latch_AxisCounterNo[i]);
                    binWriter1.Write(Latch_CntMode[i]);
                    binWriter1.Write(Latch_CntDir[i]);  
                }

            }
            else if (hardwaresel == 3)
            {
                // The 64-axis layout follows the same outline as the 48-axis one, but its record
                // contents differ, so files from the two layouts cannot be swapped.
                for (int i = 0; i < 64; i++)
                {
                   
                    // No header or axis count is written, so the file itself does not show which
                    // layout it uses. The reader must know hardwaresel to pick the matching one.
                    binWriter1.Write(alm_logic[i]);
                    binWriter1.Write(alm_mode[i]);
                    binWriter1.Write(inp_logic[i]);
                    binWriter1.Write(inp_enable[i]);
                    binWriter1.Write(SVON_logic[i]);
                    binWriter1.Write(el_mode[i]);
                    binWriter1.Write(ell_logic[i]);
                    binWriter1.Write(org_logic[i]);
                    binWriter1.Write(ez_logic[i]);
                    binWriter1.Write(ez_count[i]);
                    binWriter1.Write(home_move_mode[i]);
                    binWriter1.Write(ERC_output[i]);
                    binWriter1.Write(ltc_logic[i]);
                    binWriter1.Write(erc_logic[i]);
                    binWriter1.Write(ERC_time[i]);
                    binWriter1.Write(sd_logic[i]);
                    binWriter1.Write(sd_enable[i]);
                    binWriter1.Write(sd_mode[i]);
                    binWriter1.Write(sd_latch[i]);
                    binWriter1.Write(Pulse_output_mode[i]);
                    binWriter1.Write(Pulse_input_source[i]);
                    binWriter1.Write(Pulse_input_mode[i]);
                    binWriter1.Write(Pulse_input_logic[i]);
                    binWriter1.Write(move_ratio[i]);
                    binWriter1.Write(INT_enable[i]);
                    binWriter1.Write(int_factor[i]);
                    binWriter1.Write(Soft_Limit_enable[i]);
                    binWriter1.Write(Soft_Limit_mode[i]);
                    binWriter1.Write(Soft_Limit_value_P[i]);
                    binWriter1.Write(Soft_Limit_value_N[i]);
                    // Four filler doubles take the slots where the 48-axis layout stores the
                    // speeds and step distance. This keeps the per-axis record the same length in
                    // both layouts.
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(double_NULL);
                }
                // The settings used only by this family are written as a separate 64-axis block,
                // right after the common per-axis block.
                for (int i = 0; i < 64; i++)
                {
                    // Nine values per axis. The homing offset and direction arrays here are the
                    // same ones the .314ini branch writes under HomeMove_Offset_pos and
                    // HomeMove_Dir.
                    binWriter1.Write(m314_ltc_src[i]);
                    binWriter1.Write(m314_HomeMove_Offset_pos[i]);
                    binWriter1.Write(m314_HomeMove_Dir[i]);
                    binWriter1.Write(m314_Pulse_output_width[i]);
                    binWriter1.Write(m314_PlsOutFastMode[i]);
                    binWriter1.Write(m314_gear_numerator[i]);
                    binWriter1.Write(m314_gear_denominator[i]);
                    binWriter1.Write(m314_ChkHomeReset[i]);
                    binWriter1.Write(m314_ChkHomefast[i]);                  
                }
                // Each card record opens with the same 31 values as the 48-axis card record. It
                // then adds four m314 compare values and 37 more values of compare fields and
                // fillers, 72 values per card in all.
                for (int i = 0; i < switch_MAXIMUM_CARD; i++)
                {
                    binWriter1.Write(Circular_FirstAxis[i]);
                    binWriter1.Write(Circular_SecondAxis[i]);
                    binWriter1.Write(Circular_FirstAxis_Center[i]);
                    binWriter1.Write(Circular_FirstAxis_End[i]);
                    binWriter1.Write(Circular_SecondAxis_Center[i]);
                    binWriter1.Write(Circular_SecondAxis_End[i]);
                    binWriter1.Write(Circular_Direction[i]);
                    binWriter1.Write(Circular_Vel[i]);
                    binWriter1.Write(Linear_A_ChkSCurve[i]);
                    binWriter1.Write(Linear_A_Repeat[i]);
                    binWriter1.Write(Linear_A_StartVel[i]);
                    binWriter1.Write(Linear_A_MaxVel[i]);
                    binWriter1.Write(Linear_A_Tacc[i]);
                    binWriter1.Write(Linear_A_Tdec[i]);
                    binWriter1.Write(Linear_A_SVacc[i]);
                    binWriter1.Write(Linear_A_SVdec[i]);
                    binWriter1.Write(Linear_R_ChkSCurve[i]);
                    binWriter1.Write(Linear_R_Repeat[i]);
                    binWriter1.Write(Linear_R_StartVel[i]);
                    binWriter1.Write(Linear_R_MaxVel[i]);
                    binWriter1.Write(Linear_R_Tacc[i]);
                    binWriter1.Write(Linear_R_Tdec[i]);
                    binWriter1.Write(Linear_R_SVacc[i]);
                    binWriter1.Write(Linear_R_SVdec[i]);
                    binWriter1.Write(Hw_pulseriptmode[i]);
                    binWriter1.Write(Mpg_TAcc[i]);
                    binWriter1.Write(Mpg_TDec[i]);
                    binWriter1.Write(Jog_TAcc[i]);
                    binWriter1.Write(Jog_TDec[i]);
                    binWriter1.Write(Step_TAcc[i]);
                    binWriter1.Write(Step_TDec[i]);
                    // The four compare values follow the 31 shared card values, so within a card
                    // record the shared part keeps the same positions in both layouts.
                    binWriter1.Write(m314_Compare_channel[i]);
                    binWriter1.Write(m314_Compare_source[i]);
                    binWriter1.Write(m314_Compare_outsel[i]);
                    binWriter1.Write(m314_Compare_pulsewidth[i]);
                    // Filler values sit between the compare fields and after them. They hold fixed
                    // slots in each card record, so the filler count and types must stay exactly
                    // as they are.
                    binWriter1.Write(ushort_NULL);
                    // Start, end and interval each follow one ushort_NULL, so counted from 1 they
                    // sit at positions 37, 39 and 41 of the card record.
                    binWriter1.Write(m314_Compare_start[i]);
                    binWriter1.Write(ushort_NULL);
                    binWriter1.Write(m314_Compare_end[i]);
                    binWriter1.Write(ushort_NULL);
                    binWriter1.Write(m314_Compare_interval[i]);
                    // From here the record ends with 31 fillers, twenty int_NULL and eleven
                    // double_NULL, in a fixed mixed order. Each filler adds the width of its own
                    // declared type, so swapping one kind for the other shifts every later value
                    // in the file.
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(double_NULL);
                    binWriter1.Write(int_NULL);
                    binWriter1.Write(int_NULL);

                }
                //----------------------------------------------
                for (int i = 0; i < 64; i++)
                {
                    // These are the same 19 values per axis as in the 48-axis second block, but
                    // for 64 axes, starting after the last 72-value card record.
                    binWriter1.Write(HomeMove_StartVel[i]);
                    binWriter1.Write(HomeMove_MaxVel[i]);
                    binWriter1.Write(HomeMove_Tacc[i]);
                    //--
                    binWriter1.Write(Continuous_StartVel[i]);
                    binWriter1.Write(Continuous_MaxVel[i]);
                    binWriter1.Write(Continuous_Tacc[i]);
                    binWriter1.Write(Continuous_SVacc[i]);
                    binWriter1.Write(Continuous_SpeedRange[i]);
                    binWriter1.Write(Continuous_ChkSCurve[i]);
                    binWriter1.Write(Continuous_ChkFixSpeed[i]);
                    //--
                    binWriter1.Write(Linear_A_Position1[i]);
                    binWriter1.Write(Linear_A_Position2[i]);
                    binWriter1.Write(Linear_A_ChkSelect[i]);
                    //--
                    binWriter1.Write(Linear_R_Distance[i]);
                    binWriter1.Write(Linear_R_ChkSelect[i]);
                    //--
                    binWriter1.Write(PtoP_A_Repeat[i]);
                    binWriter1.Write(PtoP_A_ChkSCurve[i]);
                    //--
                    binWriter1.Write(PtoP_R_Repeat[i]);
                    binWriter1.Write(PtoP_R_ChkSCurve[i]);
                    //------
                }

                //-------
                for (int i = 0; i < 64 * 8; i++)
                {
                    // Eight values per axis for 64 axes gives 512 values.
                    binWriter1.Write(PtoP_A_Para[i]);
                }

                for (int i = 0; i < 64 * 7; i++)
                {
                    // Seven values per axis for 64 axes gives 448 values.
                    binWriter1.Write(PtoP_R_Para[i]);
                }

                // This loop runs up to MAXIMUM_CARD, while the per-card block above runs up to
                // switch_MAXIMUM_CARD. The reader must use the same two counts.
                for (int i = 0; i < MAXIMUM_CARD; i++)
                {
                    // This helical block is the last one in a 64-axis file. No compare or latch
                    // blocks follow, as they do in the 48-axis file.
                    binWriter1.Write(Helical_FirstAxis_Center[i]);
                    // Depth and pitch take the slots where the 48-axis layout writes the end
                    // points, and no filler follows these records.
                    binWriter1.Write(m314_Helical_Depth[i]);
                    binWriter1.Write(Helical_SecondAxis_Center[i]);
                    binWriter1.Write(m314_Helical_Pitch[i]);
                    binWriter1.Write(Helical_ThirdAxis_End[i]);
                    binWriter1.Write(Helical_Direction[i]);
                    binWriter1.Write(Helical_StartVel[i]);
                    binWriter1.Write(Helical_MaxVel[i]);
                    binWriter1.Write(Helical_Tacc[i]);
                    binWriter1.Write(Helical_Tdec[i]);
                }
            }         
            // The writer is not closed on its own. Closing the stream ends the file, and it is the
            // only cleanup done here.
            myStream.Close();

        }
    }
#endregion

}
