using System;
using System.Windows.Forms;
using System.Management;

namespace M114g
{
    public partial class CM114g
    {
        //  DLL 檔名
        //  DLL file name
        const string card_dllname = "M114G_V1_x64.dll";

        //+----------------------------------------------------------------------+
        //| Windows API                                                          |
        //+----------------------------------------------------------------------+
        //  使用  Windows API 的 WaitForSingleObject  必須事先定義下列For VC 的結構。
        //  該結構定義打開的有名信號量和運行此進程的安全設定
        //  When using the API of WaitForSingleObject by Windows, 
        //  You should define the following For-VC structure(SECURITY_ATTRIBUTES) beforehand.
        //  (This structure define the pwnerless semaphores that will be opened 
        //   and the secure setting that will implement this process) 
        public struct SECURITY_ATTRIBUTES
        {
            public Int32 nLength;
            public Int32 lpSecurityDescriptor;
            public Int32 bInheritHandle;
        }


        //  線程定義 INFINITE
        //  Waiting infinitely
        public static uint INFINITE = 0xFFFFFFFF;

        //  WaitForSingleObject 的回傳值
        //  The return value of WaitForSingleObject ( Trigger Event )
        public static int WAIT_OBJECT_0 = 0; // Event 被觸發 ( Event triggered )

        //  中斷發生時呼叫的使用者函式
        //  User function called when an interrupt occurs
        public delegate void InterruptDelegate(Int16 IntAxisNoInCard);

        //  WaitForSingleObject : 
        //  等待 -> [Handle ( Event Handle )] 觸發
        //  第二個參數 -> Windows timer 計時器
        [System.Runtime.InteropServices.DllImport("Kernel32", EntryPoint = "WaitForSingleObject", ExactSpelling = true, SetLastError = true)]
        public static extern Int32 WaitForSingleObject(IntPtr handle, // handle to object
            Int32 milliseconds // time-out interval
        );

        //  CreateEvent 用來產生新的 Event
        //  BManualReset->是否自動 Reset(上次所有的 Event Flag 清除 )
        //  BIintialState->初始狀態是非
        [System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint = "CreateEvent")]
        public static extern IntPtr CreateEvent(ref CM114g.SECURITY_ATTRIBUTES lpEventAttributes, Boolean bManualReset, Boolean bInitialState, string lpName);

        //  Reset/Set Evand for CreateEvent
        [System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint = "ResetEvent")]
        public static extern bool ResetEvent(IntPtr hEvent);

        /// <summary>
        /// SetEvent and ResetEvent are declared without SetLastError, so Marshal.GetLastWin32Error
        /// cannot be relied on after a false return from either; only WaitForSingleObject in this
        /// class requests last-error capture.
        /// </summary>
        [System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint = "SetEvent")]
        public static extern bool SetEvent(IntPtr hEvent);

        //+----------------------------------------------------------------------+
        //| API                                                                  |
        //+----------------------------------------------------------------------+         
        //' 初始化運動卡
        //' card initialize
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_initial")]
        public static extern Int16 CS_m114g_initial(ref Int16 existCards);

        //' 關閉運動卡及清除記憶體
        //' Close motion card and clear memory
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_close")]
        public static extern Int16 CS_m114g_close();

        //' 讀取卡片的 IRQ Channel
        //' Read IRQ Channel number of the board
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_irq_channel")]
        public static extern Int16 CS_m114g_get_irq_channel(Int16 cardNo, ref UInt16 irq_no);

        //' 讀取卡片的 BASE Address
        //' Read BASE Address by board (PCI bus)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_base_addr")]
        public static extern Int16 CS_m114g_get_base_addr(Int16 cardNo, ref UInt16 base_addr);

        //' 由檔案自動設定與運動卡相關的參數
        //' Set state of the motion axis from files that usr defines
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_config_from_file")]
        public static extern Int16 CS_m114g_config_from_file(string file_name);

        //' 讀取卡的狀態
        //' Get Card State by Card NO
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_card_status")]
        public static extern Int16 CS_m114g_get_card_status(Int16 CardNo, ref UInt16 card_sts);

        //' 設定控制卡上 LED 指示燈的亮/暗
        //' Ctrl brightness/darkness of the LED lamp
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_card_led")]
        public static extern Int16 CS_m114g_set_card_led(Int16 CardNo, Int16 led_status);

        //' 檢查梯型速度曲線規劃參數的有效性
        //' Check the validity of Trapezoid speed curve configuration
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_check_s_vel")]
        public static extern Int16 CS_m114g_check_s_vel(double Dist, double StrVel, double MaxVel, double Tacc,
            double Tdec, double SVacc, double SVdec, ref double new_MaxVel, ref double new_SVacc, ref double new_SVdec);

        //' 讀取MNET對應的控制晶片位址是從 CPU 的哪裡開始
        //' Get the CPU memory start address for MNET
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_mnet_addr")]
        public static extern Int16 CS_m114g_get_mnet_addr(Int16 cardNo, ref UInt32 base_addr);

        //' 打開位於相對應CPU記憶體位址之MNET設備存取權限
        //' Open the accessing function of MNET
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_open_mnet")]
        public static extern Int16 CS_m114g_open_mnet(Int16 cardNo);

        //' 設定 MNET 的鮑率
        //' Set the baud rate of MNET
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_mnet_baudrate")]
        public static extern Int16 CS_m114g_set_mnet_baudrate(Int16 cardNo, byte Baudrate);

        //' 啟動/關閉 中斷功能
        //' Enable/Disable the interrupt function
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_int_control")]
        public static extern Int16 CS_m114g_int_control(UInt16 cardNo, UInt16 intFlag);

        //' 設定所有要起動中斷訊號的中斷因子
        //' Set interrupt factor for increasing interrupt event(EXP:EMG signal) 
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_int_factor")]
        public static extern Int16 CS_m114g_set_int_factor(Int16 AxisNo, UInt32 int_factor);

        //' 取得作業系統事件物件連接點
        //' Get the OS event object handle pointers on the separate cards
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_int_enable")]
        public static extern Int16 CS_m114g_int_enable(Int16 CardNo, ref IntPtr phEvent);

        //' 關閉系統中斷處理
        //' Close the system of interrupt handling
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_int_disable")]
        public static extern Int16 CS_m114g_int_disable(Int16 CardNo);

        //' 讀取中斷旗標狀態，讀取之同時清除中斷旗標
        //' Read the state of the interrupt flags
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_int_status")]
        public static extern Int16 CS_m114g_get_int_status(Int16 AxisNo, ref UInt32 error_int_status, ref UInt32 event_int_status);

        //' 連結卡片中的中斷訊號發生時之處理函式
        //' Interrupt function for users to define
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_link_interrupt")]
        public static extern Int16 CS_m114g_link_interrupt(Int16 CardNo, InterruptDelegate lpInterruptFunc);

        //' 設定脈波輸出模式
        //' Set pulse type for pulse output
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_pls_outmode")]
        public static extern Int16 CS_m114g_set_pls_outmode(Int16 AxisNo, Int16 pls_outmode);

        //' 設定脈波輸入訊號型態
        //' Set pulse type for pulse input
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_pls_iptmode")]
        public static extern Int16 CS_m114g_set_pls_iptmode(Int16 AxisNo, Int16 pls_iptmode, Int16 pls_logic);

        //' 設定回授脈波來源
        //' Set feedback position source of position counter
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_feedback_src")]
        public static extern Int16 CS_m114g_set_feedback_src(Int16 AxisNo, Int16 Src);

        //' 設定尋找原點時的相關參數
        //' Set relative parameter during finding origin
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_home_config")]
        public static extern Int16 CS_m114g_set_home_config(Int16 AxisNo, Int16 home_mode,
            Int16 org_logic, Int16 ez_logic, Int16 ez_count, Int16 erc_out);

        //' 設定以回原點模式進行驅動
        //' Set the mechanism of run to origin of the axis
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_home_move")]
        public static extern Int16 CS_m114g_home_move(Int16 AxisNo, double StrVel, double MaxVel, double Tacc);

        //' 設定以脫離原點模式，使軸遠離原點
        //' Set the mode  to leave from the original point of the axis
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_escape_home")]
        public static extern Int16 CS_m114g_escape_home(Int16 AxisNo, double StrVel, double MaxVel, double Tacc);

        //' 設定自動回原點模式 (Servo ON 後到達原點)
        //' Use the automatic  origin  fining  function  to  move  axis to original position(After Servo Motor On)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_home_search")]
        public static extern Int16 CS_m114g_home_search(Int16 AxisNo, double StrVel, double MaxVel, double Tacc, double ORGOffset);

        //' 進行相對座標位置驅動，脈波為梯型
        //' Trapezoid speed for relative moving by pulse command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_move")]
        public static extern Int16 CS_m114g_start_tr_move(Int16 AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 進行絕對座標位置驅動，脈波為梯型
        //' Trapezoid speed for absolute moving by pulse command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_move")]
        public static extern Int16 CS_m114g_start_ta_move(Int16 AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 進行相對座標位置驅動，脈波為S型
        //' S-curve speed for relative moving by pulse command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_move")]
        public static extern Int16 CS_m114g_start_sr_move(Int16 AxisNo, double Dist, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 進行絕對座標位置驅動，脈波為S型
        //' S-curve speed for absolute moving by pulse command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_move")]
        public static extern Int16 CS_m114g_start_sa_move(Int16 AxisNo, double Pos, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 設定電子齒輪功能 (比例倍率)
        //' Set electric gear
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_move_ratio")]
        public static extern Int16 CS_m114g_set_move_ratio(Int16 AxisNo, double move_ratio);

        //' 更改運動中目標座標位置
        //' Change the absolute position during axis moving
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_p_change")]
        public static extern Int16 CS_m114g_p_change(Int16 AxisNo, double NewPos);

        //' 空轉脈波 
        //' Reverse pulses rotation for Backlash Compensation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_backlash_comp")]
        public static extern Int16 CS_m114g_backlash_comp(Int16 AxisNo, Int16 BCompPulse);

        //' 震動抑制 
        //' Suppression vibration for load moving during forward and reverse motion
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_suppress_vibration")]
        public static extern Int16 CS_m114g_suppress_vibration(Int16 AxisNo, UInt16 ReverseTime, UInt16 ForwardTime);

        //' 設定idle脈波
        //' Setting idle pulses
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_idle_pulse")]
        public static extern Int16 CS_m114g_set_idle_pulse(Int16 AxisNo, Int16 idl_pulse);

        //' 設定以速度1模式進行驅動
        //' Constant speed 1 mode for velocity pulse command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_tv_move")]
        public static extern Int16 CS_m114g_tv_move(Int16 AxisNo, double StrVel, double MaxVel, double Tacc);

        //' 設定以速度2模式進行驅動
        //' Constant speed 2 mode for velocity pulse command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_sv_move")]
        public static extern Int16 CS_m114g_sv_move(Int16 AxisNo, double StrVel, double MaxVel, double Tacc, double SVacc);

        //' 更改運動中目標速度 
        //' Change velocity curve during axis moving in trapezoid mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_v_change")]
        public static extern Int16 CS_m114g_v_change(Int16 AxisNo, double NewVel, double Time);

        //' 馬達減速停止 
        //' Deceleration to stop
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_sd_stop")]
        public static extern Int16 CS_m114g_sd_stop(Int16 AxisNo, double Tdec);

        //' 觸發馬達立即停止 (不減速)
        //' Emergency stop
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_emg_stop")]
        public static extern Int16 CS_m114g_emg_stop(Int16 AxisNo);

        //' 設定新的最大速度之頻率範圍
        //' Set new max speed range by fixing mode for velocity pulse command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_fix_speed_range")]
        public static extern Int16 CS_m114g_fix_speed_range(Int16 AxisNo, double MaxVel);

        //' 解除最大速度範圍之固定
        //' Destroy new max speed range by fixing mode for velocity pulse command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_unfix_speed_range")]
        public static extern Int16 CS_m114g_unfix_speed_range(Int16 AxisNo);

        //' 觀看目前Profile運動的速度
        //' Get current speed for axis moving in trapezoid mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_current_speed")]
        public static extern Int16 CS_m114g_get_current_speed(Int16 AxisNo, ref double speed);

        //' 檢查速度規劃是否正確
        //' Check the validity of Trapezoid speed curve configuration
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_verify_speed")]
        public static extern Int16 CS_m114g_verify_speed(double StrVel, double MaxVel, ref double minAccT, ref double maxAccT, double MaxSpeed);

        //' 在兩軸獨立的梯型速度曲線下進行 2 軸 XY 相對座標直線驅動
        //' Start trapezoid moving motion for relative coordinate of 2-axis XY linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_move_xy")]
        public static extern Int16 CS_m114g_start_tr_move_xy(Int16 CardNo, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下進行 2 軸 XY 絕對座標直線驅動
        //' Start trapezoid moving motion for absolute coordinate of 2-axis XY linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_move_xy")]
        public static extern Int16 CS_m114g_start_ta_move_xy(Int16 CardNo, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的S型速度曲線下進行 2 軸 XY 相對座標直線驅動
        //' Start S-curve moving motion for relative coordinate of 2-axis XY linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_move_xy")]
        public static extern Int16 CS_m114g_start_sr_move_xy(Int16 CardNo, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的S型速度曲線下進行 2 軸 XY 絕對座標直線驅動
        //' Start S-curve moving motion for absolute coordinate of 2-axis XY linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_move_xy")]
        public static extern Int16 CS_m114g_start_sa_move_xy(Int16 CardNo, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸 ZU 的梯型速度曲線下進行 2 軸 ZU 相對座標直線驅動 
        //' Start trapezoid moving motion for relative coordinate of 2-axis ZU linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_move_zu")]
        public static extern Int16 CS_m114g_start_tr_move_zu(Int16 CardNo, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸 ZU 的梯型速度曲線下進行 2 軸 ZU 絕座標絕對座標驅動
        //' Start trapezoid moving motion for absolute coordinate of 2-axis ZU linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_move_zu")]
        public static extern Int16 CS_m114g_start_ta_move_zu(Int16 CardNo, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸 ZU 的S型速度曲線下進行 2 軸 ZU 相對座標驅動
        //' Start S-curve moving motion for relative coordinate of 2-axis ZU linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_move_zu")]
        public static extern Int16 CS_m114g_start_sr_move_zu(Int16 CardNo, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸 ZU 的S型速度曲線下進行 2 軸 ZU 絕座標絕對座標驅動
        //' Start S-curve moving motion for absolute coordinate of 2-axis ZU linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_move_zu")]
        public static extern Int16 CS_m114g_start_sa_move_zu(Int16 CardNo, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸相對座標直線驅動
        //' Start trapezoid moving motion for relative coordinate of 2-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_line2")]
        public static extern Int16 CS_m114g_start_tr_line2(Int16 CardNo, Int16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);
        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸絕對座標直線驅動
        //' Start trapezoid moving motion for absolute coordinate of 2-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_line2")]
        public static extern Int16 CS_m114g_start_ta_line2(Int16 CardNo, Int16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec);
        //' 在兩軸獨立的S型速度曲線下，進行 2 軸相對座標直線驅動
        //' Start S-curve moving motion for relative coordinate of 2-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_line2")]
        public static extern Int16 CS_m114g_start_sr_line2(Int16 CardNo, Int16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的S型速度曲線下，進行 2 軸絕對座標直線驅動
        //' Start S-curve moving motion for absolute coordinate of 2-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_line2")]
        public static extern Int16 CS_m114g_start_sa_line2(Int16 CardNo, Int16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在步進馬達用的梯型速度曲線下，進行 3 軸相對座標直線驅動
        //' Start trapezoid moving motion for relative coordinate of 3-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_line3")]
        public static extern Int16 CS_m114g_start_tr_line3(Int16 CardNo, Int16[] AxisArray, double DistX, double DistY, double DistZ, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在步進馬達用的梯型速度曲線下，進行 3 軸絕對座標直線驅動
        //' Start trapezoid moving motion for absolute coordinate of 3-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_line3")]
        public static extern Int16 CS_m114g_start_ta_line3(Int16 CardNo, Int16[] AxisArray, double PosX, double PosY, double PosZ, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在步進馬達用的S型速度曲線下，進行 3 軸相對座標直線驅動
        //' Start S-curve moving motion for relative coordinate of 3-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_line3")]
        public static extern Int16 CS_m114g_start_sr_line3(Int16 CardNo, Int16[] AxisArray, double DistX, double DistY, double DistZ, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在步進馬達用的S型速度曲線下，進行 3 軸絕對座標直線驅動
        //' Start S-curve moving motion for absolute coordinate of 3-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_line3")]
        public static extern Int16 CS_m114g_start_sa_line3(Int16 CardNo, Int16[] AxisArray, double PosX, double PosY, double PosZ, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在步進馬達用的梯型速度曲線下，進行 4 軸相對座標直線驅動
        //' Start trapezoid moving motion for relative coordinate of 4-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_line4")]
        public static extern Int16 CS_m114g_start_tr_line4(Int16 CardNo, double DistX, double DistY, double DistZ,
            double DistU, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在步進馬達用的梯型速度曲線下，進行 4 軸絕對座標直線驅動
        //' Start trapezoid moving motion for absolute coordinate of 4-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_line4")]
        public static extern Int16 CS_m114g_start_ta_line4(Int16 CardNo, double PosX, double PosY, double PosZ, 
            double PosU, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在步進馬達用的S型速度曲線下，進行 4 軸相對座標直線驅動
        //' Start S-curve moving motion for relative coordinate of 4-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_line4")]
        public static extern Int16 CS_m114g_start_sr_line4(Int16 CardNo, double DistX, double DistY, double DistZ,
            double DistU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在步進馬達用的S型速度曲線下，進行 4 軸絕對座標直線驅動
        //' Start S-curve moving motion for absolute coordinate of 4-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_line4")]
        public static extern Int16 CS_m114g_start_sa_line4(Int16 CardNo, double PosX, double PosY, double PosZ,
            double PosU, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 給定起點、終點座標及半徑及方向來計算對應的圓心座標
        //' Get the center of an arc from its start point, end point, radius and direction
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_center")]
        public static extern Int16 CS_m114g_get_center(double Sx, double Sy, double Ex, double Ey, double Radius, UInt16 DIR, ref double Cx, ref double Cy);

        //' 在兩軸獨立的固定半徑梯型速度曲線下進行 2 軸圓心座標圓弧驅動
        //' Start trapezoid moving motion for absolute coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_a_arc_xy")]
        public static extern Int16 CS_m114g_start_a_arc_xy(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double MaxVel);

        //' 在兩軸獨立的半徑不固定梯型速度曲線下進行 2 軸偏移座標圓弧驅動
        //' Start trapezoid moving motion for relative coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_r_arc_xy")]
        public static extern Int16 CS_m114g_start_r_arc_xy(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double MaxVel);

        //' 圓心座標圓弧驅動 (Z與U調用)
        //' Start trapezoid moving motion for absolute coordinate of 2-axis arc interpolation with ZU axes
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_a_arc_zu")]
        public static extern Int16 CS_m114g_start_a_arc_zu(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double MaxVel);

        //' 偏移座標圓弧驅動 (Z與U調用)
        //' Start trapezoid moving motion for relative coordinate of 2-axis arc interpolation with ZU axes
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_r_arc_zu")]
        public static extern Int16 CS_m114g_start_r_arc_zu(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double MaxVel);

        //' 在步進馬達用的固定半徑梯型速度曲線下，進行 2 軸偏移座標圓弧驅動
        //' Start trapezoid moving motion for relative coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_r_arc2")]
        public static extern Int16 CS_m114g_start_r_arc2(Int16 CardNo, Int16[] AxisArray, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double MaxVel);

        //' 在步進馬達用的固定半徑梯型速度曲線下，進行 2 軸圓心座標圓弧驅動
        //' Start trapezoid moving motion for absolute coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_a_arc2")]
        public static extern Int16 CS_m114g_start_a_arc2(Int16 CardNo, Int16[] AxisArray, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double MaxVel);

        //' 利用三點座標計算圓心座標圓弧參數
        //' Compute the Arc data from 3 points
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_arc_data_from_3points")]
        public static extern Int16 CS_m114g_get_arc_data_from_3points(double x0, double y0, double x1, double y1, double x2, double y2, ref double Cx, ref double Cy, ref UInt16 Dir);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸偏移座標圓弧驅動
        //' Start trapezoid moving motion for relative coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_arc2")]
        public static extern Int16 CS_m114g_start_tr_arc2(Int16 CardNo, Int16[] AxisArray, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸圓心座標圓弧驅動
        //' Start trapezoid moving motion for absolute coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_arc2")]
        public static extern Int16 CS_m114g_start_ta_arc2(Int16 CardNo, Int16[] AxisArray, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的S型速度曲線下，進行 2 軸偏移座標圓弧驅動
        //' Start S-curve moving motion for relative coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_arc2")]
        public static extern Int16 CS_m114g_start_sr_arc2(Int16 CardNo, Int16[] AxisArray, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的S型速度曲線下，進行 2 軸圓心座標圓弧驅動
        //' Start S-curve moving motion for absolute coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_arc2")]
        public static extern Int16 CS_m114g_start_sa_arc2(Int16 CardNo, Int16[] AxisArray, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸偏移座標 Z 軸與圓弧軸同動作驅動
        //' Start trapezoid moving motion for relative coordinate of 2-axis arc interpolation(help by Z axis,same action)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_arc_xy")]
        public static extern Int16 CS_m114g_start_tr_arc_xy(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸圓心座標 Z 軸與圓弧軸同動作驅動
        //' Start trapezoid moving motion for absolute coordinate of 2-axis arc interpolation(help by Z axis,same action)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_arc_xy")]
        public static extern Int16 CS_m114g_start_ta_arc_xy(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸偏移座標 Z 軸與圓弧軸為 S 型速度曲線驅動
        //' Start S-curve moving motion for relative coordinate of 2-axis arc interpolation(help by Z axis,S-curve moving)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_arc_zu")]
        public static extern Int16 CS_m114g_start_tr_arc_zu(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸圓心座標 Z 軸與圓弧軸為 S 型速度曲線驅動
        //' Start S-curve moving motion for absolute coordinate of 2-axis arc interpolation(help by Z axis,S-curve moving)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_arc_zu")]
        public static extern Int16 CS_m114g_start_ta_arc_zu(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的 S 型速度曲線下，進行 2 軸偏移座標 Z 軸與圓弧軸為同動作驅動
        //' Start S-curve moving motion for relative coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_arc_xy")]
        public static extern Int16 CS_m114g_start_sr_arc_xy(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的 S 型速度曲線下，進行 2 軸圓心座標 Z 軸與圓弧軸為同動作驅動
        //' Start S-curve moving motion for absolute coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_arc_xy")]
        public static extern Int16 CS_m114g_start_sa_arc_xy(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的 S 型速度曲線下，進行 2 軸偏移座標 Z 軸與圓弧軸為 S 型速度曲線驅動
        //' Start S-curve moving motion for relative coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_arc_zu")]
        public static extern Int16 CS_m114g_start_sr_arc_zu(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的 S 型速度曲線下，進行 2 軸圓心座標 Z 軸與圓弧軸為 S 型速度曲線驅動
        //' Start S-curve moving motion for absolute coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_arc_zu")]
        public static extern Int16 CS_m114g_start_sa_arc_zu(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸偏移座標 Z 軸為獨立相對座標移動、圓弧軸為同動作驅動
        //' Start trapezoid moving motion for relative coordinate of 2-axis arc interpolation(help by Z axis,independent moving)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_arc_xyz")]
        public static extern Int16 CS_m114g_start_tr_arc_xyz(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸圓心座標 Z 軸為獨立絕對座標移動、圓弧軸為同動作驅動
        //' Start trapezoid moving motion for absolute coordinate of 2-axis arc interpolation(help by Z axis,independent moving)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_arc_xyz")]
        public static extern Int16 CS_m114g_start_ta_arc_xyz(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, double PosZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的 S 型速度曲線下，進行 2 軸偏移座標 Z 軸為獨立相對座標移動、圓弧軸為同動作驅動
        //' Start S-curve moving motion for relative coordinate of 2-axis arc interpolation(help by Z axis,independent moving)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_arc_xyz")]
        public static extern Int16 CS_m114g_start_sr_arc_xyz(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的 S 型速度曲線下，進行 2 軸圓心座標 Z 軸為獨立絕對座標移動、圓弧軸為同動作驅動
        //' Start S-curve moving motion for absolute coordinate of 2-axis arc interpolation(help by Z axis,independent moving)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_arc_xyz")]
        public static extern Int16 CS_m114g_start_sa_arc_xyz(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, double PosZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 設定 Pulser 的運動方式與輸入訊號的方向
        //' Set the mechanism of moving motion of the Pulser and direction of input signal
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_pulser_iptmode")]
        public static extern Int16 CS_m114g_set_pulser_iptmode(Int16 AxisNo, Int16 InputMode, Int16 Inverse);

        //' 設定 Pulser 速度來驅動軸移動
        //' The moving speed of the axis is set by Pulser
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_pulser_vmove")]
        public static extern Int16 CS_m114g_pulser_vmove(Int16 AxisNo, double SpeedLimit);

        //' 設定 Pulser 脈波數來驅動軸移動
        //' The moving distance of the axis is set by Pulser
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_pulser_pmove")]
        public static extern Int16 CS_m114g_pulser_pmove(Int16 AxisNo, double Dist, double SpeedLimit);

        //' 設定 Pulser 來執行原點復歸
        //' Doing the action of origin resumption for Pulser
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_pulser_home_move")]
        public static extern Int16 CS_m114g_pulser_home_move(Int16 AxisNo, Int16 HomeType, double SpeedLimit);

        //' 設定 Pulser 的 pdv 與 pmg ⊿
        //' Set Pulser count parameter pdv/pmg
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_pulser_ratio")]
        public static extern Int16 CS_m114g_set_pulser_ratio(Int16 AxisNo, Int16 PDV, Int16 PMG);

        //' 設定多功能輸出 (MOF) 之線性比較功能
        //' Set multi-function output(MOF) runs galvano scan
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_mof_config")]
        public static extern Int16 CS_m114g_set_mof_config(Int16 CardNo, Int16 MOF_mode);

        //' 取得 [多功能輸出]( MOF ) 目前的設定模式
        //' Get [multi-function output]( MOF ) current control mode of card
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_mof_status")]
        public static extern Int16 CS_m114g_get_mof_status(Int16 CardNo, ref UInt16 MOF_sts);

        //' 取消 [多功能輸出]( MOF ) 所有功能
        //' Cancel  [multi-function output]( MOF ) current control mode of card
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_disable_mof")]
        public static extern Int16 CS_m114g_disable_mof(Int16 CardNo);

        //' 啟動 [多功能輸出]( MOF ) 設定之模式
        //' Active the specify mode of [multi-function output]( MOF )
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_enable_mof")]
        public static extern Int16 CS_m114g_enable_mof(Int16 CardNo);

        //' 設定 [多功能輸出]( MOF )要執行之模式
        //' Configure the specify mode of [multi-function output]( MOF )
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_mof_mode")]
        public static extern Int16 CS_m114g_set_mof_mode(Int16 CardNo, Int16 MOF_mode);

        //' 進行手搖輪(MPG)模式運動
        //' Manual mode of pulse generator(MPG)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_manual_mpg")]
        public static extern Int16 CS_m114g_manual_mpg(Int16 CardNo, Int16 MPG_axis_sel);

        //' 設定[手搖輪](MOF)MPG的速度控制(S型)
        //' Setup [multi-function output]( MOF ) MPG mode motion velocity curve's parameters for S-curve motion
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_mof_mpg_velocity")]
        public static extern Int16 CS_m114g_set_mof_mpg_velocity(Int16 AxisNo, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 設定[手搖輪](MOF)單步走時的步進脈波數
        //' Setup [multi-function output]( MOF ) STEP mode motion pulse count
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_mof_step_distance")]
        public static extern Int16 CS_m114g_set_mof_step_distance(Int16 AxisNo, double step_dist);

        //' 設定[手搖輪](MOF)單步走時的速度控制(S型)
        //' Setup [multi-function output]( MOF ) STEP mode motion velocity curve's parameters for S-curve motion
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_mof_step_velocity")]
        public static extern Int16 CS_m114g_set_mof_step_velocity(Int16 AxisNo, double StrVel, double MaxVel, double Tacc, double Tdec, Int16 feedrate);

        //' 設定[手搖輪](MOF)JOG的速度控制(S型)
        //' Setup [multi-function output]( MOF ) JOG mode motion velocity curve's parameters for S-curve motion
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_mof_jog_velocity")]
        public static extern Int16 CS_m114g_set_mof_jog_velocity(Int16 AxisNo, double StrVel, double MaxVel, double Tacc, double Tdec, Int16 feedrate);

        //' 確認軸運動是否停止
        //' Check the state of motion done or not for specified axis
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_motion_done")]
        public static extern Int16 CS_m114g_motion_done(Int16 AxisNo);

        //' 啟動/關閉 ALM 訊號，ALM 時限定為平滑停止
        //' Enable/Disable the ALM signal, and set ALM mode as "Smooth-stop"
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_alm")]
        public static extern Int16 CS_m114g_set_alm(Int16 AxisNo, Int16 alm_logic, Int16 alm_mode);

        //' 啟動 EL 訊號功能
        //' Set the EL mode of axis when moving to the limit (EL) position
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_el")]
        public static extern Int16 CS_m114g_set_el(Int16 AxisNo, Int16 el_mode);

        //' 啟動/關閉 INP 訊號功能
        //' Enable/Disable the INP and set INP valid logic level by axis
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_inp")]
        public static extern Int16 CS_m114g_set_inp(Int16 AxisNo, Int16 inp_enable, Int16 inp_logic);

        //' 啟動/關閉 ERC 訊號輸出功能為 低態有效/高態有效或不輸出
        //' Enable/Disable the ERC output and set ERC valid logic level and output time by axis 
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_erc")]
        public static extern Int16 CS_m114g_set_erc(Int16 AxisNo, Int16 erc_logic, Int16 erc_on_time);

        //' 啟動/關閉 SV 訊號硬體讀取功能
        //' Enable/Disable read the hardware of servo ready(SV) input signal 
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_servo")]
        public static extern Int16 CS_m114g_set_servo(Int16 AxisNo, Int16 on_off);

        //' 啟動/關閉 SD 訊號及設定 SD 訊號之模式
        //' Enable/Disable the SD input signal and set the SD signal logic and latch logic
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_sd")]
        public static extern Int16 CS_m114g_set_sd(Int16 AxisNo, Int16 enable, Int16 sd_logic, Int16 sd_latch, Int16 sd_mode);

        //' 設定 RALM 訊號功能
        //' Enable/Disable the RALM input to decelerate axis for stop
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_ralm")]
        public static extern Int16 CS_m114g_set_ralm(Int16 AxisNo, Int16 on_off);

        //' 當 ERC 設定為自動輸出時, 設定 ERC 動作狀態
        //' Set the ERC action state when ERC is set to automatic output
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_auto_erc")]
        public static extern Int16 CS_m114g_set_auto_erc(Int16 AxisNo, Int16 auto_erc_logic);

        //' 啟動 ERC 訊號輸出
        //' Active the output of ERC signal by card
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_erc_on")]
        public static extern Int16 CS_m114g_set_erc_on(Int16 AxisNo, Int16 on_off);

        //' 啟動/關閉 ELL 訊號 (on_off=0 時動作狀態為 OFF);(on_off=1 時動作狀態為 ON)
        //' Enable/Disable the relative ELL signal by axis ( on_off = 0 to act OFF ) ( on_off = 1 to act ON )
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_ell")]
        public static extern Int16 CS_m114g_set_ell(Int16 AxisNo, Int16 ell_logic);

        //' 讀取 I/O 狀態緩存器, 讀取時不會清除訊號相對之緩存器 
        //' Read the status of I/O function via registers and Register read, no register  clear 
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_io_status")]
        public static extern Int16 CS_m114g_get_io_status(Int16 AxisNo, ref UInt16 io_sts);

        //' 讀取由PC計算的目前位置
        //' Calculate the command position of axis by pulse value while system (PC) receives a command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_position")]
        public static extern Int16 CS_m114g_get_position(Int16 AxisNo, ref double pos);

        //' 重設由PC計算的目前位置
        //' Re-setting the command position of axis
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_position")]
        public static extern Int16 CS_m114g_set_position(Int16 AxisNo, double pos);

        //' 讀取PC已下達但尚未執行的脈波數
        //' Read the pulse value of the unexecuted command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_command")]
        public static extern Int16 CS_m114g_get_command(Int16 AxisNo, ref Int32 cmd);

        //' 重設由PC計算的目前指令脈波
        //' Re-setting the pulse value of command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_command")]
        public static extern Int16 CS_m114g_set_command(Int16 AxisNo, Int32 cmd);

        //' 讀取伺服移動實際脈波值與誤差脈波差異值
        //' Read the error pulse between command and actual position
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_error_counter")]
        public static extern Int16 CS_m114g_get_error_counter(Int16 AxisNo, ref Int16 error);

        //' 重設命令脈波與實際回授脈波值與誤差脈波差異值
        //' Clear the error pulses between command and actual position
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_reset_error_counter")]
        public static extern Int16 CS_m114g_reset_error_counter(Int16 AxisNo);

        //' 讀取通用計數器
        //' Get the value of general counter function
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_general_counter")]
        public static extern Int16 CS_m114g_get_general_counter(Int16 AxisNo, ref double CntValue);

        //' 設定計數計數器
        //' Set counting source counter and reset the counter value
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_general_counter")]
        public static extern Int16 CS_m114g_set_general_counter(Int16 AxisNo, Int16 CntSrc, double CntValue);

        //' 讀取目標位置。此值是到達終點位置的值而非目前的指令脈波值
        //' Read the target position of axis: the final position value is the target position instead of the present pulse value of command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_target_pos")]
        public static extern Int16 CS_m114g_get_target_pos(Int16 AxisNo, ref double pos);

        //' reset 目標位置。此功能可用在直線及圓弧補間中
        //' Re-setting the target position of axis(interpolation)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_reset_target_pos")]
        public static extern Int16 CS_m114g_reset_target_pos(Int16 AxisNo, double pos);

        //' 讀取目標位置到目前指令脈波值的剩餘脈波數。此功能可用在直線及圓弧補間中
        //' Read the remain value of command pulse when on interpolation 
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_rest_command")]
        public static extern Int16 CS_m114g_get_rest_command(Int16 AxisNo, ref Int32 rest_command);
        
        //' 根據減速停車速度計算出目前聲改移動到目標點(依照減速停車處理)速度山線所需脈波 
        //' Calculate the remain pulses by present status and deceleration-stop mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_check_rdp")]
        public static extern Int16 CS_m114g_check_rdp(Int16 AxisNo, ref Int32 rdp_command);

        //' 設定對應PC pulse值的軟體極限值
        //' Set PC Soft-Limit value to restrict the travel range of the axis
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_soft_limit")]
        public static extern Int16 CS_m114g_set_soft_limit(Int16 AxisNo, Int32 PLimit, Int32 NLimit);

        //' 啟動 PC Soft-Limit 功能
        //' Enable the specify Soft-Limit mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_enable_soft_limit")]
        public static extern Int16 CS_m114g_enable_soft_limit(Int16 AxisNo, Int16 Action);

        //' 關閉 PC Soft-Limit 功能
        //' Disable PC Soft-Limit function
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_disable_soft_limit")]
        public static extern Int16 CS_m114g_disable_soft_limit(Int16 AxisNo);

        //' 啟動/關閉 誤差過大 功能
        //' Enable PC Error-Counter compare function
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_error_counter_check")]
        public static extern Int16 CS_m114g_set_error_counter_check(Int16 AxisNo, Int16 Tolerance, Int16 On_Off);

        //' 設定位置鎖定 logic
        //' Set the logic of position lock
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_ltc_logic")]
        public static extern Int16 CS_m114g_set_ltc_logic(Int16 AxisNo, Int16 ltc_logic);

        //' 讀取鎖定位置的緩存器值。此函式與CS_m114g_set_ltc_logic配合使用
        //' Get the latch position of axes when Latch Timing is triggered(RESET or EXP)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_latch_data")]
        public static extern Int16 CS_m114g_get_latch_data(Int16 AxisNo, Int16 LatchNo, ref double Pos);

        //' 設定內部位置計數器比較器功能
        //' Set the compare condition of position compare source is position counter
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_general_comparator")]
        public static extern Int16 CS_m114g_set_general_comparator(Int16 AxisNo, Int16 CmpSrc, Int16 CmpMethod, Int16 CmpAction, double Data);

        //' 設定外部編碼器比較器功能
        //' Set the compare condition of position compare source is external encoder feedback 
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_trigger_comparator")]
        public static extern Int16 CS_m114g_set_trigger_comparator(Int16 AxisNo, Int16 CmpSrc, Int16 CmpMethod, double Data);

        //' 開啟TTL訊號的觸發輸出功能
        //' Enable the trigger output function of TTL signal
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_trigger_type")]
        public static extern Int16 CS_m114g_set_trigger_type(Int16 AxisNo, Int16 TriggerType);

        //' 讀取比較器之比較位置。可在運動期間及停止時讀取
        //' Read the content of comparator
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_check_compare_data")]
        public static extern Int16 CS_m114g_check_compare_data(Int16 AxisNo, Int16 CompType, ref double Pos);

        //' 讀取比較器位置緩存器內容,判斷比較結果
        //' Read the status of position comparator 
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_check_compare_status")]
        public static extern Int16 CS_m114g_check_compare_status(Int16 AxisNo, ref UInt16 cmp_sts);

        //' 設定建構CMP內容
        //' Set the AUTO mode of TTL pulse is triggered by position counter 
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_auto_compare")]
        public static extern Int16 CS_m114g_set_auto_compare(Int16 AxisNo, Int16 SelectSrc);

        //' 建構一個待比較之Function
        //' Construct a continuous comparison data to generate TTL output by a range
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_build_compare_function")]
        public static extern Int16 CS_m114g_build_compare_function(Int16 AxisNo, double Start, double End, double Interval);

        //' 以TableArray的內容建構CMP Function
        //' Construct a continuous comparison data to generated TTL output by a table
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_build_compare_table")]
        public static extern Int16 CS_m114g_build_compare_table(Int16 AxisNo, ref double TableArray, Int32 Size);

        //' 在梯型速度曲線等速段時，改變速度
        //' Active the resampling function to change the velocity during constant speed area(in interpolation)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_cmp_v_change")]
        public static extern Int16 CS_m114g_cmp_v_change(Int16 AxisNo, double Res_Dist, double OldVel, double NewVel, double Time);

        //' 設定是否要使用連續補間運動模式
        //' Setting logic for continuous Interpolation moving mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_continuous_move")]
        public static extern Int16 CS_m114g_set_continuous_move(Int16 AxisNo, Int16 conti_logic);

        //' 詢問馬達是否停在定位點內 ( 連續定位專用 ) 最後一線正在執行的資料
        //' Check the movement is whether already in the  range of setting position for continuous line2 function(TR motion)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_check_continuous_buffer")]
        public static extern Int16 CS_m114g_check_continuous_buffer(Int16 AxisNo);

        //' 詢問馬達執行的緩衝狀態 ( 連續定位專用, 不限直還補間 )
        //' Check the status of Continuous motion buffer
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_get_continuous_buffer_status")]
        public static extern Int16 CS_m114g_get_continuous_buffer_status(Int16 AxisNo);
        
        //' 設定連繿補間(含TRJ及CON)時軸與軸之間的參數控制
        //' Set the options for synchronous motion(CON,TR mode : inner option)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_sync_option")]
        public static extern Int16 CS_m114g_set_sync_option(Int16 AxisNo, Int16 sync_stop_on, Int16 cstop_out, Int16 sync_option1, Int16 sync_option2);

        //' 當啟動CON模式，玩一段動作後自己停下來
        //' Stops the CON continuous linear moving of the card.
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_sync_stop_mode")]
        public static extern Int16 CS_m114g_set_sync_stop_mode(Int16 AxisNo, Int16 stop_mode);

        //' ===[選項1]=== 設定所有動作為梯型速度曲線 ( 兩軸獨立運動時使用 )
        //' Set parameters of trapezoid motion for relative coordinate of any-axis(2 to 8-axes) by group mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_tr_move_all")]
        public static extern Int16 CS_m114g_set_tr_move_all(Int16 TotalAxes, Int16[] AxisArray, ref double DistA, ref double StrVelA, ref double MaxVelA, ref double TaccA, ref double TdecA);

        //' 設定所有動作為梯型速度曲線 ( 兩軸獨立運動時使用 )
        //' Set parameters of the trapezoid motion for absolute coordinate of any-axis(2 to 8-axes) by group mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_ta_move_all")]
        public static extern Int16 CS_m114g_set_ta_move_all(Int16 TotalAxes, Int16[] AxisArray, ref double PosA, ref double StrVelA, ref double MaxVelA, ref double TaccA, ref double TdecA);

        //' 設定所有動作為S速度曲線 ( 兩軸獨立運動時使用 )
        //' Set parameters of the S-curve motion for relative coordinate of any-axis(2 to 8-axes) by group mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_sr_move_all")]
        public static extern Int16 CS_m114g_set_sr_move_all(Int16 TotalAxes, Int16[] AxisArray, ref double DistA, ref double StrVelA, ref double MaxVelA, ref double TaccA, ref double TdecA, ref double SVaccA, ref double SVdecA);

        //' 設定所有動作為S速度曲線 ( 兩軸獨立運動時使用 )
        //' Set parameters of the S-curve motion for absolute coordinate of any-axis(2 to 8-axes) by group mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_set_sa_move_all")]
        public static extern Int16 CS_m114g_set_sa_move_all(Int16 TotalAxes, Int16[] AxisArray, ref double PosA, ref double StrVelA, ref double MaxVelA, ref double TaccA, ref double TdecA, ref double SVaccA, ref double SVdecA);

        //' 啟動所有軸運動
        //' Start  ALL axes for independent moving(Any-Axis X to Y motion)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_move_all")]
        public static extern Int16 CS_m114g_start_move_all(Int16 FirstAxisNo);

        //' 停止所有軸運動
        //' Stop ALL axes for independent moving
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_stop_move_all")]
        public static extern Int16 CS_m114g_stop_move_all(Int16 FirstAxisNo);

        //' 啟動/關閉 TTL 訊號輸出功能
        //' Enable/Disable the TTL signal output
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_enable_ttl_output")]
        public static extern Int16 CS_m114g_enable_ttl_output(Int16 CardNo, Int16 enable);

        //' 設定 TTL 訊號狀態
        //' Configure TTL signal by watchdog timer function and set the different level by pulse command
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_ttl_output")]
        public static extern Int16 CS_m114g_ttl_output(Int16 CardNo, Int16 Ch_No, Int16 value);

        //' 讀取 TTL 輸入訊號狀態
        //' Read the value of the input from TTL IN2/TTL IN3 by hardware of card
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_ttl_input")]
        public static extern Int16 CS_m114g_ttl_input(Int16 CardNo, ref Int16 input_sts);

        //' 讀取 驅動器訊號狀態
        //' Read the status of the input from axis signal by hardware of card
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_axis_input")]
        public static extern Int16 CS_m114g_axis_input(Int16 CardNo, ref Int16 input_sts);

        //' 寫入軸的數位 I/O 輸出
        //' write the value of output from axis signal bu hardware of card
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_axis_output")]
        public static extern Int16 CS_m114g_axis_output(Int16 CardNo, Int16 Ch_No, Int16 value);

        //' 圓心座標圓弧驅動 ( 連續寫法 ) 單動作
        //' Execution the continuous command for  absolute coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_arc_xy_conti")]
        public static extern Int16 CS_m114g_start_ta_arc_xy_conti(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 偏移座標圓弧驅動 ( 連續寫法 ) 單動作
        //' Execution the continuous command for  relative coordinate of 2-axis arc interpolation (to the same action by Z axis)
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_arc_xy_conti")]
        public static extern Int16 CS_m114g_start_tr_arc_xy_conti(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在步進馬達用的固定半徑梯型速度曲線下，進行 2 軸偏移座標圓弧驅動 ( 連續寫法 ) 單動作
        //' Execution the continuous command for  relative coordinate of 2-axis arc interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_arc2_conti")]
        public static extern Int16 CS_m114g_start_tr_arc2_conti(Int16 CardNo, Int16[] AxisArray, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在步進馬達用的固定半徑梯型速度曲線下，進行 2 軸圓心座標圓弧驅動 ( 連續寫法 ) 單動作
        //' Execution the continuous command for  absolute coordinate of 2-axis arc  interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_arc2_conti")]
        public static extern Int16 CS_m114g_start_ta_arc2_conti(Int16 CardNo, Int16[] AxisArray, double Cx, double Cy, double Ex, double Ey, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸偏移座標圓弧驅動 ( 連續寫法 ) 單動作 ( 半徑不固定且 Z 軸與圓弧軸為同動作驅動 ) 
        //' Execution the continuous command for  relative coordinate of 2-axis arc interpolation to the same condition by Z axis
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_arc_xyz_conti")]
        public static extern Int16 CS_m114g_start_tr_arc_xyz_conti(Int16 CardNo, double OffsetCx, double OffsetCy, double OffsetEx, double OffsetEy, double DistZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸圓心座標圓弧驅動 ( 連續寫法 ) 單動作 ( 半徑不固定且 Z 軸與圓弧軸為同動作驅動 ) 
        //' Execution the continuous command for  absolute coordinate of 2-axis arc interpolation to the same condition by Z axis
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_arc_xyz_conti")]
        public static extern Int16 CS_m114g_start_ta_arc_xyz_conti(Int16 CardNo, double Cx, double Cy, double Ex, double Ey, double PosZ, Int16 DIR, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸相對座標直線驅動 (  ¡)
        //' Execution the continuous command for relative coordinate of 2-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_line2_conti")]
        public static extern Int16 CS_m114g_start_tr_line2_conti(Int16 CardNo, Int16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的梯型速度曲線下，進行 2 軸絕對座標直線驅動 (  ¡)
        //' Execution the continuous command for  absolute coordinate of 2-axis linear interpolation
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_ta_line2_conti")]
        public static extern Int16 CS_m114g_start_ta_line2_conti(Int16 CardNo, Int16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 在兩軸獨立的S型速度曲線下，進行 2 軸相對座標直線驅動 (  ¡)
        //' Execution the command for relative coordinate of 2-axis linear interpolation by S-curve
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sr_line2_conti")]
        public static extern Int16 CS_m114g_start_sr_line2_conti(Int16 CardNo, Int16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 在兩軸獨立的S型速度曲線下，進行 2 軸絕對座標直線驅動 (  ¡)
        //' Execution the command for absolute coordinate of 2-axis linear interpolation by S-curve
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_sa_line2_conti")]
        public static extern Int16 CS_m114g_start_sa_line2_conti(Int16 CardNo, Int16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 消除所有在羅製中的梯型或S型曲線( 非連續定位法專用 )
        //' Cancel any contintinous motion function by trapezoidal or S-curve
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_cancel_continuous_buffer")]
        public static extern Int16 CS_m114g_cancel_continuous_buffer(Int16 AxisNo);

        //' 群組(6軸以上)運行直線( Line )function by relative position and trapezoidal speed,  多群組,梯型加速,XY相對軸
        //' Execution 2-axis(above) linear interpolation and relative mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_start_tr_line2_group")]
        public static extern Int16 CS_m114g_start_tr_line2_group(Int16 CardNo, byte GroupNo, Int16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 指動同步開始動作直線驅動函數(two axis),相對座標,舊版
        //' Generate the same command which allow axes to run linear motion in relative coordinate system under synchronous mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_sync_start_tr_line2")]
        public static extern Int16 CS_m114g_sync_start_tr_line2(Int16 CardNo, Int16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 指動同步開始動作直線驅動函數(two axis),絕對座標,舊版
        //' Generate the same command which allow axes to run linear motion in absolute coordinate system under synchronous mode
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_sync_start_ta_line2")]
        public static extern Int16 CS_m114g_sync_start_ta_line2(Int16 CardNo, Int16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec);

        //' 指動同步開始動作直線驅動函數(two axis),相對座標,S-curve,新版
        //' Generate the same command which allow axes to run linear motion in relative coordinate system under synchronous mode in S-curve.
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_sync_start_sr_line2")]
        public static extern Int16 CS_m114g_sync_start_sr_line2(Int16 CardNo, Int16[] AxisArray, double DistX, double DistY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);

        //' 指動同步開始動作直線驅動函數(two axis),絕對座標,S-curve,新版
        //' Generate the same command which allow axes to run linear motion in absolute coordinate system under synchronous mode in S-curve.
        [System.Runtime.InteropServices.DllImport(card_dllname, EntryPoint = "_m114g_sync_start_sa_line2")]
        public static extern Int16 CS_m114g_sync_start_sa_line2(Int16 CardNo, Int16[] AxisArray, double PosX, double PosY, double StrVel, double MaxVel, double Tacc, double Tdec, double SVacc, double SVdec);
    }
}
