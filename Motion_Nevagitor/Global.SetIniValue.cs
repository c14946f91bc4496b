/*
 * Loads one named setting at a time from a configuration file into the static per-slot tables of
 * the shared Global class. A caller passes the key, the slot index i, the raw text and a report
 * writer. Text that is present goes to String_Put_Date, which writes into the chosen table element
 * by reference. Empty text instead stores a built-in default. For fType 0 or 1 it also adds a
 * report line, and each of the two report sections opens with a banner guarded by a static flag.
 * Those two flags, gbLoadErrorFlag and gbLoadErrorNAVIFlag, keep their values between calls, and
 * hardwaresel selects the banner wording. They are the state this method shares with the rest of
 * the program.
 */
using System.Windows.Forms;
using System.Management;
using Microsoft.VisualBasic;
using System.IO;

public partial class Global
{
    /// <summary>
    /// Applies one configuration entry to slot i of the matching parameter table. A non-empty Value
    /// is parsed and stored. An empty Value stores that entry's default instead, and appends a note
    /// to sw so the user can see which value was defaulted. sw is touched only on the empty-Value
    /// path with fType 0 or 1, so it must be non-null only there. For any other fType, an empty
    /// Value changes nothing and writes nothing.
    /// </summary>
    public static void Set_INIValue(string ItemName, int i, string Value, StreamWriter sw, short fType = 0)
    {
        //6020 mode
        if (Value != "")
        {
            // Only the exact ItemName strings below are recognised, and matching is
            // case-sensitive. An unknown name falls through with no effect and no message. Keys
            // and target arrays do not always share a spelling, so the case label, not the array
            // name, is the file key.
            switch (ItemName)
            {
                // The parse switch and the two default switches below use the same key strings. A
                // key added here but not below is parsed when present and left untouched when
                // empty. A key added only below is defaulted when empty and ignored when present.
                case "alm_logic":
                    // Whatever String_Put_Date produces is written through ref straight into
                    // alm_logic[i]. The slot must exist, or the array access throws before any
                    // parsing takes effect.
                    String_Put_Date(Value, ref alm_logic[i]);
                    // Every case ends in break because C# does not let control fall into the next
                    // label. After the break, control leaves the switch and reaches the return
                    // that follows it.
                    break;

                case "alm_mode":
                    // alm_mode is one of the axis keys that only the fType 0 section defaults. An
                    // empty alm_mode passed with fType 1 leaves alm_mode[i] as it was and writes
                    // no entry line for it.
                    String_Put_Date(Value, ref alm_mode[i]);
                    break;

                case "inp_logic":
                    // inp_logic and inp_enable are separate keys with separate arrays. If one is
                    // present and the other empty in the same file, the same slot ends up with one
                    // parsed value and one defaulted value.
                    String_Put_Date(Value, ref inp_logic[i]);
                    break;

                case "inp_enable":
                    // The key is the lower-case inp_enable, while INT_enable further down starts
                    // with capitals. The case-sensitive switch keeps them apart, so a file
                    // spelling such as int_enable matches neither case.
                    String_Put_Date(Value, ref inp_enable[i]);
                    break;

                case "SVON_logic":
                    // SVON_logic is matched in upper case exactly as written. A file key such as
                    // svon_logic would fall through both this switch and the default switch and
                    // leave SVON_logic[i] unchanged.
                    String_Put_Date(Value, ref SVON_logic[i]);
                    break;

                case "el_logic":
                    // The key "el_logic" fills el_mode. The default branch uses the same pairing,
                    // so renaming either side must be done in both places.
                    String_Put_Date(Value, ref el_mode[i]);
                    break;

                case "ell_mode":
                    // The key "ell_mode" fills ell_logic. The default branch keeps the same
                    // pairing.
                    String_Put_Date(Value, ref ell_logic[i]);
                    break;

                case "org_logic":
                    // Each call handles exactly one key. The order of the arrays being filled, and
                    // of lines in the report, therefore follows the order in which the caller
                    // passes keys, not the order of these cases.
                    String_Put_Date(Value, ref org_logic[i]);
                    break;

                case "ez_logic":
                    // ez_logic and ez_count share a prefix and differ only after the underscore.
                    // Both are matched as exact keys, and each has its own default constant in the
                    // fType 0 switch.
                    String_Put_Date(Value, ref ez_logic[i]);
                    break;

                case "ez_count":
                    // ez_count goes through the same reference call as the logic keys. The switch
                    // applies no per-key validation or range check, so the stored value is
                    // whatever String_Put_Date writes.
                    String_Put_Date(Value, ref ez_count[i]);
                    break;

                case "home_move_mode":
                    // home_move_mode is defaulted under fType 0. The similarly named
                    // HomeMove_StartVel, HomeMove_MaxVel and HomeMove_Tacc are defaulted only
                    // under fType 1. The two families differ in case and underscores, so neither
                    // can match the other.
                    String_Put_Date(Value, ref home_move_mode[i]);
                    break;

                case "ERC_output":
                    // ERC_output, erc_logic and ERC_time form one group that mixes upper and lower
                    // case. Each spelling must appear in the file exactly; erc_output or ERC_logic
                    // would match no case.
                    String_Put_Date(Value, ref ERC_output[i]);
                    break;

                case "ltc_logic":
                    // ltc_logic is separate from the Latch_ keys further down. The two use
                    // different spellings and are defaulted in different sections: ltc_logic under
                    // fType 0, the Latch_ keys under fType 1.
                    String_Put_Date(Value, ref ltc_logic[i]);
                    break;

                case "erc_logic":
                    String_Put_Date(Value, ref erc_logic[i]);
                    break;

                case "ERC_time":
                    // No unit conversion or range check is applied in this method, so ERC_time[i]
                    // holds exactly what String_Put_Date writes.
                    String_Put_Date(Value, ref ERC_time[i]);
                    break;

                case "sd_logic":
                    // Each of the four sd_ keys targets its own array, and all four are defaulted
                    // under fType 0. A file missing the whole group therefore produces four '*'
                    // report lines for each slot.
                    String_Put_Date(Value, ref sd_logic[i]);
                    break;

                case "sd_enable":
                    // The fallback constant for sd_enable is spelled SD_enable_Default. Only the
                    // case label has to match the file key, so the constant's casing has no effect
                    // on loading.
                    String_Put_Date(Value, ref sd_enable[i]);
                    break;

                case "sd_mode":
                    String_Put_Date(Value, ref sd_mode[i]);
                    break;

                case "sd_latch":
                    // sd_latch and the Latch_ keys are unrelated entries in this switch. Each case
                    // writes only the array it names.
                    String_Put_Date(Value, ref sd_latch[i]);
                    break;

                case "Pulse_output_mode":
                    // The four Pulse_ keys are per-axis values defaulted under fType 0. Their
                    // report lines split i into a card and an axis number, four axes per card.
                    String_Put_Date(Value, ref Pulse_output_mode[i]);
                    break;

                case "Pulse_input_source":
                    String_Put_Date(Value, ref Pulse_input_source[i]);
                    break;

                case "Pulse_input_mode":
                    String_Put_Date(Value, ref Pulse_input_mode[i]);
                    break;

                case "Pulse_input_logic":
                    String_Put_Date(Value, ref Pulse_input_logic[i]);
                    break;

                case "move_ratio":
                    // move_ratio is stored as supplied. This method does not compare it with zero
                    // or with any range, so later readers of move_ratio[i] see whatever
                    // String_Put_Date wrote.
                    String_Put_Date(Value, ref move_ratio[i]);
                    break;

                case "INT_enable":
                    // INT_enable and int_factor look related but are independent keys. An empty
                    // int_factor is defaulted even when INT_enable was present, and the other way
                    // round.
                    String_Put_Date(Value, ref INT_enable[i]);
                    break;

                case "int_factor":
                    String_Put_Date(Value, ref int_factor[i]);
                    break;

                case "Soft_Limit_enable":
                    // The four Soft_Limit_ keys are loaded independently. Nothing in this method
                    // checks Soft_Limit_value_P and Soft_Limit_value_N against each other or
                    // against Soft_Limit_enable.
                    String_Put_Date(Value, ref Soft_Limit_enable[i]);
                    break;

                case "Soft_Limit_mode":
                    String_Put_Date(Value, ref Soft_Limit_mode[i]);
                    break;

                case "Soft_Limit_value_P":
                    // Suppose a file has Soft_Limit_value_P present and Soft_Limit_value_N empty,
                    // and the empty one is passed with fType 0. Slot i then holds a parsed
                    // positive limit beside the default negative limit.
                    String_Put_Date(Value, ref Soft_Limit_value_P[i]);
                    break;

                case "Soft_Limit_value_N":
                    String_Put_Date(Value, ref Soft_Limit_value_N[i]);
                    break;

                case "Hw_Speed":
                    // Hw_Speed, Jog_Speed and the Spet_Speed key fill three speed tables defaulted
                    // under fType 0. The related time keys Jog_TAcc and Step_TAcc further down are
                    // defaulted only under fType 1.
                    String_Put_Date(Value, ref Hw_Speed[i]);
                    break;

                case "Jog_Speed":
                    String_Put_Date(Value, ref Jog_Speed[i]);
                    break;

                case "Spet_Speed":
                    // The file key is spelled "Spet_Speed" and is matched exactly. It fills
                    // Step_Speed, and the default branch uses the same key.
                    String_Put_Date(Value, ref Step_Speed[i]);
                    break;

                case "step_dist":
                    // step_dist is all lower case, while Step_Speed and Step_TAcc start with a
                    // capital, and each file key must follow its own casing.
                    String_Put_Date(Value, ref step_dist[i]);
                    break;

                //Nevigator Parameter
                case "Circular_FirstAxis":
                    // From here to the Step_TDec case, the keys are defaulted only under fType 1,
                    // where the report labels the slot as Card i. With fType 0, an empty value for
                    // any of them changes no table.
                    String_Put_Date(Value, ref Circular_FirstAxis[i]);
                    break;

                case "Circular_SecondAxis":
                    // Circular_FirstAxis and Circular_SecondAxis are stored independently. Nothing
                    // in this method checks that the two selected axes differ.
                    String_Put_Date(Value, ref Circular_SecondAxis[i]);
                    break;

                case "Circular_FirstAxis_Center":
                    // The centre and end values for the two circular axes are four separate keys.
                    // A circular definition can therefore end up partly parsed and partly
                    // defaulted when only some of the keys are present.
                    String_Put_Date(Value, ref Circular_FirstAxis_Center[i]);
                    break;

                case "Circular_FirstAxis_End":
                    String_Put_Date(Value, ref Circular_FirstAxis_End[i]);
                    break;

                case "Circular_SecondAxis_Center":
                    String_Put_Date(Value, ref Circular_SecondAxis_Center[i]);
                    break;

                case "Circular_SecondAxis_End":
                    String_Put_Date(Value, ref Circular_SecondAxis_End[i]);
                    break;

                case "Circular_Direction":
                    // Circular_Direction is stored as whatever String_Put_Date writes. This method
                    // gives no meaning to particular direction values.
                    String_Put_Date(Value, ref Circular_Direction[i]);
                    break;

                case "Circular_Vel":
                    // Circular_Vel is the only velocity key in the circular group. The helical
                    // group below has separate start velocity, maximum velocity, acceleration and
                    // deceleration keys instead.
                    String_Put_Date(Value, ref Circular_Vel[i]);
                    break;

                case "Helical_FirstAxis_Center":
                    // The helical group repeats the circular centre and end keys and adds
                    // Helical_ThirdAxis_End. This switch has no Helical_FirstAxis or
                    // Helical_SecondAxis selector key.
                    String_Put_Date(Value, ref Helical_FirstAxis_Center[i]);
                    break;

                case "Helical_FirstAxis_End":
                    String_Put_Date(Value, ref Helical_FirstAxis_End[i]);
                    break;

                case "Helical_SecondAxis_Center":
                    String_Put_Date(Value, ref Helical_SecondAxis_Center[i]);
                    break;

                case "Helical_SecondAxis_End":
                    String_Put_Date(Value, ref Helical_SecondAxis_End[i]);
                    break;

                case "Helical_ThirdAxis_End":
                    // Helical_ThirdAxis_End has no centre counterpart, so the file supplies only
                    // an end value for the third axis.
                    String_Put_Date(Value, ref Helical_ThirdAxis_End[i]);
                    break;

                case "Helical_Direction":
                    String_Put_Date(Value, ref Helical_Direction[i]);
                    break;

                case "Helical_StartVel":
                    String_Put_Date(Value, ref Helical_StartVel[i]);
                    break;

                case "Helical_MaxVel":
                    String_Put_Date(Value, ref Helical_MaxVel[i]);
                    break;

                case "Helical_Tacc":
                    // The helical, linear and PtoP groups spell these keys Tacc and Tdec, while
                    // the Mpg, Jog and Step groups use TAcc and TDec. A file key that uses the
                    // other casing matches nothing.
                    String_Put_Date(Value, ref Helical_Tacc[i]);
                    break;

                case "Helical_Tdec":
                    String_Put_Date(Value, ref Helical_Tdec[i]);
                    break;

                case "Linear_A_ChkSCurve":
                    // The Linear_A_ keys fall under two report labels. These eight, ChkSCurve to
                    // SVdec, are reported as Card i. Linear_A_Position1, Linear_A_Position2 and
                    // Linear_A_ChkSelect further down are reported as card i / 4 with an axis
                    // number.
                    String_Put_Date(Value, ref Linear_A_ChkSCurve[i]);
                    break;

                case "Linear_A_Repeat":
                    String_Put_Date(Value, ref Linear_A_Repeat[i]);
                    break;

                case "Linear_A_StartVel":
                    String_Put_Date(Value, ref Linear_A_StartVel[i]);
                    break;

                case "Linear_A_MaxVel":
                    String_Put_Date(Value, ref Linear_A_MaxVel[i]);
                    break;

                case "Linear_A_Tacc":
                    String_Put_Date(Value, ref Linear_A_Tacc[i]);
                    break;

                case "Linear_A_Tdec":
                    String_Put_Date(Value, ref Linear_A_Tdec[i]);
                    break;

                case "Linear_A_SVacc":
                    String_Put_Date(Value, ref Linear_A_SVacc[i]);
                    break;

                case "Linear_A_SVdec":
                    String_Put_Date(Value, ref Linear_A_SVdec[i]);
                    break;

                case "Linear_R_ChkSCurve":
                    // Linear_R_ matches the first eight Linear_A_ keys one for one but has its own
                    // arrays, so the two groups never share storage. Linear_R_Distance and
                    // Linear_R_ChkSelect below take the place of the two Linear_A_ positions and
                    // selector.
                    String_Put_Date(Value, ref Linear_R_ChkSCurve[i]);
                    break;

                case "Linear_R_Repeat":
                    String_Put_Date(Value, ref Linear_R_Repeat[i]);
                    break;

                case "Linear_R_StartVel":
                    // Linear_R_StartVel fills its own array even when the file holds the same
                    // number for Linear_A_StartVel; no value is copied between the absolute and
                    // relative groups here.
                    String_Put_Date(Value, ref Linear_R_StartVel[i]);
                    break;

                case "Linear_R_MaxVel":
                    String_Put_Date(Value, ref Linear_R_MaxVel[i]);
                    break;

                case "Linear_R_Tacc":
                    String_Put_Date(Value, ref Linear_R_Tacc[i]);
                    break;

                case "Linear_R_Tdec":
                    String_Put_Date(Value, ref Linear_R_Tdec[i]);
                    break;

                case "Linear_R_SVacc":
                    String_Put_Date(Value, ref Linear_R_SVacc[i]);
                    break;

                case "Linear_R_SVdec":
                    String_Put_Date(Value, ref Linear_R_SVdec[i]);
                    break;

                case "Mpg_TAcc":
                    // Mpg_TAcc and Mpg_TDec are the only Mpg_ keys this method reads. No Mpg speed
                    // key appears in either switch.
                    String_Put_Date(Value, ref Mpg_TAcc[i]);
                    break;

                case "Mpg_TDec":
                    String_Put_Date(Value, ref Mpg_TDec[i]);
                    break;

                case "Jog_TAcc":
                    // Jog_Speed above and Jog_TAcc here belong to different default sections. An
                    // empty Jog_Speed is defaulted only with fType 0 and an empty Jog_TAcc only
                    // with fType 1, so each must arrive with its own fType.
                    String_Put_Date(Value, ref Jog_TAcc[i]);
                    break;

                case "Jog_TDec":
                    String_Put_Date(Value, ref Jog_TDec[i]);
                    break;

                case "Step_TAcc":
                    String_Put_Date(Value, ref Step_TAcc[i]);
                    break;

                case "Step_TDec":
                    String_Put_Date(Value, ref Step_TDec[i]);
                    break;

                //1130 mode

                case "Hw_pulseriptmode":
                    // Hw_pulseriptmode is matched with this spelling here and in the fType 1
                    // default switch. It is the last key in that switch whose report label is Card
                    // i.
                    String_Put_Date(Value, ref Hw_pulseriptmode[i]);
                    break;

                case "Latch_AxisCounterNo":
                    // The three Latch_ counter keys and Latch_InputNo further down are per-slot
                    // arrays indexed by i. Their default lines use i / 4 as the card, so four
                    // consecutive slots report the same card number.
                    String_Put_Date(Value, ref Latch_AxisCounterNo[i]);
                    break;

                case "Latch_CntMode":
                    String_Put_Date(Value, ref Latch_CntMode[i]);
                    break;

                case "Latch_CntDir":
                    String_Put_Date(Value, ref Latch_CntDir[i]);
                    break;

                case "HomeMove_StartVel":
                    // HomeMove_StartVel, HomeMove_MaxVel and HomeMove_Tacc have no HomeMove_Tdec
                    // counterpart in either switch, so the file supplies only these three
                    // home-move values.
                    String_Put_Date(Value, ref HomeMove_StartVel[i]);
                    break;

                case "HomeMove_MaxVel":
                    String_Put_Date(Value, ref HomeMove_MaxVel[i]);
                    break;

                case "HomeMove_Tacc":
                    String_Put_Date(Value, ref HomeMove_Tacc[i]);
                    break;

                case "Continuous_StartVel":
                    // The seven Continuous_ keys include Tacc and SVacc but no Tdec or SVdec, and
                    // each fills its own per-slot array.
                    String_Put_Date(Value, ref Continuous_StartVel[i]);
                    break;

                case "Continuous_MaxVel":
                    String_Put_Date(Value, ref Continuous_MaxVel[i]);
                    break;

                case "Continuous_Tacc":
                    String_Put_Date(Value, ref Continuous_Tacc[i]);
                    break;

                case "Continuous_SVacc":
                    String_Put_Date(Value, ref Continuous_SVacc[i]);
                    break;

                case "Continuous_SpeedRange":
                    String_Put_Date(Value, ref Continuous_SpeedRange[i]);
                    break;

                case "Continuous_ChkSCurve":
                    // Continuous_ChkSCurve and Continuous_ChkFixSpeed are stored like every other
                    // key. Whatever they mean to the program is decided by the code that reads
                    // these arrays, not here.
                    String_Put_Date(Value, ref Continuous_ChkSCurve[i]);
                    break;

                case "Continuous_ChkFixSpeed":
                    String_Put_Date(Value, ref Continuous_ChkFixSpeed[i]);
                    break;

                case "Linear_A_Position1":
                    // Linear_A_Position1 and Linear_A_Position2 each have a dedicated array
                    // indexed directly by i. The PtoP_A positions, by contrast, share the packed
                    // PtoP_A_Para array.
                    String_Put_Date(Value, ref Linear_A_Position1[i]);
                    break;

                case "Linear_A_Position2":
                    String_Put_Date(Value, ref Linear_A_Position2[i]);
                    break;

                case "Linear_A_ChkSelect":
                    String_Put_Date(Value, ref Linear_A_ChkSelect[i]);
                    break;

                case "Linear_R_Distance":
                    // Linear_R_Distance is one value per slot in its own array. The point-to-point
                    // relative distance, PtoP_R_Dist, sits at offset 0 of a packed PtoP_R_Para
                    // slot instead.
                    String_Put_Date(Value, ref Linear_R_Distance[i]);
                    break;

                case "Linear_R_ChkSelect":
                    String_Put_Date(Value, ref Linear_R_ChkSelect[i]);
                    break;

                case "PtoP_A_Repeat":
                    // PtoP_A_Repeat and PtoP_A_ChkSCurve are kept outside the packed PtoP_A_Para
                    // block, in their own arrays indexed by i. They need no stride arithmetic and
                    // have their own default constants.
                    String_Put_Date(Value, ref PtoP_A_Repeat[i]);
                    break;

                case "PtoP_A_ChkSCurve":
                    String_Put_Date(Value, ref PtoP_A_ChkSCurve[i]);
                    break;


                // The relative group follows the same pattern: PtoP_R_Repeat and PtoP_R_ChkSCurve
                // sit in plain arrays beside the packed PtoP_R_Para.
                case "PtoP_R_Repeat":
                    String_Put_Date(Value, ref PtoP_R_Repeat[i]);
                    break;

                case "PtoP_R_ChkSCurve":
                    String_Put_Date(Value, ref PtoP_R_ChkSCurve[i]);
                    break;

                case "Latch_InputNo":
                    String_Put_Date(Value, ref Latch_InputNo[i]);
                    break;

                case "Compare_Trigger_or_Auto":
                    // The key is "Compare_Trigger_or_Auto" with a capital T, while the array is
                    // Compare_trigger_or_Auto. Only the key spelling matters for matching.
                    String_Put_Date(Value, ref Compare_trigger_or_Auto[i]);
                    break;

                // The three Compare_tigger_ keys are matched with exactly this spelling in both
                // switches. A file that spells them any other way leaves these arrays untouched,
                // whether or not it gives a value.
                case "Compare_tigger_Src":
                    String_Put_Date(Value, ref Compare_tigger_Src[i]);
                    break;

                case "Compare_tigger_Method":
                    String_Put_Date(Value, ref Compare_tigger_Method[i]);
                    break;

                case "Compare_tigger_Data":
                    String_Put_Date(Value, ref Compare_tigger_Data[i]);
                    break;
                // The nine Compare_auto_ keys are independent per-slot values, and none is derived
                // from another here. For example, StrPos, Interval and TriggerNumber are not
                // checked against each other.
                case "Compare_auto_CountNo":
                    String_Put_Date(Value, ref Compare_auto_CountNo[i]);
                    break;
                case "Compare_auto_ComparatorNo":
                    String_Put_Date(Value, ref Compare_auto_ComparatorNo[i]);
                    break;
                case "Compare_auto_Dir":
                    // Compare_auto_Dir and Compare_auto_CntDir are distinct keys that write
                    // distinct arrays. A file that supplies only one of them leaves the other to
                    // the default path, or unchanged if no default applies.
                    String_Put_Date(Value, ref Compare_auto_Dir[i]);
                    break;
                case "Compare_auto_CntMode":
                    String_Put_Date(Value, ref Compare_auto_CntMode[i]);
                    break;
                case "Compare_auto_CntDir":
                    String_Put_Date(Value, ref Compare_auto_CntDir[i]);
                    break;
                case "Compare_auto_TriggerNumber":
                    String_Put_Date(Value, ref Compare_auto_TriggerNumber[i]);
                    break;
                case "Compare_auto_StrPos":
                    String_Put_Date(Value, ref Compare_auto_StrPos[i]);
                    break;
                case "Compare_auto_PuleWidth":
                    String_Put_Date(Value, ref Compare_auto_PuleWidth[i]);
                    break;
                case "Compare_auto_Interval":
                    String_Put_Date(Value, ref Compare_auto_Interval[i]);
                    break;

                // Beyond this point, keys map into packed arrays rather than one array per key.
                // Adding a field here means changing the stride, and every offset in both
                // branches.
                case "PtoP_A_Position1":
                    // PtoP_A_Para is a flat array of eight values per slot. Slot i owns indices
                    // 8*i through 8*i+7, and the order is Position1, Position2, StartVel, MaxVel,
                    // Tacc, Tdec, SVacc, SVdec. For example, i = 2 uses indices 16 to 23. The
                    // array must hold at least 8*(i+1) elements. The default branch uses the same
                    // offsets, so both must change together.
                    String_Put_Date(Value, ref PtoP_A_Para[8 * i]);
                    break;

                case "PtoP_A_Position2":
                    // Offsets with the stride of eight: i = 0 writes index 1 and i = 3 writes
                    // index 25. The last field of slot 3, SVdec, lands at 31, just before slot 4
                    // starts at 32.
                    String_Put_Date(Value, ref PtoP_A_Para[8 * i + 1]);
                    break;

                case "PtoP_A_StartVel":
                    String_Put_Date(Value, ref PtoP_A_Para[8 * i + 2]);
                    break;

                case "PtoP_A_MaxVel":
                    // Within the array bounds, an offset that duplicated another field would throw
                    // nothing. It would overwrite a neighbouring field of this slot or the next,
                    // so each offset must stay unique within 0 to 7.
                    String_Put_Date(Value, ref PtoP_A_Para[8 * i + 3]);
                    break;

                case "PtoP_A_Tacc":
                    String_Put_Date(Value, ref PtoP_A_Para[8 * i + 4]);
                    break;

                case "PtoP_A_Tdec":
                    String_Put_Date(Value, ref PtoP_A_Para[8 * i + 5]);
                    break;

                case "PtoP_A_SVacc":
                    String_Put_Date(Value, ref PtoP_A_Para[8 * i + 6]);
                    break;

                case "PtoP_A_SVdec":
                    // 8*i+7 is the highest index any slot touches, so the array length sets the
                    // largest usable i. For example, a 64-element array admits i up to 7, since
                    // 8*7+7 = 63.
                    String_Put_Date(Value, ref PtoP_A_Para[8 * i + 7]);
                    break;


                case "PtoP_R_Dist":
                    // PtoP_R_Para packs seven values per slot. Slot i owns indices 7*i through
                    // 7*i+6, in the order Dist, StartVel, MaxVel, Tacc, Tdec, SVacc, SVdec. For
                    // example, i = 2 uses indices 14 to 20. The stride differs from PtoP_A_Para (7
                    // rather than 8), so offsets cannot be copied between the two blocks.
                    String_Put_Date(Value, ref PtoP_R_Para[7*i]);
                    break;

                case "PtoP_R_StartVel":
                    // With the stride of seven, StartVel for i = 2 lands at 15 and for i = 4 at
                    // 29. The PtoP_A and PtoP_R fields for the same i therefore sit at different
                    // indices in their arrays.
                    String_Put_Date(Value, ref PtoP_R_Para[7 * i + 1]);
                    break;

                case "PtoP_R_MaxVel":
                    String_Put_Date(Value, ref PtoP_R_Para[7 * i + 2]);
                    break;

                case "PtoP_R_Tacc":
                    // i = 1 gives index 10 here. The same field in the absolute block,
                    // PtoP_A_Tacc, would be at 8*1+4 = 12.
                    String_Put_Date(Value, ref PtoP_R_Para[7 * i+3]);
                    break;

                case "PtoP_R_Tdec":
                    String_Put_Date(Value, ref PtoP_R_Para[7 * i + 4]);
                    break;

                case "PtoP_R_SVacc":
                    String_Put_Date(Value, ref PtoP_R_Para[7 * i + 5]);
                    break;

                case "PtoP_R_SVdec":
                    // 7*i+6 is the top index per slot, so PtoP_R_Para needs at least 7*(i+1)
                    // elements. For i = 3 this writes index 27, which needs an array of at least
                    // 28.
                    String_Put_Date(Value, ref PtoP_R_Para[7 * i + 6]);
                    break;
            }
            // Returning here keeps a present value from ever reaching the default and report code
            // below. A null Value is not equal to "" and so also takes the parse path above.
            return;
        }

        // to overcome the migration of default NAVI and MMC setting format
        if (fType == 0) //migrate M114G
        {
            // The header is written only while the flag is false. The flag is set after the first
            // defaulted entry, so one header precedes any number of entries. This method never
            // clears the flag, so it stays set across later calls, including calls for other
            // files, until it is cleared outside this method.
            if (gbLoadErrorFlag == false) //Header
            {
                // The banner is the same fixed width on every row, so that the closing "//"
                // markers line up in the report. Keep the padding when editing the text.
                sw.WriteLine(@"///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////");
                // Only hardwaresel values 1 and 2 add the line that names the load function. Any
                // other value still writes the rest of the banner, just without that line.
                if (hardwaresel == 1)
                {
                    // The '*' in this line matches the "*Load Default" prefix that the fType 0
                    // entries below use. The other report section's entries have no '*', so the
                    // star is how the two sections are told apart.
                    sw.WriteLine(@"//The following information that with a '*' sign is to be used by '_m114g_ini_from_file' function.                       //");
                }
                else if (hardwaresel == 2)
                {
                    // hardwaresel 2 selects the second wording of the function-name line. Both
                    // variants keep the same fixed width as the border lines.
                    sw.WriteLine(@"//The following information that with a '*' sign is to be used by '_M114GL_load_ini_from_file' function.                 //");
                }
                // From here on the banner text does not depend on hardwaresel. Counting both
                // borders, the header is eight lines when hardwaresel is 1 or 2 and seven lines
                // otherwise.
                sw.WriteLine(@"//Caution : Missing these information would cause loading fail on your program.                                          //");
                sw.WriteLine(@"//Solution :                                                                                                             //");
                sw.WriteLine(@"//                   1. According to the following information, check your Device setting and fix it.                    //");
                sw.WriteLine(@"//                   2. Re-Save as a new file(File(F) -> Save Configuration)                                             //");
                sw.WriteLine(@"//                        =>     If you don't change any setting, re-save file will save these default value(s) to file. //");
                // The closing border is written before the switch below, so the first '*Load
                // Default' entry appears directly beneath it in the same call.
                sw.WriteLine(@"///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////");
            }
            //write data
            switch (ItemName)
            {
                case "alm_logic":
                    // Only the fields listed in this switch can be defaulted for fType 0. Any
                    // other key sent with fType 0 and an empty Value changes nothing but still
                    // counts toward the header flag.
                    alm_logic[i] = alm_logic_Default;
                    // The per-axis index is split as four axes per card: card = i / 4 and axis = i
                    // % 4, using integer division. For example, i = 5 is reported as "[Card1]
                    // AxisNo1" and i = 3 as "[Card0] AxisNo3". The default is stored before the
                    // line is written, so the report always shows the value actually in the table.
                    sw.WriteLine("*Load Default :[Card"+i/4+"] AxisNo"+i%4+". " + ItemName + " = " + alm_logic_Default);
                    break;
                case "alm_mode":
                    // For i = 7, 7 / 4 = 1 and 7 % 4 = 3, so the line reads "*Load Default
                    // :[Card1] AxisNo3. alm_mode = " followed by alm_mode_Default.
                    alm_mode[i] = alm_mode_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + alm_mode_Default);
                    break;
                case "inp_logic":
                    // Each defaulted entry writes exactly one line. Defaulting one key for slots 0
                    // to 7 adds eight lines: slots 0 to 3 under Card0 and slots 4 to 7 under
                    // Card1.
                    inp_logic[i] = inp_logic_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + inp_logic_Default);
                    break;
                case "inp_enable":
                    // With i = 8 the label moves on to [Card2] AxisNo0, since 8 / 4 = 2 with no
                    // remainder.
                    inp_enable[i] = inp_enable_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + inp_enable_Default);
                    break;
                case "SVON_logic":
                    // The default is assigned straight into the table with no String_Put_Date
                    // call, so a defaulted slot skips whatever conversion the parse path applies.
                    SVON_logic[i] = SVON_logic_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + SVON_logic_Default);
                    break;
                case "el_logic":
                    // The "el_logic" key defaults el_mode with el_mode_Default, mirroring the
                    // parse pairing above.
                    el_mode[i] = el_mode_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + el_mode_Default);
                    break;
                case "ell_mode":
                    // The "ell_mode" key defaults ell_logic with ell_mode_Default, mirroring the
                    // parse pairing above.
                    ell_logic[i] = ell_mode_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + ell_mode_Default);
                    break;
                case "org_logic":
                    // In each case the stored value and the printed value name the same constant.
                    // The report line and the table agree only while both mentions in a case stay
                    // the same.
                    org_logic[i] = org_logic_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + org_logic_Default);
                    break;
                case "ez_logic":
                    ez_logic[i] = ez_logic_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + ez_logic_Default);
                    break;
                case "ez_count":
                    // i = 13 reports as [Card3] AxisNo1, because 13 / 4 = 3 and 13 % 4 = 1.
                    ez_count[i] = ez_count_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + ez_count_Default);
                    break;
                case "home_move_mode":
                    // The default is appended by string concatenation, so it appears in the
                    // constant's own ToString form, with no padding or unit.
                    home_move_mode[i] = home_move_mode_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + home_move_mode_Default);
                    break;
                case "ERC_output":
                    ERC_output[i] = ERC_output_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + ERC_output_Default);
                    break;
                case "ltc_logic":
                    ltc_logic[i] = ltc_logic_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + ltc_logic_Default);
                    break;
                case "erc_logic":
                    erc_logic[i] = erc_logic_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + erc_logic_Default);
                    break;
                case "ERC_time":
                    ERC_time[i] = ERC_time_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + ERC_time_Default);
                    break;
                case "sd_logic":
                    sd_logic[i] = sd_logic_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + sd_logic_Default);
                    break;
                case "sd_enable":
                    sd_enable[i] = SD_enable_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + SD_enable_Default);
                    break;
                case "sd_mode":
                    sd_mode[i] = sd_mode_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + sd_mode_Default);
                    break;
                case "sd_latch":
                    sd_latch[i] = sd_latch_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + sd_latch_Default);
                    break;
                case "Pulse_output_mode":
                    Pulse_output_mode[i] = Pulse_output_mode_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Pulse_output_mode_Default);
                    break;
                case "Pulse_input_source":
                    Pulse_input_source[i] = Pulse_input_source_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Pulse_input_source_Default);
                    break;
                case "Pulse_input_mode":
                    Pulse_input_mode[i] = Pulse_input_mode_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Pulse_input_mode_Default);
                    break;
                case "Pulse_input_logic":
                    Pulse_input_logic[i] = Pulse_input_logic_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Pulse_input_logic_Default);
                    break;
                case "move_ratio":
                    // Only an empty Value reaches this fallback. Any non-empty text, even text
                    // String_Put_Date cannot use, takes the parse path above and never gets
                    // move_ratio_Default.
                    move_ratio[i] = move_ratio_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + move_ratio_Default);
                    break;
                case "INT_enable":
                    INT_enable[i] = INT_enable_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + INT_enable_Default);
                    break;
                case "int_factor":
                    int_factor[i] = int_factor_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + int_factor_Default);
                    break;
                case "Soft_Limit_enable":
                    Soft_Limit_enable[i] = Soft_Limit_enable_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Soft_Limit_enable_Default);
                    break;
                case "Soft_Limit_mode":
                    Soft_Limit_mode[i] = Soft_Limit_mode_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Soft_Limit_mode_Default);
                    break;
                case "Soft_Limit_value_P":
                    Soft_Limit_value_P[i] = Soft_Limit_value_P_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Soft_Limit_value_P_Default);
                    break;
                case "Soft_Limit_value_N":
                    Soft_Limit_value_N[i] = Soft_Limit_value_N_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Soft_Limit_value_N_Default);
                    break;
                case "Hw_Speed":
                    Hw_Speed[i] = Hw_Speed_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Hw_Speed_Default);
                    break;
                case "Jog_Speed":
                    // The first slot, i = 0, prints as [Card0] AxisNo0.
                    Jog_Speed[i] = Jog_Speed_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Jog_Speed_Default);
                    break;
                case "Spet_Speed":
                    // The key "Spet_Speed" stores step_Speed_Default into Step_Speed, and the
                    // report prints the same constant.
                    Step_Speed[i] = step_Speed_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + step_Speed_Default);
                    break;
                case "step_dist":
                    // step_dist is the last key in the fType 0 list. Hw_pulseriptmode and the
                    // Latch_, HomeMove_ and Compare_ keys are also per slot, but only the fType 1
                    // section defaults them.
                    step_dist[i] = step_dist_Default;
                    sw.WriteLine("*Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + step_dist_Default);
                    break;
            }
            // This is set even when ItemName matched no case. In that situation the header can be
            // written with no entry beneath it, and later calls will skip the header.
            gbLoadErrorFlag = true;
        }
        else if (fType == 1) //migrate MotionNAVI
        {
            // This section has its own flag, separate from gbLoadErrorFlag. As a result, each of
            // the two sections gets at most one header, regardless of the order in which missing
            // entries arrive.
            if (gbLoadErrorNAVIFlag == false) //Header
            {
                // The blank line separates this banner from whatever was written before it in the
                // same report, such as the fType 0 section.
                sw.WriteLine(@"");
                // This banner does not depend on hardwaresel, so it always writes the same nine
                // lines after the blank separator.
                sw.WriteLine(@"///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////");
                sw.WriteLine(@"//The following information is to be used by MotionNavigator.                                                            //");
                sw.WriteLine(@"//Missing these information would cause the parameter loading default value on NAVI.                                     //");
                sw.WriteLine(@"//Solution :                                                                                                             //");
                sw.WriteLine(@"//                   1. If it is the first time to load this file on this NAVI, run step 2 to upgarde.                   //");
                sw.WriteLine(@"//                       Or you just loss something, check your setting before re-save it.                               //");
                sw.WriteLine(@"//                   2. Re-Save as a new file(File(F) -> Save Configuration)                                             //");
                sw.WriteLine(@"//                        =>     re-save file will save these default value(s) to file                                   //");
                // The closing border comes before the first entry line of this section. Those
                // entry lines carry no '*' prefix.
                sw.WriteLine(@"///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////");
            }
            //write data
            switch (ItemName)
            {
                // Only the fields listed in this switch can be defaulted for fType 1. Axis-level
                // keys from the fType 0 list fall through here with no change.
                case "Circular_FirstAxis":
                    // For i = 2 the line reads "Load Default :[Card2] MotionNAVI.
                    // Circular_FirstAxis = " followed by the default, with the slot number printed
                    // whole.
                    Circular_FirstAxis[i] = Circular_FirstAxis_Default;
                    // For these entries the card label is i itself, not i / 4. The array is still
                    // indexed by the same i, and no axis number is written.
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Circular_FirstAxis_Default);
                    break;
                case "Circular_SecondAxis":
                    Circular_SecondAxis[i] = Circular_SecondAxis_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Circular_SecondAxis_Default);
                    break;
                case "Circular_FirstAxis_Center":
                    Circular_FirstAxis_Center[i] = Circular_FirstAxis_Center_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Circular_FirstAxis_Center_Default);
                    break;
                case "Circular_FirstAxis_End":
                    Circular_FirstAxis_End[i] = Circular_FirstAxis_End_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Circular_FirstAxis_End_Default);
                    break;
                case "Circular_SecondAxis_Center":
                    Circular_SecondAxis_Center[i] = Circular_SecondAxis_Center_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Circular_SecondAxis_Center_Default);
                    break;
                case "Circular_SecondAxis_End":
                    Circular_SecondAxis_End[i] = Circular_SecondAxis_End_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Circular_SecondAxis_End_Default);
                    break;
                case "Circular_Direction":
                    // Circular_Direction_Default is stored exactly as defined; no direction value
                    // is checked or translated on this path.
                    Circular_Direction[i] = Circular_Direction_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Circular_Direction_Default);
                    break;
                case "Circular_Vel":
                    Circular_Vel[i] = Circular_Vel_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Circular_Vel_Default);
                    break;
                case "Helical_FirstAxis_Center":
                    // The Helical defaults use constants prefixed Helica_, while the arrays and
                    // keys use Helical_. The key text is what the report prints.
                    Helical_FirstAxis_Center[i] = Helica_FirstAxis_Center_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_FirstAxis_Center_Default);
                    break;
                case "Helical_FirstAxis_End":
                    Helical_FirstAxis_End[i] = Helica_FirstAxis_End_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_FirstAxis_End_Default);
                    break;
                case "Helical_SecondAxis_Center":
                    Helical_SecondAxis_Center[i] = Helica_SecondAxis_Center_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_SecondAxis_Center_Default);
                    break;
                case "Helical_SecondAxis_End":
                    Helical_SecondAxis_End[i] = Helica_SecondAxis_End_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_SecondAxis_End_Default);
                    break;
                case "Helical_ThirdAxis_End":
                    Helical_ThirdAxis_End[i] = Helica_ThirdAxis_End_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_ThirdAxis_End_Default);
                    break;
                case "Helical_Direction":
                    Helical_Direction[i] = Helica_Direction_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_Direction_Default);
                    break;
                case "Helical_StartVel":
                    Helical_StartVel[i] = Helica_StartVel_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_StartVel_Default);
                    break;
                case "Helical_MaxVel":
                    Helical_MaxVel[i] = Helica_MaxVel_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_MaxVel_Default);
                    break;
                case "Helical_Tacc":
                    Helical_Tacc[i] = Helica_Tacc_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_Tacc_Default);
                    break;
                case "Helical_Tdec":
                    Helical_Tdec[i] = Helica_Tdec_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Helica_Tdec_Default);
                    break;
                case "Linear_A_ChkSCurve":
                    // Each Linear_A_ field gets its own named default constant. In the packed
                    // PtoP_A block, by contrast, one shared default fills every field.
                    Linear_A_ChkSCurve[i] = Linear_A_ChkSCurve_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_A_ChkSCurve_Default);
                    break;
                case "Linear_A_Repeat":
                    Linear_A_Repeat[i] = Linear_A_Repeat_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_A_Repeat_Default);
                    break;
                case "Linear_A_StartVel":
                    Linear_A_StartVel[i] = Linear_A_StartVel_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_A_StartVel_Default);
                    break;
                case "Linear_A_MaxVel":
                    Linear_A_MaxVel[i] = Linear_A_MaxVel_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_A_MaxVel_Default);
                    break;
                case "Linear_A_Tacc":
                    Linear_A_Tacc[i] = Linear_A_Tacc_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_A_Tacc_Default);
                    break;
                case "Linear_A_Tdec":
                    Linear_A_Tdec[i] = Linear_A_Tdec_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_A_Tdec_Default);
                    break;
                case "Linear_A_SVacc":
                    Linear_A_SVacc[i] = Linear_A_SVacc_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_A_SVacc_Default);
                    break;
                case "Linear_A_SVdec":
                    Linear_A_SVdec[i] = Linear_A_SVdec_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_A_SVdec_Default);
                    break;
                case "Linear_R_ChkSCurve":
                    // The Linear_R_ defaults match the Linear_A_ ones key for key, each with its
                    // own constant, and are labelled Card i in the same way.
                    Linear_R_ChkSCurve[i] = Linear_R_ChkSCurve_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_R_ChkSCurve_Default);
                    break;
                case "Linear_R_Repeat":
                    Linear_R_Repeat[i] = Linear_R_Repeat_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_R_Repeat_Default);
                    break;
                case "Linear_R_StartVel":
                    Linear_R_StartVel[i] = Linear_R_StartVel_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_R_StartVel_Default);
                    break;
                case "Linear_R_MaxVel":
                    Linear_R_MaxVel[i] = Linear_R_MaxVel_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_R_MaxVel_Default);
                    break;
                case "Linear_R_Tacc":
                    Linear_R_Tacc[i] = Linear_R_Tacc_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_R_Tacc_Default);
                    break;
                case "Linear_R_Tdec":
                    Linear_R_Tdec[i] = Linear_R_Tdec_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_R_Tdec_Default);
                    break;
                case "Linear_R_SVacc":
                    Linear_R_SVacc[i] = Linear_R_SVacc_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_R_SVacc_Default);
                    break;
                case "Linear_R_SVdec":
                    Linear_R_SVdec[i] = Linear_R_SVdec_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Linear_R_SVdec_Default);
                    break;
                case "Mpg_TAcc":
                    // The Mpg_, Jog_ and Step_ time keys are defaulted here under fType 1, while
                    // Jog_Speed and Step_Speed are defaulted under fType 0. Missing Jog and Step
                    // settings can therefore appear in both report sections.
                    Mpg_TAcc[i] = Mpg_TAcc_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Mpg_TAcc_Default);
                    break;
                case "Mpg_TDec":
                    Mpg_TDec[i] = Mpg_TDec_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Mpg_TDec_Default);
                    break;
                case "Jog_TAcc":
                    Jog_TAcc[i] = Jog_TAcc_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Jog_TAcc_Default);
                    break;
                case "Jog_TDec":
                    Jog_TDec[i] = Jog_TDec_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Jog_TDec_Default);
                    break;
                case "Step_TAcc":
                    Step_TAcc[i] = Step_TAcc_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Step_TAcc_Default);
                    break;
                case "Step_TDec":
                    Step_TDec[i] = Step_TDec_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Step_TDec_Default);
                    break;
                // Hw_pulseriptmode is reported with the card label taken as i, like the Circular
                // and Helical entries above.
                case "Hw_pulseriptmode":
                    Hw_pulseriptmode[i] = Hw_pulseriptmode_Default;
                    sw.WriteLine("Load Default :[Card" + i + "] MotionNAVI. " + ItemName + " = " + Hw_pulseriptmode_Default);
                    break;
                case "Latch_AxisCounterNo":
                    Latch_AxisCounterNo[i] = Latch_AxisCounterNo_Default;
                    // From here on the label uses i / 4 again. Entries in the same fType 1 section
                    // can therefore show different card numbers for the same i. For example, i = 5
                    // appears as "Card5" above and as "Card1" here.
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] MotionNAVI. " + ItemName + " = " + Latch_AxisCounterNo_Default);
                    break;
                case "Latch_CntMode":
                    // Latch_CntMode is reported as card i / 4 with no axis number, unlike the
                    // HomeMove_ entries further down, which print both.
                    Latch_CntMode[i] = Latch_CntMode_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] MotionNAVI. " + ItemName + " = " + Latch_CntMode_Default);
                    break;
                case "Latch_CntDir":
                    Latch_CntDir[i] = Latch_CntDir_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] MotionNAVI. " + ItemName + " = " + Latch_CntDir_Default);
                    break;
                case "HomeMove_StartVel":
                    HomeMove_StartVel[i] = HomeMove_StartVel_Default;
                    // These entries carry both the card and the axis, with four axes per card. For
                    // example, i = 6 is reported as "[Card1] AxisNo2". They have no '*' prefix,
                    // unlike the fType 0 section.
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + HomeMove_StartVel_Default);
                    break;
                case "HomeMove_MaxVel":
                    HomeMove_MaxVel[i] = HomeMove_MaxVel_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + HomeMove_MaxVel_Default);
                    break;
                case "HomeMove_Tacc":
                    HomeMove_Tacc[i] = HomeMove_Tacc_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + HomeMove_Tacc_Default);
                    break;
                case "Continuous_StartVel":
                    // i = 11 reports as [Card2] AxisNo3 here, while a Circular_ key with the same
                    // i reports as [Card11].
                    Continuous_StartVel[i] = Continuous_StartVel_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Continuous_StartVel_Default);
                    break;
                case "Continuous_MaxVel":
                    Continuous_MaxVel[i] = Continuous_MaxVel_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Continuous_MaxVel_Default);
                    break;
                case "Continuous_Tacc":
                    Continuous_Tacc[i] = Continuous_Tacc_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Continuous_Tacc_Default);
                    break;
                case "Continuous_SVacc":
                    Continuous_SVacc[i] = Continuous_SVacc_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Continuous_SVacc_Default);
                    break;
                case "Continuous_SpeedRange":
                    Continuous_SpeedRange[i] = Continuous_SpeedRange_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Continuous_SpeedRange_Default);
                    break;
                case "Continuous_ChkSCurve":
                    Continuous_ChkSCurve[i] = Continuous_ChkSCurve_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Continuous_ChkSCurve_Default);
                    break;
                case "Continuous_ChkFixSpeed":
                    Continuous_ChkFixSpeed[i] = Continuous_ChkFixSpeed_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Continuous_ChkFixSpeed_Default);
                    break;
                case "Linear_A_Position1":
                    // For i = 4 this prints [Card1] AxisNo0. Linear_A_StartVel with the same i,
                    // handled earlier in this switch, prints [Card4].
                    Linear_A_Position1[i] = Linear_A_Position1_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Linear_A_Position1_Default);
                    break;
                case "Linear_A_Position2":
                    Linear_A_Position2[i] = Linear_A_Position2_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Linear_A_Position2_Default);
                    break;
                case "Linear_A_ChkSelect":
                    Linear_A_ChkSelect[i] = Linear_A_ChkSelect_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Linear_A_ChkSelect_Default);
                    break;
                case "Linear_R_Distance":
                    Linear_R_Distance[i] = Linear_R_Distance_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Linear_R_Distance_Default);
                    break;
                case "Linear_R_ChkSelect":
                    Linear_R_ChkSelect[i] = Linear_R_ChkSelect_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Linear_R_ChkSelect_Default);
                    break;
                case "PtoP_A_Repeat":
                    // PtoP_A_Repeat has its own constant and plain array, so the shared
                    // PtoP_A_Para_Default used for the packed fields below does not cover it.
                    PtoP_A_Repeat[i] = PtoP_A_Repeat_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_Repeat_Default);
                    break;
                case "PtoP_A_ChkSCurve":
                    PtoP_A_ChkSCurve[i] = PtoP_A_ChkSCurve_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_ChkSCurve_Default);
                    break;
                case "PtoP_R_Repeat":
                    PtoP_R_Repeat[i] = PtoP_R_Repeat_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_R_Repeat_Default);
                    break;
                case "PtoP_R_ChkSCurve":
                    PtoP_R_ChkSCurve[i] = PtoP_R_ChkSCurve_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_R_ChkSCurve_Default);
                    break;
                case "Latch_InputNo":
                    Latch_InputNo[i] = Latch_InputNo_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Latch_InputNo_Default);
                    break;

                case "Compare_Trigger_or_Auto":
                    // The key is capitalised as in the parse branch, "Compare_Trigger_or_Auto", so
                    // both branches answer to the same file entry.
                    Compare_trigger_or_Auto[i] = Compare_Trigger_or_Auto_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_Trigger_or_Auto_Default);
                    break;

                case "Compare_tigger_Src":
                    Compare_tigger_Src[i] = Compare_tigger_Src_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_tigger_Src_Default);
                    break;

                case "Compare_tigger_Method":
                    Compare_tigger_Method[i] = Compare_tigger_Method_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_tigger_Method_Default);
                    break;

                case "Compare_tigger_Data":
                    Compare_tigger_Data[i] = Compare_tigger_Data_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_tigger_Data_Default);
                    break;
                case "Compare_auto_CountNo":
                    // The default constant is spelled Compare_auto_countno_Default, in lower case,
                    // while the key and array use CountNo.
                    Compare_auto_CountNo[i] = Compare_auto_countno_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_auto_countno_Default);
                    break;
                case "Compare_auto_ComparatorNo":
                    Compare_auto_ComparatorNo[i] = Compare_auto_ComparatorNo_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_auto_ComparatorNo_Default);
                    break;
                case "Compare_auto_Dir":
                    Compare_auto_Dir[i] = Compare_auto_Dir_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_auto_Dir_Default);
                    break;
                case "Compare_auto_CntMode":
                    Compare_auto_CntMode[i] = Compare_auto_CntMode_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_auto_CntMode_Default);
                    break;
                case "Compare_auto_CntDir":
                    Compare_auto_CntDir[i] = Compare_auto_CntDir_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_auto_CntDir_Default);
                    break;
                case "Compare_auto_TriggerNumber":
                    // Compare_auto_TriggerNumber[i] receives its default before it is reported, so
                    // a read right after this call already sees the default.
                    Compare_auto_TriggerNumber[i] = Compare_auto_TriggerNumber_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_auto_TriggerNumber_Default);
                    break;
                case "Compare_auto_StrPos":
                    Compare_auto_StrPos[i] = Compare_auto_StrPos_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_auto_StrPos_Default);
                    break;
                case "Compare_auto_PuleWidth":
                    // The key "Compare_auto_PuleWidth" is matched exactly as spelled, here and in
                    // the parse branch.
                    Compare_auto_PuleWidth[i] = Compare_auto_PuleWidth_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_auto_PuleWidth_Default);
                    break;
                case "Compare_auto_Interval":
                    Compare_auto_Interval[i] = Compare_auto_Interval_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + Compare_auto_Interval_Default);
                    break;

                case "PtoP_A_Position1":
                    // Every packed PtoP_A slot takes the single shared PtoP_A_Para_Default, so all
                    // eight fields of a slot get the same number when defaulted. The index offsets
                    // must stay identical to the parse branch above, 8*i+0 through 8*i+7.
                    PtoP_A_Para[8 * i] = PtoP_A_Para_Default;
                    // The report prints the shared default. It matches the stored element only
                    // because every field uses that one value.
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_Para_Default);
                    break;

                case "PtoP_A_Position2":
                    // For i = 5 this writes PtoP_A_Para[41] and reports [Card1] AxisNo1. The
                    // packed index and the printed label come from the same i but are computed
                    // differently.
                    PtoP_A_Para[8 * i+1] = PtoP_A_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_Para_Default);
                    break;

                case "PtoP_A_StartVel":
                    PtoP_A_Para[8 * i+2] = PtoP_A_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_Para_Default);
                    break;

                case "PtoP_A_MaxVel":
                    PtoP_A_Para[8 * i+3] = PtoP_A_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_Para_Default);
                    break;

                case "PtoP_A_Tacc":
                    // Defaulting one field leaves the other seven elements of the slot as they
                    // were, because this case touches index 8*i+4 alone.
                    PtoP_A_Para[8 * i+4] = PtoP_A_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_Para_Default);
                    break;

                case "PtoP_A_Tdec":
                    PtoP_A_Para[8 * i+5] = PtoP_A_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_Para_Default);
                    break;

                case "PtoP_A_SVacc":
                    PtoP_A_Para[8 * i+6] = PtoP_A_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_Para_Default);
                    break;

                case "PtoP_A_SVdec":
                    PtoP_A_Para[8 * i+7] = PtoP_A_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_A_Para_Default);
                    break;

                case "PtoP_R_Dist":
                    // PtoP_R slots likewise share one default, PtoP_R_Para_Default, written at
                    // 7*i+0 through 7*i+6. These offsets must match the parse branch.
                    PtoP_R_Para[7 * i] = PtoP_R_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_R_Para_Default);
                    break;

                case "PtoP_R_StartVel":
                    // For i = 6 this writes PtoP_R_Para[43] and reports [Card1] AxisNo2, since
                    // 7*6+1 = 43, 6 / 4 = 1 and 6 % 4 = 2.
                    PtoP_R_Para[7 * i+1] = PtoP_R_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_R_Para_Default);
                    break;

                case "PtoP_R_MaxVel":
                    PtoP_R_Para[7 * i+2] = PtoP_R_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_R_Para_Default);
                    break;

                case "PtoP_R_Tacc":
                    PtoP_R_Para[7 * i+3] = PtoP_R_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_R_Para_Default);
                    break;

                case "PtoP_R_Tdec":
                    PtoP_R_Para[7 * i+4] = PtoP_R_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_R_Para_Default);
                    break;

                case "PtoP_R_SVacc":
                    PtoP_R_Para[7 * i+5] = PtoP_R_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_R_Para_Default);
                    break;

                case "PtoP_R_SVdec":
                    // PtoP_R_SVdec is the final case. For i = 0 it writes index 6, the last
                    // element of the first seven-element slot.
                    PtoP_R_Para[7 * i+6] = PtoP_R_Para_Default;
                    sw.WriteLine("Load Default :[Card" + i / 4 + "] AxisNo" + i % 4 + ". " + ItemName + " = " + PtoP_R_Para_Default);
                    break;
            }
            // As with the fType 0 section, the flag is set after any empty-Value call with fType
            // 1, matched or not, and only the header's first appearance depends on it.
            gbLoadErrorNAVIFlag = true;
        }
    }
}
