/*
 * Loads motion-card settings from a file into the static setting arrays of Global, and chooses the
 * reader by the exact file extension. The two old INI extensions are read key by key through
 * Ini.IniFile and passed to Set_INIValue by setting name, together with a log writer. When either
 * load error flag is set at the end, the user is offered that log. The .314ini text format uses
 * the same INI class, but each value goes straight into its array slot through String_Put_Date,
 * all inside one try. The .cfg binary format is read field by field with
 * BinaryReader_file_to_data, in an order set by hardwaresel and, for the 48-axis layout, by the
 * total file length. Whichever branch ran, Update_M114_Config is called last and sees the values
 * as this load left them.
 */
using System;
using System.Windows.Forms;
using System.Management;
using System.IO;
using Microsoft.Win32;
using System.Diagnostics;

public partial class Global
{
    /** <summary> Load configure files.Now support .114ini,.314ini,.cfg</summary>*/
    public static void load_config(string open_exe_dir, string strFileName)
    {
        // The comparison is exact and case-sensitive. A file with any other extension loads
        // nothing here but still reaches Update_M114_Config at the end.
        string check_name = Path.GetExtension(strFileName);
        // Both flags are cleared on every load. The old-format branch tests them at its end to
        // decide whether to offer the log, so they must start false for each file.
        gbLoadErrorFlag = false;
        gbLoadErrorNAVIFlag = false;

        // Path.GetExtension keeps the leading dot and takes only the text after the last dot. So
        // "a.b.114Gini" still selects this branch, while "a.114GINI" or ".114ini" does not. The
        // three extension tests below are separate if statements, not an else chain, but an
        // extension can equal only one of the strings, so at most one loading branch runs per
        // call.
        if (check_name == ".114Gini" || check_name == ".114GLini")
        {
            #region old load config of .114ini

            // i is the card index and j is the global axis index. Each card section holds four
            // axes, so j % 4 picks the axis key and i moves on after every fourth axis. For
            // example, j = 5 reads section CARD1, key AxisNo1.
            int i = 0;
            // The INI object is built from the path alone. Each IniReadValue below names a section
            // such as CARD3 and a key such as AxisNo1.Jog_Speed. Further down, the result is
            // compared with "" to choose a fallback key.
            Ini.IniFile settings = new Ini.IniFile(strFileName);
            // s is the single buffer for every read. Each value is handed to Set_INIValue before
            // the next read overwrites it, so a read and its Set_INIValue call must stay next to
            // each other when lines are added.
            String s = "";

            //debug file create
            string out_filename = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\\DALRETO";

            // The log folder sits under the user's Documents folder and is created on first use.
            if (!Directory.Exists(out_filename))
                Directory.CreateDirectory(out_filename);

            // This check only makes sure an empty log file exists. The StreamWriter opened below
            // writes the content in either case.
            if (!File.Exists(out_filename + "\\LoadError.log"))
            {
                // Close releases the handle that File.Create returns. Without it, that handle
                // would still hold the file when the StreamWriter below opens the same path.
                File.Create(out_filename + "\\LoadError.log").Close();
            }
            // StreamWriter opened without an append flag truncates the file, so the log only ever
            // describes the most recent load.
            System.IO.StreamWriter tmpfileWriter1024 = new System.IO.StreamWriter(out_filename + "\\LoadError.log");
            // DateTime.Now is written in the current culture's default format, so the header text
            // differs between machines with different regional settings.
            tmpfileWriter1024.WriteLine("File Create at : " + System.DateTime.Now);
            // The header lines are written before any value is read, so the log holds them even
            // when no problem turns up. Only the prompt at the end depends on the error flags.
            tmpfileWriter1024.WriteLine("Describe : This file data is incomplete or old version file, we recommend that you check the following post,");
            tmpfileWriter1024.WriteLine("           according to the situation to do releated processing. ex: re-save a new file.");

            // 48 axes at four per card covers sections CARD0 to CARD11.
            for (int j = 0; j < 48; j++)
            {
                // Each read is followed at once by a Set_INIValue call with the setting name, the
                // global axis index j, the string read and the log writer. Because every value is
                // found by key, the order of these pairs does not change the result, unlike the
                // binary branch further down.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ALM_Logic");
                Set_INIValue("alm_logic", j, s, tmpfileWriter1024);
                // Every key in this pass is built from the same CARDi section and AxisNo(j % 4)
                // prefix. For the last axis, j = 47, that is section CARD11 with prefix AxisNo3.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ALM_Mode");
                Set_INIValue("alm_mode", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".INP_Logic");
                Set_INIValue("inp_logic", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".INP_Enable");
                Set_INIValue("inp_enable", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SVON_Logic");
                // The setting names given to Set_INIValue do not always match the INI key letter
                // for letter; here SVON_Logic is passed as "SVON_logic". When adding a key, use
                // the name Set_INIValue expects, not the spelling in the file.
                Set_INIValue("SVON_logic", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".EL_Logic");
                Set_INIValue("el_logic", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ELL_Mode");
                Set_INIValue("ell_mode", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ORG_Logic");
                Set_INIValue("org_logic", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".EZ_Logic");
                Set_INIValue("ez_logic", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".EZ_Count");
                Set_INIValue("ez_count", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Home_Move_Mode");
                Set_INIValue("home_move_mode", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ERC_Output");
                Set_INIValue("ERC_output", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".LTC_Logic");
                Set_INIValue("ltc_logic", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ERC_Logic");
                Set_INIValue("erc_logic", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ERC_Time");
                Set_INIValue("ERC_time", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SD_Logic");
                Set_INIValue("sd_logic", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SD_enable");
                Set_INIValue("sd_enable", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SD_Mode");
                Set_INIValue("sd_mode", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SD_Latch");
                Set_INIValue("sd_latch", j, s, tmpfileWriter1024);
                // These four pulse keys are read per axis. The .314ini and .cfg branches store the
                // same settings directly into Pulse_output_mode, Pulse_input_source,
                // Pulse_input_mode and Pulse_input_logic.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Pulse_Output_Mode");
                Set_INIValue("Pulse_output_mode", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Pulse_Input_Source");
                Set_INIValue("Pulse_input_source", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Pulse_Input_Mode");
                Set_INIValue("Pulse_input_mode", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Pulse_Input_Logic");
                Set_INIValue("Pulse_input_logic", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Move_Ratio");
                Set_INIValue("move_ratio", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".INT_Enable");
                Set_INIValue("INT_enable", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Int_Factor");
                Set_INIValue("int_factor", j, s, tmpfileWriter1024);
                // The soft-limit keys and the speed and step keys after them are read in this
                // branch and the binary branch. The .314ini branch does not read any of them.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Soft_Limit_Enable");
                Set_INIValue("Soft_Limit_enable", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Soft_Limit_Mode");
                Set_INIValue("Soft_Limit_mode", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Soft_Limit_Value_P");
                Set_INIValue("Soft_Limit_value_P", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Soft_Limit_Value_N");
                Set_INIValue("Soft_Limit_value_N", j, s, tmpfileWriter1024);
                // Hw_Speed, Jog_Speed and the step keys are per-axis values. The matching Jog and
                // Step TAcc and TDec times are read later, once per card, under the MotionNAVI
                // prefix.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Hw_Speed");
                Set_INIValue("Hw_Speed", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Jog_Speed");
                Set_INIValue("Jog_Speed", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Spet_Speed");
                Set_INIValue("Spet_Speed", j, s, tmpfileWriter1024);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Step_Dist");
                // Step_Dist is the last of the 34 keys read per axis in this pass. The card
                // increment just below therefore happens only after all keys of the fourth axis of
                // a card have been read.
                Set_INIValue("step_dist", j, s, tmpfileWriter1024);
                // The card index moves only after axis 3. Axes 0-3 read CARD0, then axis 4 starts
                // CARD1.
                if (j % 4 == 3) i++;
            }
            //change "CARD0" "CARD1"
            i = 0;

            // This second pass covers the same 48 axes and sections CARD0 to CARD11. Because i was
            // reset to 0 just above, the sections repeat in the same sequence. From here on, every
            // Set_INIValue call passes 1 as an extra last argument, which the first loop does not.
            for (int j = 0; j < 48; j++)
            {
                // In this pass the Set_INIValue names keep the INI key spelling exactly,
                // HomeMove_StartVel for HomeMove_StartVel and so on, unlike several names in the
                // first loop.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".HomeMove_StartVel");
                Set_INIValue("HomeMove_StartVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".HomeMove_MaxVel");
                Set_INIValue("HomeMove_MaxVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".HomeMove_Tacc");
                Set_INIValue("HomeMove_Tacc", j, s, tmpfileWriter1024, 1);
                // The continuous-move group holds seven values per axis, from StartVel to
                // ChkFixSpeed. The binary layouts read the same seven fields in this order.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_StartVel");
                Set_INIValue("Continuous_StartVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_MaxVel");
                Set_INIValue("Continuous_MaxVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_Tacc");
                Set_INIValue("Continuous_Tacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_SVacc");
                Set_INIValue("Continuous_SVacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_SpeedRange");
                Set_INIValue("Continuous_SpeedRange", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_ChkSCurve");
                Set_INIValue("Continuous_ChkSCurve", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_ChkFixSpeed");
                Set_INIValue("Continuous_ChkFixSpeed", j, s, tmpfileWriter1024, 1);
                // Linear positions and selection flags are stored per axis. The linear start and
                // maximum velocities and the acceleration and deceleration times are read once per
                // card in the MotionNAVI loop further down.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_A_Position1");
                Set_INIValue("Linear_A_Position1", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_A_Position2");
                Set_INIValue("Linear_A_Position2", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_A_ChkSelect");
                Set_INIValue("Linear_A_ChkSelect", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_R_Distance");
                Set_INIValue("Linear_R_Distance", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_R_ChkSelect");
                Set_INIValue("Linear_R_ChkSelect", j, s, tmpfileWriter1024, 1);
                // This pass reads only the repeat and S-curve flags of point-to-point moves. Their
                // positions, velocities and times come in the next two loops.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".PtoP_A_Repeat");
                Set_INIValue("PtoP_A_Repeat", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".PtoP_A_ChkSCurve");
                Set_INIValue("PtoP_A_ChkSCurve", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".PtoP_R_Repeat");
                Set_INIValue("PtoP_R_Repeat", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".PtoP_R_ChkSCurve");
                Set_INIValue("PtoP_R_ChkSCurve", j, s, tmpfileWriter1024, 1);

                // The latch and compare keys follow, each per axis. The three latch counter
                // settings after them can also come from a card-wide key.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Latch_InputNo");
                Set_INIValue("Latch_InputNo", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_Trigger_or_Auto");
                Set_INIValue("Compare_Trigger_or_Auto", j, s, tmpfileWriter1024, 1);
                // These keys are looked up by their exact text, including the "tigger" spelling. A
                // key written with another spelling is not found by this read.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_tigger_Src");
                Set_INIValue("Compare_tigger_Src", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_tigger_Method");
                Set_INIValue("Compare_tigger_Method", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_tigger_Data");
                Set_INIValue("Compare_tigger_Data", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_auto_CountNo");
                Set_INIValue("Compare_auto_CountNo", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_auto_ComparatorNo");
                Set_INIValue("Compare_auto_ComparatorNo", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_auto_Dir");
                Set_INIValue("Compare_auto_Dir", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_auto_CntMode");
                Set_INIValue("Compare_auto_CntMode", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_auto_CntDir");
                Set_INIValue("Compare_auto_CntDir", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_auto_TriggerNumber");
                Set_INIValue("Compare_auto_TriggerNumber", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_auto_StrPos");
                Set_INIValue("Compare_auto_StrPos", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_auto_PuleWidth");
                Set_INIValue("Compare_auto_PuleWidth", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Compare_auto_Interval");
                Set_INIValue("Compare_auto_Interval", j, s, tmpfileWriter1024, 1);

                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Latch_AxisCounterNo");
                // If the per-axis key is absent, the card-level MotionNAVI key is used instead. In
                // that case all four axes of the card receive the same value.
                if (s == "")
                {
                    // Example: if CARD2 has no AxisNo1.Latch_AxisCounterNo, axis j = 9 takes
                    // CARD2's MotionNAVI.Latch_AxisCounterNo instead. If that key is missing too,
                    // s stays "" and is still passed to Set_INIValue.
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Latch_AxisCounterNo");
                    Set_INIValue("Latch_AxisCounterNo", j, s, tmpfileWriter1024, 1);
                }
                else
                    Set_INIValue("Latch_AxisCounterNo", j, s, tmpfileWriter1024, 1);
                // This is the same fallback from the per-axis key to the card-wide key, applied to
                // the latch count mode; the count direction below works the same way.
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Latch_CntMode");
                if (s == "")
                {
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Latch_CntMode");
                    Set_INIValue("Latch_CntMode", j, s, tmpfileWriter1024, 1);
                }
                else
                    Set_INIValue("Latch_CntMode", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Latch_CntDir");
                if (s == "")
                {
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Latch_CntDir");
                    Set_INIValue("Latch_CntDir", j, s, tmpfileWriter1024, 1);
                }
                else
                    Set_INIValue("Latch_CntDir", j, s, tmpfileWriter1024, 1);
                if (j % 4 == 3) i++;
            }
            //change "CARD0" "CARD1"
            i = 0;
            // This third pass reads the absolute point-to-point parameters per axis and passes
            // them to Set_INIValue by name with the axis index. The .314ini branch stores the same
            // keys in the flat PtoP_A_Para array instead.
            for (int j = 0; j < 48; j++)
            {
                // For an int, the "0." format gives the same digits as ToString(), so the key
                // matches the earlier loops, for example "AxisNo2.PtoP_A_Position1".
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_Position1");
                Set_INIValue("PtoP_A_Position1", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_Position2");
                Set_INIValue("PtoP_A_Position2", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_StartVel");
                Set_INIValue("PtoP_A_StartVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_MaxVel");
                Set_INIValue("PtoP_A_MaxVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_Tacc");
                Set_INIValue("PtoP_A_Tacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_Tdec");
                Set_INIValue("PtoP_A_Tdec", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_SVacc");
                Set_INIValue("PtoP_A_SVacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_SVdec");
                Set_INIValue("PtoP_A_SVdec", j, s, tmpfileWriter1024, 1);
                if (j % 4 == 3) i++;
            }
            //change "CARD0" "CARD1"
            i = 0;
            // This pass reads the relative point-to-point parameters in the same way. i was reset
            // again just above, so this pass also starts at CARD0.
            for (int j = 0; j < 48; j++)
            {
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_Dist");
                Set_INIValue("PtoP_R_Dist", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_StartVel");
                Set_INIValue("PtoP_R_StartVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_MaxVel");
                Set_INIValue("PtoP_R_MaxVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_Tacc");
                Set_INIValue("PtoP_R_Tacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_Tdec");
                Set_INIValue("PtoP_R_Tdec", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_SVacc");
                Set_INIValue("PtoP_R_SVacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_SVdec");
                Set_INIValue("PtoP_R_SVdec", j, s, tmpfileWriter1024, 1);
                if (j % 4 == 3) i++;
            }
            //change "CARD0" "CARD1"
            i = 0;
            // This loop runs once per card rather than per axis. i is incremented every pass, so i
            // always equals j and j indexes the card.
            for (int j = 0; j < MAXIMUM_CARD; j++)
            {
                // Card-wide keys sit under the MotionNAVI. prefix of a CARDn section and carry no
                // AxisNo part. Here j is passed as the index, so Set_INIValue receives a card
                // number rather than an axis number.
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_FirstAxis");
                Set_INIValue("Circular_FirstAxis", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_SecondAxis");
                Set_INIValue("Circular_SecondAxis", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_FirstAxis_Center");
                Set_INIValue("Circular_FirstAxis_Center", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_FirstAxis_End");
                Set_INIValue("Circular_FirstAxis_End", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_SecondAxis_Center");
                Set_INIValue("Circular_SecondAxis_Center", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_SecondAxis_End");
                Set_INIValue("Circular_SecondAxis_End", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_Direction");
                Set_INIValue("Circular_Direction", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_Vel");
                Set_INIValue("Circular_Vel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_ChkSCurve");
                Set_INIValue("Linear_A_ChkSCurve", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_Repeat");
                Set_INIValue("Linear_A_Repeat", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_StartVel");
                Set_INIValue("Linear_A_StartVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_MaxVel");
                Set_INIValue("Linear_A_MaxVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_Tacc");
                Set_INIValue("Linear_A_Tacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_Tdec");
                Set_INIValue("Linear_A_Tdec", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_SVacc");
                Set_INIValue("Linear_A_SVacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_SVdec");
                Set_INIValue("Linear_A_SVdec", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_ChkSCurve");
                Set_INIValue("Linear_R_ChkSCurve", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_Repeat");
                Set_INIValue("Linear_R_Repeat", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_StartVel");
                Set_INIValue("Linear_R_StartVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_MaxVel");
                Set_INIValue("Linear_R_MaxVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_Tacc");
                Set_INIValue("Linear_R_Tacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_Tdec");
                Set_INIValue("Linear_R_Tdec", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_SVacc");
                Set_INIValue("Linear_R_SVacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_SVdec");
                Set_INIValue("Linear_R_SVdec", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Hw_pulseriptmode");
                Set_INIValue("Hw_pulseriptmode", j, s, tmpfileWriter1024, 1);
                // In this format the MPG, jog and step acceleration and deceleration times are
                // card-level, while Jog_Speed and Step_Dist in the first loop were per axis.
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Mpg_TAcc");
                Set_INIValue("Mpg_TAcc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Mpg_TDec");
                Set_INIValue("Mpg_TDec", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Jog_TAcc");
                Set_INIValue("Jog_TAcc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Jog_TDec");
                Set_INIValue("Jog_TDec", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Step_TAcc");
                Set_INIValue("Step_TAcc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Step_TDec");
                Set_INIValue("Step_TDec", j, s, tmpfileWriter1024, 1);
                // Here i grows on every pass, unlike the j % 4 == 3 step in the axis loops. That
                // keeps CARDi matched to card j.
                i++;
            }
            i = 0;
            // The helical keys have their own card loop, and the reset on the line above starts it
            // at CARD0 again.
            for (int j = 0; j < MAXIMUM_CARD; j++)
            {
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helica_FirstAxis_Center");
                // The key spelled "Helica_" is tried first and the "Helical_" spelling is used
                // only when it is empty. Either spelling ends up in the same setting.
                if (s == "")
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_FirstAxis_Center");
                Set_INIValue("Helical_FirstAxis_Center", j, s, tmpfileWriter1024, 1);
                // Only FirstAxis_Center has the alternate-spelling fallback. The other helical
                // keys are read under the Helical_ spelling alone.
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_FirstAxis_End");
                Set_INIValue("Helical_FirstAxis_End", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_SecondAxis_Center");
                Set_INIValue("Helical_SecondAxis_Center", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_SecondAxis_End");
                Set_INIValue("Helical_SecondAxis_End", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_ThirdAxis_End");
                Set_INIValue("Helical_ThirdAxis_End", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_Direction");
                Set_INIValue("Helical_Direction", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_StartVel");
                Set_INIValue("Helical_StartVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_MaxVel");
                Set_INIValue("Helical_MaxVel", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_Tacc");
                Set_INIValue("Helical_Tacc", j, s, tmpfileWriter1024, 1);
                s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_Tdec");
                Set_INIValue("Helical_Tdec", j, s, tmpfileWriter1024, 1);
                i++;
            }
            i = 0;
            // The writer is closed before the prompt so the log is complete on disk when it is
            // opened or its path is shown.
            tmpfileWriter1024.Close();

            // The prompt appears only when at least one flag was set during this load.
            if (gbLoadErrorFlag || gbLoadErrorNAVIFlag)
            {
                // The dialog blocks until the user answers. Yes starts the log file through
                // Process.Start. No shows the log's full path instead, so the file can be found
                // later.
                if (MessageBox.Show("Loading Error! Your INI file is old version or just lost something! See LoadError.log?"
                , "Loading Error", MessageBoxButtons.YesNo,
                MessageBoxIcon.Error) == DialogResult.Yes)
                {
                    Process.Start((out_filename + "\\LoadError.log"), "notepad.exe");
                }
                else
                {
                    MessageBox.Show("log file Location:" + out_filename + "\\LoadError.log");
                }
            }
            #endregion
        }

        // This branch creates no log file and does not test the error flags. Its only message
        // comes from the catch at the end of the block.
        if (check_name == ".314ini")
        {
            #region new load config of .314ini
            // One try covers the whole text-format load. The first exception stops all remaining
            // reads, keeps values already stored, and leaves the rest as they were before the
            // call.
            try
            {
                int i = 0;
                // The INI object is created inside the try, so any exception from its constructor
                // also reaches the catch below.
                Ini.IniFile settings = new Ini.IniFile(strFileName);
                String s = "";

                // This format holds 64 axes, which at four per card is CARD0 to CARD15.
                for (int j = 0; j < 64; j++)
                {
                    // Each value is written into its array slot through the ref argument, instead
                    // of being handed over by setting name as in the old branch. For j = 63, every
                    // key of this pass reads section CARD15 with prefix AxisNo3.
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ALM_Logic");
                    String_Put_Date(s, ref alm_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ALM_Mode");
                    String_Put_Date(s, ref alm_mode[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".INP_Logic");
                    String_Put_Date(s, ref inp_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".INP_Enable");
                    String_Put_Date(s, ref inp_enable[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SVON_Logic");
                    String_Put_Date(s, ref SVON_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".EL_Logic");
                    String_Put_Date(s, ref el_mode[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ELL_Mode");
                    String_Put_Date(s, ref ell_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ORG_Logic");
                    String_Put_Date(s, ref org_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".EZ_Logic");
                    String_Put_Date(s, ref ez_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".EZ_Count");
                    String_Put_Date(s, ref ez_count[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Home_Move_Mode");
                    String_Put_Date(s, ref home_move_mode[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ERC_Output");
                    String_Put_Date(s, ref ERC_output[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".LTC_Logic");
                    String_Put_Date(s, ref ltc_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ERC_Logic");
                    String_Put_Date(s, ref erc_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".ERC_Time");
                    String_Put_Date(s, ref ERC_time[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SD_Logic");
                    String_Put_Date(s, ref sd_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SD_enable");
                    String_Put_Date(s, ref sd_enable[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SD_Mode");
                    String_Put_Date(s, ref sd_mode[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".SD_Latch");
                    String_Put_Date(s, ref sd_latch[j]);
                    //770 exclusive
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".m314_ltc_src");
                    // These m314_ entries are read for every axis regardless of model. Older files
                    // without them just give empty strings to String_Put_Date.
                    String_Put_Date(s, ref m314_ltc_src[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".m314_Pulse_output_width");
                    String_Put_Date(s, ref m314_Pulse_output_width[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".m314_PlsOutFastMode");
                    String_Put_Date(s, ref m314_PlsOutFastMode[j]);

                    // The pulse and gear settings are found by key, so m314_gear_numerator and
                    // m314_gear_denominator can appear anywhere in the file's text. Only the
                    // section and key names matter here.
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Pulse_Output_Mode");
                    String_Put_Date(s, ref Pulse_output_mode[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Pulse_Input_Source");
                    String_Put_Date(s, ref Pulse_input_source[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Pulse_Input_Mode");
                    String_Put_Date(s, ref Pulse_input_mode[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Pulse_Input_Logic");
                    String_Put_Date(s, ref Pulse_input_logic[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Move_Ratio");
                    String_Put_Date(s, ref move_ratio[j]);
                    //770 exclusive
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".m314_gear_numerator");
                    String_Put_Date(s, ref m314_gear_numerator[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".m314_gear_denominator");
                    String_Put_Date(s, ref m314_gear_denominator[j]);

                    // The interrupt settings close the first pass. The soft limits, Hw_Speed,
                    // Jog_Speed, Step_Speed and step_dist are not read in this format, so those
                    // arrays keep whatever they held before the call.
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".INT_Enable");
                    String_Put_Date(s, ref INT_enable[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Int_Factor");
                    String_Put_Date(s, ref int_factor[j]);
                    if (j % 4 == 3) i++;
                }
                // The reset is needed so the next loop starts again at CARD0.
                i = 0;

                // This second pass over the 64 axes reads the m314 homing options, then the
                // homing, continuous, linear and point-to-point repeat settings.
                for (int j = 0; j < 64; j++)
                {
                    //770 exclusive
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".m314_ChkHomeReset");
                    String_Put_Date(s, ref m314_ChkHomeReset[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".m314_ChkHomefast");
                    String_Put_Date(s, ref m314_ChkHomefast[j]);
                    // The key has no m314_ prefix, but its value goes into the m314_ array; the
                    // same holds for HomeMove_Dir just below. The lookup uses exactly this key
                    // text.
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".HomeMove_Offset_pos");
                    String_Put_Date(s, ref m314_HomeMove_Offset_pos[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".HomeMove_Dir");
                    String_Put_Date(s, ref m314_HomeMove_Dir[j]);

                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".HomeMove_StartVel");
                    String_Put_Date(s, ref HomeMove_StartVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".HomeMove_MaxVel");
                    String_Put_Date(s, ref HomeMove_MaxVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".HomeMove_Tacc");
                    String_Put_Date(s, ref HomeMove_Tacc[j]);

                    // These continuous, linear and repeat keys are the same ones the old INI
                    // branch reads in its second pass. That pass's latch and compare keys are not
                    // read in this format, so those arrays stay as they were.
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_StartVel");
                    String_Put_Date(s, ref Continuous_StartVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_MaxVel");
                    String_Put_Date(s, ref Continuous_MaxVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_Tacc");
                    String_Put_Date(s, ref Continuous_Tacc[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_SVacc");
                    String_Put_Date(s, ref Continuous_SVacc[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_SpeedRange");
                    String_Put_Date(s, ref Continuous_SpeedRange[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_ChkSCurve");
                    String_Put_Date(s, ref Continuous_ChkSCurve[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Continuous_ChkFixSpeed");
                    String_Put_Date(s, ref Continuous_ChkFixSpeed[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_A_Position1");
                    String_Put_Date(s, ref Linear_A_Position1[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_A_Position2");
                    String_Put_Date(s, ref Linear_A_Position2[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_A_ChkSelect");
                    String_Put_Date(s, ref Linear_A_ChkSelect[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_R_Distance");
                    String_Put_Date(s, ref Linear_R_Distance[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".Linear_R_ChkSelect");
                    String_Put_Date(s, ref Linear_R_ChkSelect[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".PtoP_A_Repeat");
                    String_Put_Date(s, ref PtoP_A_Repeat[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".PtoP_A_ChkSCurve");
                    String_Put_Date(s, ref PtoP_A_ChkSCurve[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".PtoP_R_Repeat");
                    String_Put_Date(s, ref PtoP_R_Repeat[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString() + ".PtoP_R_ChkSCurve");
                    String_Put_Date(s, ref PtoP_R_ChkSCurve[j]);
                    if (j % 4 == 3) i++;
                }
                i = 0;
                // This loop needs PtoP_A_Para to hold at least 8 × 64 = 512 elements. The last
                // axis, j = 63, writes indices 504 to 511, and a shorter array would throw into
                // the catch below.
                for (int j = 0; j < 64; j++)
                {
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_Position1");
                    // PtoP_A_Para is flat with eight values per axis, in the order Position1,
                    // Position2, StartVel, MaxVel, Tacc, Tdec, SVacc, SVdec. Axis j = 2 uses
                    // indices 16 to 23.
                    String_Put_Date(s, ref PtoP_A_Para[(8 * j)]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_Position2");
                    String_Put_Date(s, ref PtoP_A_Para[(8 * j) + 1]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_StartVel");
                    String_Put_Date(s, ref PtoP_A_Para[(8 * j) + 2]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_MaxVel");
                    String_Put_Date(s, ref PtoP_A_Para[(8 * j) + 3]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_Tacc");
                    String_Put_Date(s, ref PtoP_A_Para[(8 * j) + 4]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_Tdec");
                    String_Put_Date(s, ref PtoP_A_Para[(8 * j) + 5]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_SVacc");
                    String_Put_Date(s, ref PtoP_A_Para[(8 * j) + 6]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_A_SVdec");
                    String_Put_Date(s, ref PtoP_A_Para[(8 * j) + 7]);
                    if (j % 4 == 3) i++;
                }
                i = 0;

                // For PtoP_R_Para the last axis, j = 63, writes indices 441 to 447, so the array
                // must hold at least 448 elements.
                for (int j = 0; j < 64; j++)
                {
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_Dist");
                    // PtoP_R_Para is flat with seven values per axis. Axis j = 2 uses indices 14
                    // to 20.
                    String_Put_Date(s, ref PtoP_R_Para[(7 * j)]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_StartVel");
                    String_Put_Date(s, ref PtoP_R_Para[(7 * j) + 1]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_MaxVel");
                    String_Put_Date(s, ref PtoP_R_Para[(7 * j) + 2]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_Tacc");
                    String_Put_Date(s, ref PtoP_R_Para[(7 * j) + 3]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_Tdec");
                    String_Put_Date(s, ref PtoP_R_Para[(7 * j) + 4]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_SVacc");
                    String_Put_Date(s, ref PtoP_R_Para[(7 * j) + 5]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "AxisNo" + (j % 4).ToString("0.") + ".PtoP_R_SVdec");
                    String_Put_Date(s, ref PtoP_R_Para[(7 * j) + 6]);
                    if (j % 4 == 3) i++;
                }
                i = 0;
                // Card-level settings here are bounded by switch_MAXIMUM_CARD, while the helical
                // block of the binary 770 layout uses MAXIMUM_CARD.
                for (int j = 0; j < switch_MAXIMUM_CARD; j++)
                {
                    // This loop reads the card-wide MotionNAVI keys from CARD0 to
                    // CARD(switch_MAXIMUM_CARD - 1). j and i are equal on every pass because both
                    // start at 0 and grow by one.
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_FirstAxis");
                    String_Put_Date(s, ref Circular_FirstAxis[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_SecondAxis");
                    String_Put_Date(s, ref Circular_SecondAxis[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_FirstAxis_Center");
                    String_Put_Date(s, ref Circular_FirstAxis_Center[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_FirstAxis_End");
                    String_Put_Date(s, ref Circular_FirstAxis_End[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_SecondAxis_Center");
                    String_Put_Date(s, ref Circular_SecondAxis_Center[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_SecondAxis_End");
                    String_Put_Date(s, ref Circular_SecondAxis_End[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_Direction");
                    String_Put_Date(s, ref Circular_Direction[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Circular_Vel");
                    String_Put_Date(s, ref Circular_Vel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_ChkSCurve");
                    String_Put_Date(s, ref Linear_A_ChkSCurve[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_Repeat");
                    String_Put_Date(s, ref Linear_A_Repeat[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_StartVel");
                    String_Put_Date(s, ref Linear_A_StartVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_MaxVel");
                    String_Put_Date(s, ref Linear_A_MaxVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_Tacc");
                    String_Put_Date(s, ref Linear_A_Tacc[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_Tdec");
                    String_Put_Date(s, ref Linear_A_Tdec[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_SVacc");
                    String_Put_Date(s, ref Linear_A_SVacc[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_A_SVdec");
                    String_Put_Date(s, ref Linear_A_SVdec[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_ChkSCurve");
                    String_Put_Date(s, ref Linear_R_ChkSCurve[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_Repeat");
                    String_Put_Date(s, ref Linear_R_Repeat[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_StartVel");
                    String_Put_Date(s, ref Linear_R_StartVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_MaxVel");
                    String_Put_Date(s, ref Linear_R_MaxVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_Tacc");
                    String_Put_Date(s, ref Linear_R_Tacc[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_Tdec");
                    String_Put_Date(s, ref Linear_R_Tdec[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_SVacc");
                    String_Put_Date(s, ref Linear_R_SVacc[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Linear_R_SVdec");
                    String_Put_Date(s, ref Linear_R_SVdec[j]);
                    // Hw_pulseriptmode is the last card value read here. Unlike the old INI
                    // branch, the MPG, jog and step acceleration times are not read, so they keep
                    // their current values.
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Hw_pulseriptmode");
                    String_Put_Date(s, ref Hw_pulseriptmode[j]);
                    i++;
                }
                i = 0;
                // The helical and m314 compare settings are read per card, with the same
                // switch_MAXIMUM_CARD bound as the loop above.
                for (int j = 0; j < switch_MAXIMUM_CARD; j++)
                {
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_FirstAxis_Center");
                    String_Put_Date(s, ref Helical_FirstAxis_Center[j]);
                    // This format reads Helical_Depth and Helical_Pitch into the m314_ arrays and
                    // reads neither Helical_FirstAxis_End nor Helical_SecondAxis_End. Those two
                    // arrays keep their previous values.
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_Depth");
                    String_Put_Date(s, ref m314_Helical_Depth[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_SecondAxis_Center");
                    String_Put_Date(s, ref Helical_SecondAxis_Center[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_Pitch");
                    String_Put_Date(s, ref m314_Helical_Pitch[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_ThirdAxis_End");
                    String_Put_Date(s, ref Helical_ThirdAxis_End[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_Direction");
                    String_Put_Date(s, ref Helical_Direction[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_StartVel");
                    String_Put_Date(s, ref Helical_StartVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_MaxVel");
                    String_Put_Date(s, ref Helical_MaxVel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_Tacc");
                    String_Put_Date(s, ref Helical_Tacc[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.Helical_Tdec");
                    String_Put_Date(s, ref Helical_Tdec[j]);
                    // The compare channel, source, output select, pulse width, start, end and
                    // interval are held once per card here, not per axis.
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.m314_Compare_channel");
                    String_Put_Date(s, ref m314_Compare_channel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.m314_Compare_source");
                    String_Put_Date(s, ref m314_Compare_source[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.m314_Compare_outsel");
                    String_Put_Date(s, ref m314_Compare_outsel[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.m314_Compare_pulsewidth");
                    String_Put_Date(s, ref m314_Compare_pulsewidth[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.m314_Compare_start");
                    String_Put_Date(s, ref m314_Compare_start[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.m314_Compare_end");
                    String_Put_Date(s, ref m314_Compare_end[j]);
                    s = settings.IniReadValue("CARD" + i.ToString(), "MotionNAVI.m314_Compare_interval");
                    String_Put_Date(s, ref m314_Compare_interval[j]);
                    i++;
                }
                i = 0;
            }
            catch
            {
                // The exception object is discarded, so nothing shows which read or index failed.
                // Update_M114_Config still runs afterwards on the partly loaded values.
                MessageBox.Show("Some config didn't load.You may load old version.");
            }
            #endregion
        }

        // The layout read below depends on hardwaresel at the time of the call, not on anything
        // stored in the file. A file saved under another hardwaresel setting is read with the
        // wrong layout.
        if (check_name == ".cfg")
        {
            #region new load config of .cfg
            // The stream is opened outside the try. A missing or locked file throws to the caller
            // instead of showing the message below.
            FileStream fp = new FileStream(strFileName, FileMode.Open);
            // The reader is not closed on its own; fp.Close at the end releases the file. The
            // fp.Length tests below refer to the same stream this reader is moving through.
            BinaryReader data = new BinaryReader(fp);

            // Only the reads inside this try are covered. A failure in the FileStream constructor
            // above leaves the method before Update_M114_Config is reached.
            try
            {
                // The binary file carries no header or field names. The values are read back in a
                // fixed order chosen by hardwaresel, so every read here must match the writer's
                // order and field sizes exactly, or every later value shifts.
                if (hardwaresel == 1 || hardwaresel == 2)//n7042c
                {
                    // 48 axes of signal, pulse and limit settings, in the same field order the
                    // writer uses.
                    for (int j = 0; j < 48; j++)
                    {
                        // Each call takes the next value from the stream and stores it through the
                        // ref argument, so the order of calls is the file layout. hardwaresel
                        // values 1 and 2 share this 48-axis layout. For any value other than 1, 2
                        // or 3, nothing is read, no message appears, and the file is only closed.
                        BinaryReader_file_to_data(data, ref alm_logic[j]);
                        BinaryReader_file_to_data(data, ref alm_mode[j]);
                        BinaryReader_file_to_data(data, ref inp_logic[j]);
                        BinaryReader_file_to_data(data, ref inp_enable[j]);
                        BinaryReader_file_to_data(data, ref SVON_logic[j]);
                        BinaryReader_file_to_data(data, ref el_mode[j]);
                        BinaryReader_file_to_data(data, ref ell_logic[j]);
                        BinaryReader_file_to_data(data, ref org_logic[j]);
                        BinaryReader_file_to_data(data, ref ez_logic[j]);
                        BinaryReader_file_to_data(data, ref ez_count[j]);
                        BinaryReader_file_to_data(data, ref home_move_mode[j]);
                        BinaryReader_file_to_data(data, ref ERC_output[j]);
                        BinaryReader_file_to_data(data, ref ltc_logic[j]);
                        BinaryReader_file_to_data(data, ref erc_logic[j]);
                        BinaryReader_file_to_data(data, ref ERC_time[j]);
                        BinaryReader_file_to_data(data, ref sd_logic[j]);
                        BinaryReader_file_to_data(data, ref sd_enable[j]);
                        BinaryReader_file_to_data(data, ref sd_mode[j]);
                        BinaryReader_file_to_data(data, ref sd_latch[j]);
                        BinaryReader_file_to_data(data, ref Pulse_output_mode[j]);
                        BinaryReader_file_to_data(data, ref Pulse_input_source[j]);
                        BinaryReader_file_to_data(data, ref Pulse_input_mode[j]);
                        BinaryReader_file_to_data(data, ref Pulse_input_logic[j]);
                        BinaryReader_file_to_data(data, ref move_ratio[j]);
                        BinaryReader_file_to_data(data, ref INT_enable[j]);
                        BinaryReader_file_to_data(data, ref int_factor[j]);
                        // The four fields after the soft limits, Hw_Speed to step_dist, are the
                        // ones the 770 layout skips. In this layout they are loaded into their
                        // arrays.
                        BinaryReader_file_to_data(data, ref Soft_Limit_enable[j]);
                        BinaryReader_file_to_data(data, ref Soft_Limit_mode[j]);
                        BinaryReader_file_to_data(data, ref Soft_Limit_value_P[j]);
                        BinaryReader_file_to_data(data, ref Soft_Limit_value_N[j]);
                        BinaryReader_file_to_data(data, ref Hw_Speed[j]);
                        BinaryReader_file_to_data(data, ref Jog_Speed[j]);
                        BinaryReader_file_to_data(data, ref Step_Speed[j]);
                        BinaryReader_file_to_data(data, ref step_dist[j]);
                    }
                    // The card-level block comes between the two per-axis blocks, so this loop
                    // cannot be moved or merged with them.
                    for (int j = 0; j < MAXIMUM_CARD; j++)
                    {
                        // Each card record holds 31 fields: eight circular, eight absolute linear,
                        // eight relative linear, Hw_pulseriptmode, then MPG, jog and step times in
                        // pairs. The records run from index 0 to MAXIMUM_CARD - 1.
                        BinaryReader_file_to_data(data, ref Circular_FirstAxis[j]);
                        BinaryReader_file_to_data(data, ref Circular_SecondAxis[j]);
                        BinaryReader_file_to_data(data, ref Circular_FirstAxis_Center[j]);
                        BinaryReader_file_to_data(data, ref Circular_FirstAxis_End[j]);
                        BinaryReader_file_to_data(data, ref Circular_SecondAxis_Center[j]);
                        BinaryReader_file_to_data(data, ref Circular_SecondAxis_End[j]);
                        BinaryReader_file_to_data(data, ref Circular_Direction[j]);
                        BinaryReader_file_to_data(data, ref Circular_Vel[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_ChkSCurve[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Repeat[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_StartVel[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_MaxVel[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Tacc[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Tdec[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_SVacc[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_SVdec[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_ChkSCurve[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_Repeat[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_StartVel[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_MaxVel[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_Tacc[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_Tdec[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_SVacc[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_SVdec[j]);
                        BinaryReader_file_to_data(data, ref Hw_pulseriptmode[j]);
                        // The MPG, jog and step acceleration and deceleration times are stored per
                        // card here, as in the old INI branch.
                        BinaryReader_file_to_data(data, ref Mpg_TAcc[j]);
                        BinaryReader_file_to_data(data, ref Mpg_TDec[j]);
                        BinaryReader_file_to_data(data, ref Jog_TAcc[j]);
                        BinaryReader_file_to_data(data, ref Jog_TDec[j]);
                        BinaryReader_file_to_data(data, ref Step_TAcc[j]);
                        BinaryReader_file_to_data(data, ref Step_TDec[j]);
                    }
                    for (int j = 0; j < 48; j++)
                    {
                        // This second per-axis block has 19 fields for homing, continuous, linear
                        // and repeat settings, again for 48 axes.
                        BinaryReader_file_to_data(data, ref HomeMove_StartVel[j]);
                        BinaryReader_file_to_data(data, ref HomeMove_MaxVel[j]);
                        BinaryReader_file_to_data(data, ref HomeMove_Tacc[j]);
                        BinaryReader_file_to_data(data, ref Continuous_StartVel[j]);
                        BinaryReader_file_to_data(data, ref Continuous_MaxVel[j]);
                        BinaryReader_file_to_data(data, ref Continuous_Tacc[j]);
                        BinaryReader_file_to_data(data, ref Continuous_SVacc[j]);
                        BinaryReader_file_to_data(data, ref Continuous_SpeedRange[j]);
                        BinaryReader_file_to_data(data, ref Continuous_ChkSCurve[j]);
                        BinaryReader_file_to_data(data, ref Continuous_ChkFixSpeed[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Position1[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Position2[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_ChkSelect[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_Distance[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_ChkSelect[j]);
                        BinaryReader_file_to_data(data, ref PtoP_A_Repeat[j]);
                        BinaryReader_file_to_data(data, ref PtoP_A_ChkSCurve[j]);
                        BinaryReader_file_to_data(data, ref PtoP_R_Repeat[j]);
                        BinaryReader_file_to_data(data, ref PtoP_R_ChkSCurve[j]);
                    }
                    // 384 = 8 values × 48 axes, in the same layout as the PtoP_A_Para index
                    // scheme.
                    for (int j = 0; j < 384; j++)
                    {
                        // These reads fill only indices 0 to 383. If PtoP_A_Para is longer, the
                        // slots after 383 keep their previous values; the same applies to
                        // PtoP_R_Para after index 335.
                        BinaryReader_file_to_data(data, ref PtoP_A_Para[j]);
                    }
                    // 336 = 7 values × 48 axes.
                    for (int j = 0; j < 336; j++)
                    {
                        BinaryReader_file_to_data(data, ref PtoP_R_Para[j]);
                    }
                    // The total file length picks which tail layout follows. For any other length,
                    // the helical, compare and latch values stay unchanged and a message is shown.
                    if (fp.Length == 21504)
                    {
                        // In this tail each card stores its helical values and then three
                        // discarded values. After that come the compare block and the latch block,
                        // each per axis.
                        for (int j = 0; j < MAXIMUM_CARD; j++)
                        {
                            BinaryReader_file_to_data(data, ref Helical_FirstAxis_Center[j]);
                            BinaryReader_file_to_data(data, ref Helical_FirstAxis_End[j]);
                            BinaryReader_file_to_data(data, ref Helical_SecondAxis_Center[j]);
                            BinaryReader_file_to_data(data, ref Helical_SecondAxis_End[j]);
                            BinaryReader_file_to_data(data, ref Helical_ThirdAxis_End[j]);
                            BinaryReader_file_to_data(data, ref Helical_Direction[j]);
                            BinaryReader_file_to_data(data, ref Helical_StartVel[j]);
                            BinaryReader_file_to_data(data, ref Helical_MaxVel[j]);
                            BinaryReader_file_to_data(data, ref Helical_Tacc[j]);
                            BinaryReader_file_to_data(data, ref Helical_Tdec[j]);
                            // Three values per card are read and discarded to keep later fields
                            // aligned.
                            BinaryReader_file_to_data(data, ref ushort_NULL);
                            BinaryReader_file_to_data(data, ref ushort_NULL);
                            BinaryReader_file_to_data(data, ref ushort_NULL);
                        }
                        // This block holds 14 compare and latch-input fields per axis, for 48
                        // axes.
                        for (int j = 0; j < 48; j++)
                        {
                            //M114
                            BinaryReader_file_to_data(data, ref Latch_InputNo[j]);
                            BinaryReader_file_to_data(data, ref Compare_trigger_or_Auto[j]);
                            BinaryReader_file_to_data(data, ref Compare_tigger_Src[j]);
                            BinaryReader_file_to_data(data, ref Compare_tigger_Method[j]);
                            BinaryReader_file_to_data(data, ref Compare_tigger_Data[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_CountNo[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_ComparatorNo[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_Dir[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_CntMode[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_CntDir[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_TriggerNumber[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_StrPos[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_PuleWidth[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_Interval[j]);
                        }
                        for (int j = 0; j < 48; j++)
                        {
                            // Here the latch counter settings are read per axis. Each axis gets
                            // its own value, so no spreading step is needed, unlike the 21024
                            // tail.
                            BinaryReader_file_to_data(data, ref Latch_AxisCounterNo[j]);
                            BinaryReader_file_to_data(data, ref Latch_CntMode[j]);
                            BinaryReader_file_to_data(data, ref Latch_CntDir[j]);
                        }
                    }
                    else if (fp.Length == 21024)//1.08g
                    {
                        // In this tail the three latch values are stored per card inside the
                        // helical record, not per axis at the end.
                        for (int j = 0; j < MAXIMUM_CARD; j++)
                        {
                            BinaryReader_file_to_data(data, ref Helical_FirstAxis_Center[j]);
                            BinaryReader_file_to_data(data, ref Helical_FirstAxis_End[j]);
                            BinaryReader_file_to_data(data, ref Helical_SecondAxis_Center[j]);
                            BinaryReader_file_to_data(data, ref Helical_SecondAxis_End[j]);
                            BinaryReader_file_to_data(data, ref Helical_ThirdAxis_End[j]);
                            BinaryReader_file_to_data(data, ref Helical_Direction[j]);
                            BinaryReader_file_to_data(data, ref Helical_StartVel[j]);
                            BinaryReader_file_to_data(data, ref Helical_MaxVel[j]);
                            BinaryReader_file_to_data(data, ref Helical_Tacc[j]);
                            BinaryReader_file_to_data(data, ref Helical_Tdec[j]);
                            //M114
                            BinaryReader_file_to_data(data, ref Latch_AxisCounterNo[j]);
                            BinaryReader_file_to_data(data, ref Latch_CntMode[j]);
                            BinaryReader_file_to_data(data, ref Latch_CntDir[j]);
                        }
                        for (int j = 0; j < 48; j++)
                        {
                            // These are the same 14 compare fields, in the same order as the 21504
                            // tail, except that two of them pass through temporaries.
                            BinaryReader_file_to_data(data, ref Latch_InputNo[j]);
                            BinaryReader_file_to_data(data, ref Compare_trigger_or_Auto[j]);
                            BinaryReader_file_to_data(data, ref Compare_tigger_Src[j]);
                            BinaryReader_file_to_data(data, ref Compare_tigger_Method[j]);
                            BinaryReader_file_to_data(data, ref Compare_tigger_Data[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_CountNo[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_ComparatorNo[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_Dir[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_CntMode[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_CntDir[j]);
                            // These two values are read into temporaries first and then copied.
                            BinaryReader_file_to_data(data, ref tmpCompare_auto_TriggerNumber[j]);
                            BinaryReader_file_to_data(data, ref tmpCompare_auto_StrPos[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_PuleWidth[j]);
                            BinaryReader_file_to_data(data, ref Compare_auto_Interval[j]);
                            Compare_auto_TriggerNumber[j] = tmpCompare_auto_TriggerNumber[j];
                            Compare_auto_StrPos[j] = tmpCompare_auto_StrPos[j];
                        }
                        //M114
                        for (int j = 47; j >= 0; j--)
                        {
                            // The latch values read above occupy only the first MAXIMUM_CARD
                            // slots. Each axis takes the slot of its own card, j / AxisNumber.
                            // The loop runs downwards so each card slot is read before it is
                            // overwritten.
                            Latch_AxisCounterNo[j] = Latch_AxisCounterNo[j / AxisNumber];
                            Latch_CntMode[j] = Latch_CntMode[j / AxisNumber];
                            Latch_CntDir[j] = Latch_CntDir[j / AxisNumber];
                        }
                    }
                    else
                    {
                        // This message is shown from inside the try, so nothing is thrown and
                        // fp.Close still runs. The blocks read before the length test keep their
                        // newly loaded values.
                        MessageBox.Show("Loading error! Your data(.cfg) may loss something.");
                    }
                }//end of if (hardwaresel == 1 || hardwaresel == 2)
                else if (hardwaresel == 3)//770
                {
                    // The 770 layout holds 64 axes, and its first block matches the first 30
                    // fields of the 48-axis layout.
                    for (int j = 0; j < 64; j++)
                    {
                        BinaryReader_file_to_data(data, ref alm_logic[j]);
                        BinaryReader_file_to_data(data, ref alm_mode[j]);
                        BinaryReader_file_to_data(data, ref inp_logic[j]);
                        BinaryReader_file_to_data(data, ref inp_enable[j]);
                        BinaryReader_file_to_data(data, ref SVON_logic[j]);
                        BinaryReader_file_to_data(data, ref el_mode[j]);
                        BinaryReader_file_to_data(data, ref ell_logic[j]);
                        BinaryReader_file_to_data(data, ref org_logic[j]);
                        BinaryReader_file_to_data(data, ref ez_logic[j]);
                        BinaryReader_file_to_data(data, ref ez_count[j]);
                        BinaryReader_file_to_data(data, ref home_move_mode[j]);
                        BinaryReader_file_to_data(data, ref ERC_output[j]);
                        BinaryReader_file_to_data(data, ref ltc_logic[j]);
                        BinaryReader_file_to_data(data, ref erc_logic[j]);
                        BinaryReader_file_to_data(data, ref ERC_time[j]);
                        BinaryReader_file_to_data(data, ref sd_logic[j]);
                        BinaryReader_file_to_data(data, ref sd_enable[j]);
                        BinaryReader_file_to_data(data, ref sd_mode[j]);
                        BinaryReader_file_to_data(data, ref sd_latch[j]);
                        BinaryReader_file_to_data(data, ref Pulse_output_mode[j]);
                        BinaryReader_file_to_data(data, ref Pulse_input_source[j]);
                        BinaryReader_file_to_data(data, ref Pulse_input_mode[j]);
                        BinaryReader_file_to_data(data, ref Pulse_input_logic[j]);
                        BinaryReader_file_to_data(data, ref move_ratio[j]);
                        BinaryReader_file_to_data(data, ref INT_enable[j]);
                        BinaryReader_file_to_data(data, ref int_factor[j]);
                        BinaryReader_file_to_data(data, ref Soft_Limit_enable[j]);
                        BinaryReader_file_to_data(data, ref Soft_Limit_mode[j]);
                        BinaryReader_file_to_data(data, ref Soft_Limit_value_P[j]);
                        BinaryReader_file_to_data(data, ref Soft_Limit_value_N[j]);
                        // Four double-sized fields per axis are skipped here. Hw_Speed, Jog_Speed,
                        // Step_Speed and step_dist are therefore not loaded for this model.
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                    }
                    // The m314_ per-axis block follows the first per-axis block and must keep this
                    // order.
                    for (int j = 0; j < 64; j++)
                    {
                        // The m314 per-axis fields are stored here in a different order from the
                        // .314ini branch, which reads them by key. In the binary file only this
                        // order counts.
                        BinaryReader_file_to_data(data, ref m314_ltc_src[j]);
                        BinaryReader_file_to_data(data, ref m314_HomeMove_Offset_pos[j]);
                        BinaryReader_file_to_data(data, ref m314_HomeMove_Dir[j]);
                        BinaryReader_file_to_data(data, ref m314_Pulse_output_width[j]);
                        BinaryReader_file_to_data(data, ref m314_PlsOutFastMode[j]);
                        BinaryReader_file_to_data(data, ref m314_gear_numerator[j]);
                        BinaryReader_file_to_data(data, ref m314_gear_denominator[j]);
                        BinaryReader_file_to_data(data, ref m314_ChkHomeReset[j]);
                        BinaryReader_file_to_data(data, ref m314_ChkHomefast[j]);
                    }
                    for (int j = 0; j < switch_MAXIMUM_CARD; j++)
                    {
                        // The first 31 fields of each card record match the 48-axis card record
                        // field for field. The m314 compare values and the discarded tail follow
                        // them.
                        BinaryReader_file_to_data(data, ref Circular_FirstAxis[j]);
                        BinaryReader_file_to_data(data, ref Circular_SecondAxis[j]);
                        BinaryReader_file_to_data(data, ref Circular_FirstAxis_Center[j]);
                        BinaryReader_file_to_data(data, ref Circular_FirstAxis_End[j]);
                        BinaryReader_file_to_data(data, ref Circular_SecondAxis_Center[j]);
                        BinaryReader_file_to_data(data, ref Circular_SecondAxis_End[j]);
                        BinaryReader_file_to_data(data, ref Circular_Direction[j]);
                        BinaryReader_file_to_data(data, ref Circular_Vel[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_ChkSCurve[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Repeat[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_StartVel[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_MaxVel[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Tacc[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Tdec[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_SVacc[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_SVdec[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_ChkSCurve[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_Repeat[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_StartVel[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_MaxVel[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_Tacc[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_Tdec[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_SVacc[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_SVdec[j]);
                        BinaryReader_file_to_data(data, ref Hw_pulseriptmode[j]);
                        BinaryReader_file_to_data(data, ref Mpg_TAcc[j]);
                        BinaryReader_file_to_data(data, ref Mpg_TDec[j]);
                        BinaryReader_file_to_data(data, ref Jog_TAcc[j]);
                        BinaryReader_file_to_data(data, ref Jog_TDec[j]);
                        BinaryReader_file_to_data(data, ref Step_TAcc[j]);
                        BinaryReader_file_to_data(data, ref Step_TDec[j]);
                        // Channel, source, output select and pulse width are read back to back.
                        // Start, end and interval each come after one discarded ushort-sized
                        // value.
                        BinaryReader_file_to_data(data, ref m314_Compare_channel[j]);
                        BinaryReader_file_to_data(data, ref m314_Compare_source[j]);
                        BinaryReader_file_to_data(data, ref m314_Compare_outsel[j]);
                        BinaryReader_file_to_data(data, ref m314_Compare_pulsewidth[j]);
                        // Values read into ushort_NULL, int_NULL and double_NULL are discarded.
                        // Their only purpose is to advance the reader past fields of that size so
                        // later fields stay aligned.
                        BinaryReader_file_to_data(data, ref ushort_NULL);
                        BinaryReader_file_to_data(data, ref m314_Compare_start[j]);
                        BinaryReader_file_to_data(data, ref ushort_NULL);
                        BinaryReader_file_to_data(data, ref m314_Compare_end[j]);
                        BinaryReader_file_to_data(data, ref ushort_NULL);
                        BinaryReader_file_to_data(data, ref m314_Compare_interval[j]);
                        // A fixed run of discarded fields completes each card record. Its count
                        // and sizes must stay exactly as written, or every following block shifts.
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        // The discarded run is 31 reads in all, 20 into int_NULL and 11 into
                        // double_NULL, in exactly this int and double pattern.
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref double_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                        BinaryReader_file_to_data(data, ref int_NULL);
                    }
                    for (int j = 0; j < 64; j++)
                    {
                        // This second 64-axis block has the same 19 fields in the same order as
                        // the 48-axis layout's second per-axis block.
                        BinaryReader_file_to_data(data, ref HomeMove_StartVel[j]);
                        BinaryReader_file_to_data(data, ref HomeMove_MaxVel[j]);
                        BinaryReader_file_to_data(data, ref HomeMove_Tacc[j]);
                        BinaryReader_file_to_data(data, ref Continuous_StartVel[j]);
                        BinaryReader_file_to_data(data, ref Continuous_MaxVel[j]);
                        BinaryReader_file_to_data(data, ref Continuous_Tacc[j]);
                        BinaryReader_file_to_data(data, ref Continuous_SVacc[j]);
                        BinaryReader_file_to_data(data, ref Continuous_SpeedRange[j]);
                        BinaryReader_file_to_data(data, ref Continuous_ChkSCurve[j]);
                        BinaryReader_file_to_data(data, ref Continuous_ChkFixSpeed[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Position1[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_Position2[j]);
                        BinaryReader_file_to_data(data, ref Linear_A_ChkSelect[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_Distance[j]);
                        BinaryReader_file_to_data(data, ref Linear_R_ChkSelect[j]);
                        BinaryReader_file_to_data(data, ref PtoP_A_Repeat[j]);
                        BinaryReader_file_to_data(data, ref PtoP_A_ChkSCurve[j]);
                        BinaryReader_file_to_data(data, ref PtoP_R_Repeat[j]);
                        BinaryReader_file_to_data(data, ref PtoP_R_ChkSCurve[j]);
                    }
                    // 512 = 8 values × 64 axes.
                    for (int j = 0; j < 512; j++)
                    {
                        BinaryReader_file_to_data(data, ref PtoP_A_Para[j]);
                    }
                    // 448 = 7 values × 64 axes.
                    for (int j = 0; j < 448; j++)
                    {
                        BinaryReader_file_to_data(data, ref PtoP_R_Para[j]);
                    }
                    // In this layout Depth and Pitch sit where the other layout stores the first
                    // and second axis end points.
                    for (int j = 0; j < MAXIMUM_CARD; j++)
                    {
                        // The helical block is the last one read, and this layout has no length
                        // check. Extra bytes after it are ignored without a message, and a short
                        // file ends in the catch below.
                        BinaryReader_file_to_data(data, ref Helical_FirstAxis_Center[j]);
                        BinaryReader_file_to_data(data, ref m314_Helical_Depth[j]);
                        BinaryReader_file_to_data(data, ref Helical_SecondAxis_Center[j]);
                        BinaryReader_file_to_data(data, ref m314_Helical_Pitch[j]);
                        BinaryReader_file_to_data(data, ref Helical_ThirdAxis_End[j]);
                        BinaryReader_file_to_data(data, ref Helical_Direction[j]);
                        BinaryReader_file_to_data(data, ref Helical_StartVel[j]);
                        BinaryReader_file_to_data(data, ref Helical_MaxVel[j]);
                        BinaryReader_file_to_data(data, ref Helical_Tacc[j]);
                        BinaryReader_file_to_data(data, ref Helical_Tdec[j]);
                    }
                }
            }
            catch
            {
                // Running out of data ends the load here. Fields already read keep their new
                // values and the rest keep their previous ones.
                MessageBox.Show("Loading error! Your data(.cfg) may loss something.");
            }

            // The catch does not rethrow, so this close is reached after both success and a read
            // failure inside the try.
            fp.Close();
            #endregion
        }

        // This runs after every call, including files whose extension matched no branch.
        Update_M114_Config();
    }
}
