/*
 * Keeps the program-wide motion settings as static members of the partial class Global, along with
 * two overload sets that turn text or binary-file bytes into numeric variables. String_Put_Date
 * and BinaryReader_file_to_data are picked by the declared type of the ref argument, so one call
 * spelling serves double, int, uint, short and ushort fields. The static arrays, mostly of 64 or
 * 16 entries, start zeroed, and the string arrays start with null elements. Every form or thread
 * that touches Global shares the same instances. The scalar _Default fields are separate values
 * that are never linked to their arrays here, and rc3264bit is filled once during type
 * initialization.
 */
using System;
using System.Windows.Forms;
using System.IO;
using System.Management;

public partial class Global
{

   //===========================================================================
   //          型態轉換 可藉由Overload 共用同一個名
   //          與	String.Put為一組功能為字串轉成資料型態
   //          與	BinaryReader_file_to_data為一組功能二進位檔轉成資料型態
   //===========================================================================
   public static void String_Put_Date(String string_input, ref double data)
   {
      // Double.Parse follows the current culture, so "1,5" may be read differently from "1.5"
      // depending on system settings. Null throws ArgumentNullException and non-numeric text
      // throws FormatException; in either case the assignment never runs and data keeps its old
      // value.
      data = Double.Parse(string_input);
   }
   /// <summary>
   /// Because data is passed by ref, the caller's variable type must match exactly. An int variable
   /// cannot bind to the double overload, so the declared type decides both which parser runs and
   /// which range it accepts.
   /// </summary>
   public static void String_Put_Date(String string_input, ref int data)
   {
      // Int32.Parse rejects decimals, so "3.5" throws FormatException. Text outside
      // -2147483648..2147483647 throws OverflowException.
      data = Int32.Parse(string_input);
   }
   public static void String_Put_Date(String string_input, ref uint data)
   {
      // UInt32.Parse accepts 0..4294967295. "-1" throws OverflowException instead of wrapping to
      // 4294967295.
      data = UInt32.Parse(string_input);
   }
   public static void String_Put_Date(String string_input, ref short data)
   {
      // Int16.Parse accepts -32768..32767, so "40000" throws OverflowException and leaves data
      // untouched.
      data = Int16.Parse(string_input);
   }
   public static void String_Put_Date(String string_input, ref ushort data)
   {
      // UInt16.Parse accepts 0..65535, so "70000" throws OverflowException.
      data = UInt16.Parse(string_input);
   }
   /// <summary>
   /// These overloads read raw little-endian values with no tag or length in front of them. A file
   /// must therefore be read with variables of the same types, in the same order, as it was
   /// written. A double takes 8 bytes, int and uint take 4, and short and ushort take 2.
   /// </summary>
   public static void BinaryReader_file_to_data(BinaryReader br, ref double data)
   {
      // ReadDouble advances the stream by 8 bytes. If fewer than 8 remain, it throws
      // EndOfStreamException and data keeps its previous value.
      data = br.ReadDouble();
   }
   public static void BinaryReader_file_to_data(BinaryReader br, ref int data)
   {
      // Nothing checks what type the bytes were written as. Four bytes written as uint 4294967295
      // come back through this overload as -1.
      data = br.ReadInt32();
   }
   public static void BinaryReader_file_to_data(BinaryReader br, ref uint data)
   {
      data = br.ReadUInt32();
   }
   public static void BinaryReader_file_to_data(BinaryReader br, ref short data)
   {
      // Only two bytes are consumed, so every later read starts two bytes further on. Reading a
      // short slot with the int overload would shift all following values out of alignment.
      data = br.ReadInt16();
   }
   public static void BinaryReader_file_to_data(BinaryReader br, ref ushort data)
   {
      data = br.ReadUInt16();
   }


   public static int hardwaresel = 0;
   /// <summary>
   /// An enum member initializer must be a compile-time constant, so m314_select has to be an
   /// integral const, and HW_314 always equals it. Casting any int to hardware still succeeds even
   /// when the int matches no member.
   /// </summary>
   public enum hardware { HW_314 = m314_select }

   public static short giNumberOfCard = 0;
   /// <summary>
   /// CardIndex and _giSelectAxis are private, so only code inside Global's partial parts can
   /// change them, unlike the public giSelectCard.
   /// </summary>
   private static ushort CardIndex = 0;
   public static ushort giSelectCard = 0;
   private static ushort _giSelectAxis = 0;
   public static bool gbLoadErrorFlag = false;  // adsDAQsetting
   public static bool gbLoadErrorNAVIFlag = false;
   public static ushort[] giSelectCardArrary = new ushort[16];
   /// <summary>
   /// uint counters wrap in the default unchecked context, so incrementing 4294967295 gives 0.
   /// </summary>
   public static uint[] giInt_count = new uint[64];
   /// <summary>
   /// This array is ushort, while giEvent_int_factor beside it is uint. Copying between them needs
   /// an explicit cast and drops bits above 16, so 0x10001 becomes 1.
   /// </summary>
   public static ushort[] m314_giEvent_int_factor = new ushort[64];
   public static uint[] giEvent_int_factor = new uint[64];  //event中斷時，中斷旗標
   public static uint[] giError_int_factor = new uint[64];  //當有發生極限與急停中斷時，取得中斷旗標
   //====================HandWheel參數   arg   parameter==============
   public static ushort[] AutoErc = new ushort[64];   //清除暫存器時碰到極限為false，不清為true
   public static ushort[] Erc_out = new ushort[64];   //設定ERC_output
   /// <summary>
   /// These placeholders are non-readonly statics. If one is passed by ref and written to, the new
   /// value stays for every later use inside Global.
   /// </summary>
   private static ushort ushort_NULL = 0;              //板卡沒有的參數
   private static int int_NULL = 0;                    //板卡沒有的參數
   private static double double_NULL = 0;              //板卡沒有的參數
   /// <summary>
   /// The handwheel arrays have 16 entries, while Hw_Speed, Jog_Speed and the ADT arrays have 64.
   /// An index from 16 to 63 is valid there but throws IndexOutOfRangeException here.
   /// </summary>
   public static ushort[] Hw_auto = new ushort[16];
   public static ushort[] Hw_mode = new ushort[16];
   public static ushort[] Hw_sel = new ushort[16];
   public static ushort[] Hw_jog = new ushort[16];
   /// <summary>
   /// This is a rectangular 16 by 4 block addressed as Hw_step[i, j], with j from 0 to 3.
   /// GetLength(0) is 16, GetLength(1) is 4, and Length is 64.
   /// </summary>
   public static ushort[,] Hw_step = new ushort[16, 4];
   public static ushort[] Hw_rate = new ushort[16];
   public static ushort[] Jog_rate = new ushort[16];
   public static ushort[] Hw_pulseriptmode = new ushort[16];
   //=================================================================
   //====================HandWheel參數==================
   //========== With G-Shield_Dll
   public static double[] Mpg_TAcc = new double[16];
   /// <summary>
   /// These timing arrays start at 0.0 in every slot, not at the 0.1 stored in the matching
   /// _Default fields; nothing shown here connects the two.
   /// </summary>
   public static double[] Mpg_TDec = new double[16];
   public static double[] Jog_TAcc = new double[16];
   public static double[] Jog_TDec = new double[16];
   public static double[] Step_TAcc = new double[16];
   public static double[] Step_TDec = new double[16];
   //=================================================事件
   public static IntPtr[] hEvent = new IntPtr[64];
   //========================設定ADT=======================            
   public static ushort[] alm_logic = new ushort[64];        //ADT區   alarm
   public static ushort[] alm_mode = new ushort[64];
   public static ushort[] inp_logic = new ushort[64];        //ADT區   INP
   public static ushort[] inp_enable = new ushort[64];       //ADT區   INP
   public static ushort[] SVON_logic = new ushort[64];       //ADT區   SVON
   public static ushort[] el_mode = new ushort[64];          //ADT區   EL模式
   public static ushort[] ell_logic = new ushort[64];        //ADT區   EL
   public static ushort[] org_logic = new ushort[64];        //ADT區   ORG
   public static ushort[] ez_logic = new ushort[64];         //ADT區   zero
   public static ushort[] ez_count = new ushort[64];
   public static ushort[] home_move_mode = new ushort[64];
   public static ushort[] ERC_output = new ushort[64];       //ADT區   ERC
   public static ushort[] ltc_logic = new ushort[64];        //ADT區   LTC
   public static ushort[] erc_logic = new ushort[64];        //ADT區   ERC
   public static ushort[] ERC_time = new ushort[64];
   public static ushort[] sd_logic = new ushort[64];         //ADT區   SD
   public static ushort[] sd_enable = new ushort[64];
   public static ushort[] sd_mode = new ushort[64];
   public static ushort[] sd_latch = new ushort[64];
   public static ushort[] Pulse_output_mode = new ushort[64];//ADT區   脈衝
   public static ushort[] Pulse_input_source = new ushort[64];//ADT區   脈衝
   public static ushort[] Pulse_input_mode = new ushort[64]; //ADT區   脈衝
   public static ushort[] Pulse_input_logic = new ushort[64];//ADT區   脈衝
   /// <summary>
   /// Every slot starts at 0.0, while move_ratio_Default is 1. Dividing by an unset slot gives
   /// infinity rather than an exception, because this is double arithmetic.
   /// </summary>
   public static double[] move_ratio = new double[64];      //ADT區     脈衝
   public static ushort[] INT_enable = new ushort[64];       //ADT區     int
   public static int[] int_factor = new int[64];             //ADT區     int
   public static int[] Soft_Limit_enable = new int[64];
   public static int[] Soft_Limit_mode = new int[64];
   public static double[] Soft_Limit_value_P = new double[64];
   public static double[] Soft_Limit_value_N = new double[64];
   
   /// <summary>
   /// The speed arrays are double, so the ushort defaults 2000 and 200 further down widen into them
   /// without a cast.
   /// </summary>
   public static double[] Hw_Speed = new double[64];         //ADT區     HW 速度
   public static double[] Jog_Speed = new double[64];         //ADT區     HW 速度
   public static double[] Step_Speed = new double[64];       //ADT區     HW 速度
   public static double[] step_dist = new double[64];        //ADT區     STEP 距離    
   public static ushort[] svon = new ushort[64];
   public static ushort[] ralm = new ushort[64];
   public static ushort[] TTLDo = new ushort[64];
   public static ushort[] AxisDo = new ushort[64];

   public static ushort[] enable_soft_limit = new ushort[64];
   /// <summary>
   /// The elements start as null, not as empty strings. Passing an unset element to String_Put_Date
   /// throws ArgumentNullException.
   /// </summary>
   public static string[] soft_Plimit = new string[64];
   public static string[] soft_Nlimit = new string[64];
   //===============另存資料檔save設定資料  另存ADT                
   public static double[] HomeMove_StartVel = new double[64];//存檔
   public static double[] HomeMove_MaxVel = new double[64];	//存檔
   public static double[] HomeMove_Tacc = new double[64];	//存檔

   /// <summary>
   /// The Continuous_ settings have 64 entries, while the Circular_, Helical_ and most Linear_
   /// speed settings below have 16. Loops over the two groups need different bounds.
   /// </summary>
   public static double[] Continuous_StartVel = new double[64];        //存檔
   public static double[] Continuous_MaxVel = new double[64];	        //存檔
   public static double[] Continuous_Tacc = new double[64];	        //存檔
   public static double[] Continuous_SVacc = new double[64];	        //存檔
   public static double[] Continuous_SpeedRange = new double[64];      //存檔
   public static ushort[] Continuous_ChkSCurve = new ushort[64];	    //存檔
   public static ushort[] Continuous_ChkFixSpeed = new ushort[64];	    //存檔

   /// <summary>
   /// Each circular and helical array holds 16 entries. Axis numbers are ushort, but centres, end
   /// points and velocities are double.
   /// </summary>
   public static ushort[] Circular_FirstAxis = new ushort[16];			//存檔
   public static ushort[] Circular_SecondAxis = new ushort[16];			//存檔
   public static double[] Circular_FirstAxis_Center = new double[16];	//存檔
   public static double[] Circular_FirstAxis_End = new double[16];       //存檔
   public static double[] Circular_SecondAxis_Center = new double[16];	//存檔
   public static double[] Circular_SecondAxis_End = new double[16];      //存檔
   public static ushort[] Circular_Direction = new ushort[16];		//存檔
   public static double[] Circular_Vel = new double[16];				//存檔

   public static double[] Helical_FirstAxis_Center = new double[16];	//存檔
   public static double[] Helical_FirstAxis_End = new double[16];		//存檔
   public static double[] Helical_SecondAxis_Center = new double[16];	//存檔
   public static double[] Helical_SecondAxis_End = new double[16];		//存檔
   public static double[] Helical_ThirdAxis_End = new double[16];		//存檔
   public static ushort[] Helical_Direction = new ushort[16];		//存檔
   public static double[] Helical_StartVel = new double[16];			//存檔
   public static double[] Helical_MaxVel = new double[16];				//存檔
   public static double[] Helical_Tacc = new double[16];				//存檔
   public static double[] Helical_Tdec = new double[16];				//存檔

   /// <summary>
   /// Position and select arrays for Linear_A have 64 entries, but its velocity, acceleration and
   /// repeat arrays have 16, so the two groups take different index limits.
   /// </summary>
   public static double[] Linear_A_Position1 = new double[64];   //存檔

   public static double[] Linear_A_Position2 = new double[64];   //存檔

   public static ushort[] Linear_A_ChkSelect = new ushort[64];   //存檔

   public static ushort[] Linear_A_ChkSCurve = new ushort[16];   //存檔

   public static ushort[] Linear_A_Repeat = new ushort[16];    //存檔

   public static double[] Linear_A_StartVel = new double[16];    //存檔

   public static double[] Linear_A_MaxVel = new double[16];   //存檔

   public static double[] Linear_A_Tacc = new double[16];	   //存檔

   public static double[] Linear_A_Tdec = new double[16];	   //存檔

   public static double[] Linear_A_SVacc = new double[16];	   //存檔

   public static double[] Linear_A_SVdec = new double[16];	   //存檔

   public static ushort[] Linear_A_Repeat_time = new ushort[16];      //其它

   /// <summary>
   /// Linear_R follows the same split: distances and selections have 64 entries, motion profiles
   /// have 16.
   /// </summary>
   public static double[] Linear_R_Distance = new double[64];

   public static ushort[] Linear_R_ChkSelect = new ushort[64];

   public static ushort[] Linear_R_ChkSCurve = new ushort[16];

   public static ushort[] Linear_R_Repeat = new ushort[16];       //存檔

   public static double[] Linear_R_StartVel = new double[16];    //存檔

   public static double[] Linear_R_MaxVel = new double[16];	   //存檔

   public static double[] Linear_R_Tacc = new double[16];	   //存檔

   public static double[] Linear_R_Tdec = new double[16];		//存檔

   public static double[] Linear_R_SVacc = new double[16];	   //存檔

   public static double[] Linear_R_SVdec = new double[16];	   //存檔

   public static ushort[] Linear_R_Repeat_time = new ushort[16];      //其它

   /// <summary>
   /// This is one flat array of 28 * 16 = 448 doubles, not a [16, 28] block, so readers compute
   /// offsets themselves. Its length differs from the 64-entry PtoP_R arrays beside it.
   /// </summary>
   public static double[] PtoP_R_Para = new double[28 * 16];         //存檔
   public static ushort[] PtoP_R_Repeat = new ushort[64];
   public static ushort[] PtoP_R_ChkSCurve = new ushort[64];

   public static ushort[] PtoP_R_Repeat_time = new ushort[64];       //其它

   public static ushort[] RepeatDir = new ushort[64];                //其它

   /// <summary>
   /// This flat array holds 32 * 16 = 512 doubles, which is 64 more than PtoP_R_Para. Offsets
   /// computed for one array do not carry over to the other.
   /// </summary>
   public static double[] PtoP_A_Para = new double[32 * 16];         //存檔
   public static ushort[] PtoP_A_Repeat = new ushort[64];
   public static ushort[] PtoP_A_ChkSCurve = new ushort[64];

   public static ushort[] PtoP_A_Repeat_time = new ushort[64];       //其它

   public static ushort[] Latch_AxisCounterNo = new ushort[64];
   public static ushort[] Latch_CntMode = new ushort[64];
   public static ushort[] Latch_CntDir = new ushort[64];
   public static ushort[] Latch_InputNo = new ushort[64];

   public static ushort[] Compare_trigger_or_Auto = new ushort[64];

   public static ushort[] Compare_tigger_Src = new ushort[64];

   public static ushort[] Compare_tigger_Method = new ushort[64];

   public static ushort[] Compare_tigger_Data = new ushort[64];

   public static ushort[] Compare_auto_CountNo = new ushort[64];

   public static ushort[] Compare_auto_ComparatorNo = new ushort[64];

   public static ushort[] Compare_auto_Dir = new ushort[64];

   public static ushort[] Compare_auto_CntMode = new ushort[64];

   public static ushort[] Compare_auto_CntDir = new ushort[64];

   /// <summary>
   /// This array is uint, while tmpCompare_auto_TriggerNumber is ushort. An unchecked cast from
   /// here to there keeps only the low 16 bits, so 70000 becomes 4464.
   /// </summary>
   public static uint[] Compare_auto_TriggerNumber = new uint[64];

   /// <summary>
   /// This array is int, while tmpCompare_auto_StrPos is ushort. An unchecked cast turns -1 into
   /// 65535, and any negative start position loses its sign.
   /// </summary>
   public static int[] Compare_auto_StrPos = new int[64];

   public static ushort[] tmpCompare_auto_TriggerNumber = new ushort[64];

   public static ushort[] tmpCompare_auto_StrPos = new ushort[64];

   public static ushort[] Compare_auto_PuleWidth = new ushort[64];

   public static ushort[] Compare_auto_Interval = new ushort[64];

   public static ushort[] m314_ltc_src = new ushort[64];
   public static ushort[] m314_PlsOutFastMode = new ushort[64];
   public static ushort[] m314_Pulse_output_width = new ushort[64];
   /// <summary>
   /// Both gear arrays start at 0. Short operands are promoted to int for division, so numerator /
   /// denominator taken from unset slots throws DivideByZeroException.
   /// </summary>
   public static short[] m314_gear_numerator = new short[64];
   public static short[] m314_gear_denominator = new short[64];
   /// <summary>
   /// The version arrays have 16 entries, matching giSelectCardArrary rather than the 64-entry
   /// arrays around them.
   /// </summary>
   public static ushort[] m314_giCardVer = new ushort[16];
   public static ushort[] m314_giFirmwareVer = new ushort[16];
   public static short[] m314_HomeMove_Dir = new short[64];
   public static int[] m314_HomeMove_Offset_pos = new int[64];
   public static ushort[] m314_ChkHomeReset = new ushort[64];
   public static ushort[] m314_ChkHomefast = new ushort[64];
   //10.11.24 add
   public static int[] m314_Helical_Depth = new int[64];
   public static int[] m314_Helical_Pitch = new int[64];

   public static int[] m314_Circular_mode = new int[16];
   public static double[] m314_Circular_Angle = new double[16];
   // add 2010/9/28
   public static ushort[] m314_Compare_channel = new ushort[16];
   public static ushort[] m314_Compare_source = new ushort[16];
   public static ushort[] m314_Compare_outsel = new ushort[16];

   public static ushort[] m314_Compare_pulsewidth = new ushort[16];

   public static ushort[] m314_Compare_GPIO = new ushort[16];

   public static int[] m314_Compare_sel_count = new int[16];

   /// <summary>
   /// short start and end values are limited to -32768..32767, while m314_Compare_sel_count beside
   /// them is int.
   /// </summary>
   public static short[] m314_Compare_start = new short[16];

   public static short[] m314_Compare_end = new short[16];

   public static ushort[] m314_Compare_interval = new ushort[16];
//===========================================================================
   //===============點選default時,Design介面設成default值
   public static ushort alm_logic_Default = 0;        //ADT區   alarm
   /// <summary>
   /// Each scalar default is a single value. Applying one to a whole array takes a loop or
   /// Array.Fill; assigning it alone changes no slot.
   /// </summary>
   public static ushort alm_mode_Default = 0;
   public static ushort inp_logic_Default = 0;        //ADT區   INP
   public static ushort inp_enable_Default = 0;       //ADT區   INP
   public static ushort SVON_logic_Default = 0;       //ADT區   SVON
   public static ushort el_mode_Default = 0;          //ADT區   EL模式
   public static ushort ell_mode_Default = 0;        //ADT區   EL
   public static ushort org_logic_Default = 0;        //ADT區   ORG
   public static ushort ez_logic_Default = 0;         //ADT區   zero
   public static ushort ez_count_Default = 0;
   public static ushort home_move_mode_Default = 0;
   public static ushort ERC_output_Default = 0;       //ADT區   ERC
   public static ushort ltc_logic_Default = 0;        //ADT區   LTC
   public static ushort erc_logic_Default = 0;        //ADT區   ERC
   public static ushort ERC_time_Default = 0;
   public static ushort sd_logic_Default = 0;         //ADT區   SD
   public static ushort SD_enable_Default = 0;
   public static ushort sd_mode_Default = 0;
   public static ushort sd_latch_Default = 0;
   public static ushort Pulse_output_mode_Default = 0;//ADT區   脈衝
   public static ushort Pulse_input_source_Default = 0;//ADT區   脈衝
   public static ushort Pulse_input_mode_Default = 0; //ADT區   脈衝
   public static ushort Pulse_input_logic_Default = 0;//ADT區   脈衝
   /// <summary>
   /// This is the only nonzero default in the pulse group. Stored into a move_ratio slot, ushort 1
   /// widens to double 1.0.
   /// </summary>
   public static ushort move_ratio_Default = 1;       //ADT區   脈衝
   public static ushort INT_enable_Default = 0;       //ADT區   int
   public static ushort int_factor_Default = 0;       //ADT區   int
   public static ushort Soft_Limit_enable_Default = 0;
   public static ushort Soft_Limit_mode_Default = 0;
   /// <summary>
   /// The default is declared ushort even though Soft_Limit_value_P and Soft_Limit_value_N hold
   /// doubles. It can only be a whole number from 0 to 65535, so a negative or fractional value
   /// cannot be stored here.
   /// </summary>
   public static ushort Soft_Limit_value_P_Default = 0;
   public static ushort Soft_Limit_value_N_Default = 0;
   /// <summary>
   /// The ushort type caps these speed defaults at 65535. Assigning 2000 to a double array yields
   /// 2000.0 with no cast.
   /// </summary>
   public static ushort Hw_Speed_Default = 2000;     //ADT區   HW 速度
   public static ushort Jog_Speed_Default = 2000;     //ADT區   HW 速度
   public static ushort step_Speed_Default = 2000;    //ADT區   HW 速度
   public static ushort step_dist_Default = 200;      //ADT區   STEP 距離
   /// <summary>
   /// The circular defaults are ushort while most circular arrays are double, so each default
   /// widens on assignment. None of them can hold a fraction or a negative value.
   /// </summary>
   public static ushort Circular_FirstAxis_Default = 0;         				//存檔  
   public static ushort Circular_SecondAxis_Default = 0;         				//存檔  
   public static ushort Circular_FirstAxis_Center_Default = 0;       				//存檔  
   public static ushort Circular_FirstAxis_End_Default = 0;          				//存檔  
   public static ushort Circular_SecondAxis_Center_Default = 0;      				//存檔  
   public static ushort Circular_SecondAxis_End_Default = 0;         				//存檔  
   public static ushort Circular_Direction_Default = 0;         				//存檔  
   public static ushort Circular_Vel_Default = 0;           					//存檔  

   /// <summary>
   /// The helical defaults are ushort feeding double arrays, so each widens on assignment and
   /// cannot be negative or fractional.
   /// </summary>
   public static ushort Helica_FirstAxis_Center_Default = 0;       				//存檔  
   public static ushort Helica_FirstAxis_End_Default = 0;           			//存檔  
   public static ushort Helica_SecondAxis_Center_Default = 0;      				//存檔  
   public static ushort Helica_SecondAxis_End_Default = 0;         				//存檔  
   public static ushort Helica_ThirdAxis_End_Default = 0;          				//存檔  
   public static ushort Helica_Direction_Default = 0;         				//存檔  
   public static ushort Helica_StartVel_Default = 0;           					//存檔  
   public static ushort Helica_MaxVel_Default = 0;             					//存檔  
   public static ushort Helica_Tacc_Default = 0;               					//存檔  
   public static ushort Helica_Tdec_Default = 0;               					//存檔  

   //==================二點移動相關
   public static ushort Linear_A_ChkSCurve_Default = 0;
   public static ushort Linear_A_Repeat_Default = 0;

   public static ushort Linear_A_StartVel_Default = 0;

   public static ushort Linear_A_MaxVel_Default = 0;

   public static ushort Linear_A_Tacc_Default = 0;

   public static ushort Linear_A_Tdec_Default = 0;

   public static ushort Linear_A_SVacc_Default = 0;

   public static ushort Linear_A_SVdec_Default = 0;

   public static ushort Linear_R_ChkSCurve_Default = 0;

   public static ushort Linear_R_Repeat_Default = 0;

   public static ushort Linear_R_StartVel_Default = 0;

   public static ushort Linear_R_MaxVel_Default = 0;

   public static ushort Linear_R_Tacc_Default = 0;

   public static ushort Linear_R_Tdec_Default = 0;

   public static ushort Linear_R_SVacc_Default = 0;

   public static ushort Linear_R_SVdec_Default = 0;


   public static ushort Continuous_StartVel_Default = 0;        //存檔
   public static ushort Continuous_MaxVel_Default = 0;	        //存檔
   public static ushort Continuous_Tacc_Default = 0;	        //存檔
   public static ushort Continuous_SVacc_Default = 0;	        //存檔
   public static ushort Continuous_SpeedRange_Default = 0;      //存檔
   public static ushort Continuous_ChkSCurve_Default = 0;	    //存檔
   public static ushort Continuous_ChkFixSpeed_Default = 0;	    //存檔

   /// <summary>
   /// These are the only double defaults. 0.1 has no exact binary form, so 0.1 * 3 does not compare
   /// equal to 0.3.
   /// </summary>
   public static double Mpg_TAcc_Default = 0.1;
   public static double Mpg_TDec_Default = 0.1;
   public static double Jog_TAcc_Default = 0.1;
   public static double Jog_TDec_Default = 0.1;
   public static double Step_TAcc_Default = 0.1;
   public static double Step_TDec_Default = 0.1;
   public static ushort Hw_pulseriptmode_Default = 0;
   public static ushort Latch_AxisCounterNo_Default = 0;
   public static ushort Latch_CntMode_Default = 0;
   public static ushort Latch_CntDir_Default = 0;
   //================================================================回原點       HomeMove
   public static ushort HomeMove_StartVel_Default = 0;//存檔
   public static ushort HomeMove_MaxVel_Default = 0;	//存檔
   public static ushort HomeMove_Tacc_Default = 0;	//存檔


//===================連續線性插補     Continuous linear Interpolation

//==================點位移動             PtoP  ABS/REL


   public static ushort Linear_A_Position1_Default = 0;
   public static ushort Linear_A_Position2_Default = 0;
   public static ushort Linear_A_ChkSelect_Default = 0;
   public static ushort Linear_R_Distance_Default = 0;
   public static ushort Linear_R_ChkSelect_Default = 0;
//==================Repeat   PtoP 點位重複

   public static ushort PtoP_A_Repeat_Default = 0;
   public static ushort PtoP_A_ChkSCurve_Default = 0;//實際設定值由程式自動算出
   public static ushort PtoP_R_Repeat_Default = 0;
   public static ushort PtoP_R_ChkSCurve_Default = 0;//實際設定值由程式自動算出
//============latch參數      latch

   public static ushort Latch_InputNo_Default = 0;
   //================COMPARE===========//
   public static ushort Compare_Trigger_or_Auto_Default = 0;
   public static ushort Compare_tigger_Src_Default = 0;
   public static ushort Compare_tigger_Method_Default = 0;
   public static ushort Compare_tigger_Data_Default = 0;
   public static ushort Compare_auto_countno_Default = 0;
   public static ushort Compare_auto_ComparatorNo_Default = 0;
   /// <summary>
   /// Together with PuleWidth (1) and Interval (10) below, this is one of the few compare defaults
   /// that is not 0.
   /// </summary>
   public static ushort Compare_auto_Dir_Default = 1;
   public static ushort Compare_auto_CntMode_Default = 0;
   public static ushort Compare_auto_CntDir_Default = 0;

   /// <summary>
   /// Assigning this ushort default into the uint Compare_auto_TriggerNumber array widens it
   /// implicitly. Values above 65535 can only come from elsewhere.
   /// </summary>
   public static ushort Compare_auto_TriggerNumber_Default = 0;

   /// <summary>
   /// This ushort default widens into the int Compare_auto_StrPos array, but it cannot express a
   /// negative start position.
   /// </summary>
   public static ushort Compare_auto_StrPos_Default = 0;

   public static ushort Compare_auto_PuleWidth_Default = 1;

   public static ushort Compare_auto_Interval_Default = 10;

   /// <summary>
   /// One scalar serves the whole 512-entry PtoP_A_Para array, and PtoP_R_Para_Default serves the
   /// 448-entry PtoP_R_Para the same way. Neither has a per-slot value.
   /// </summary>
   public static ushort PtoP_A_Para_Default = 0;

   public static ushort PtoP_R_Para_Default = 0;

   /// <summary>
   /// This static initializer runs when Global's type initializer runs. If Detect3264 throws, the
   /// first use of Global raises TypeInitializationException, and the class stays unusable for the
   /// rest of the process.
   /// </summary>
   public static string rc3264bit = Detect3264();
}
