''' <summary>
''' The ring calls of the card driver that the form makes: ring 0 and its remote 4-axis slaves.
''' </summary>
Module CMNet
	''' <summary>
	''' Each Declare binds a VB name to the export named in its Alias inside M114G_V1_x64.dll. The
	''' library is only looked up on the first call, so a missing DLL surfaces as a
	''' DllNotFoundException at that call rather than at startup. Every function here takes the ring
	''' number first and returns a Short status from the driver.
	''' </summary>
	Declare Function B_mnet_reset_ring Lib "M114G_V1_x64.dll" Alias "_mnet_reset_ring" (ByVal RingNo As Short) As Short
	Declare Function B_mnet_start_ring Lib "M114G_V1_x64.dll" Alias "_mnet_start_ring" (ByVal RingNo As Short) As Short
	''' <summary>
	''' Table is ByRef, so the driver writes a 32-bit unsigned value straight into the caller's
	''' variable; the value it held before the call is not kept.
	''' </summary>
	Declare Function B_mnet_get_ring_active_table Lib "M114G_V1_x64.dll" Alias "_mnet_get_ring_active_table" (ByVal RingNo As Short, ByRef Table As UInteger) As Short
	''' <summary>
	''' Status is written back as a 16-bit value through the reference, separate from the Short the
	''' function returns.
	''' </summary>
	Declare Function B_mnet_get_ring_status Lib "M114G_V1_x64.dll" Alias "_mnet_get_ring_status" (ByVal RingNo As Short, ByRef Status As Short) As Short
	''' <summary>
	''' Unlike the ring status call, this one has no output parameter, so whatever it reports comes
	''' back only through its Short return value.
	''' </summary>
	Declare Function B_mnet_get_com_status Lib "M114G_V1_x64.dll" Alias "_mnet_get_com_status" (ByVal RingNo As Short) As Short
	Declare Function B_mnet_set_ring_config Lib "M114G_V1_x64.dll" Alias "_mnet_set_ring_config" (ByVal RingNo As Short, ByVal BaudRate As Short) As Short
	Declare Function B_mnet_set_ring_quality_param Lib "M114G_V1_x64.dll" Alias "_mnet_set_ring_quality_param" (ByVal RingNo As Short, ByVal ContinueErr As Short, ByVal ErrRate As Short) As Short
	''' <summary>
	''' The marshaller turns the delegate into a native function pointer but does not keep the
	''' delegate alive. The caller must hold a reference to it for as long as the driver may call
	''' it; otherwise the garbage collector can reclaim it while the link is still in place.
	''' </summary>
	Declare Function B_mnet_watchdog_link Lib "M114G_V1_x64.dll" Alias "_mnet_watchdog_link" (ByVal RingNo As Short, ByVal Mode As Short, ByVal Callback As PCI_M114G_M2X4.ErrorCallback) As Short
	''' <summary>
	''' hEvent is passed by value as a 32-bit Integer.
	''' </summary>
	Declare Function B_mnet_enable_soft_watchdog Lib "M114G_V1_x64.dll" Alias "_mnet_enable_soft_watchdog" (ByVal RingNo As Short, ByVal hEvent As Integer) As Short
	''' <summary>
	''' From here on, calls address one slave by RingNo and SlaveIP, and the per-axis calls add
	''' AxisNo to pick one axis of that slave.
	''' </summary>
	Declare Function B_mnet_m204_initial Lib "M114G_V1_x64.dll" Alias "_mnet_m204_initial" (ByVal RingNo As Short, ByVal SlaveIP As Short) As Short
	''' <summary>
	''' A Declare with no charset modifier marshals strings as ANSI, so the driver receives the path
	''' in the system code page; characters outside it cannot reach the driver intact.
	''' </summary>
	Declare Function B_mnet_m204_load_motion_file Lib "M114G_V1_x64.dll" Alias "_mnet_m204_load_motion_file" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal FilePath As String) As Short
	Declare Function B_mnet_m204_set_pls_iptmode Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_pls_iptmode" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Mode As Short, ByVal Inverse As Short) As Short
	Declare Function B_mnet_m204_set_pls_outmode Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_pls_outmode" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Mode As Short) As Short
	Declare Function B_mnet_m204_set_feedback_src Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_feedback_src" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Src As Short) As Short
	Declare Function B_mnet_m204_set_erc Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_erc" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Logic As Short, ByVal OnTime As Short, ByVal Mode As Short) As Short
	Declare Function B_mnet_m204_set_erc_on Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_erc_on" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal OnOff As Short) As Short
	Declare Function B_mnet_m204_set_alm Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_alm" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Logic As Short, ByVal Mode As Short) As Short
	Declare Function B_mnet_m204_set_inp Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_inp" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Enable As Short, ByVal Logic As Short) As Short
	Declare Function B_mnet_m204_set_sd Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_sd" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Enable As Short, ByVal Logic As Short, ByVal Latch As Short, ByVal Mode As Short) As Short
	Declare Function B_mnet_m204_set_el Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_el" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Mode As Short, ByVal Logic As Short) As Short
	Declare Function B_mnet_m204_set_continuous_move Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_continuous_move" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Enable As Short) As Short
	Declare Function B_mnet_m204_set_ltc_logic Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_ltc_logic" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Logic As Short) As Short
	''' <summary>
	''' Dist is a signed 32-bit count passed by value, while the start speed, the maximum speed and
	''' both ramp times are Doubles.
	''' </summary>
	Declare Function B_mnet_m204_start_tr_move Lib "M114G_V1_x64.dll" Alias "_mnet_m204_start_tr_move" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal Dist As Integer, ByVal StrVel As Double, ByVal MaxVel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Short
	Declare Function B_mnet_m204_emg_stop Lib "M114G_V1_x64.dll" Alias "_mnet_m204_emg_stop" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short) As Short
	''' <summary>
	''' The done state comes back through Status, not through the return value, which stays the
	''' call's status code.
	''' </summary>
	Declare Function B_mnet_m204_motion_done Lib "M114G_V1_x64.dll" Alias "_mnet_m204_motion_done" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByRef Status As Short) As Short
	''' <summary>
	''' The I/O state of the axis is written as one 32-bit Integer, so callers test individual bits
	''' of that value.
	''' </summary>
	Declare Function B_mnet_m204_get_io_status Lib "M114G_V1_x64.dll" Alias "_mnet_m204_get_io_status" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByRef Status As Integer) As Short
	Declare Function B_mnet_m204_get_command Lib "M114G_V1_x64.dll" Alias "_mnet_m204_get_command" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByRef Cmd As Integer) As Short
	''' <summary>
	''' Command, position and error counter (this line and its neighbours) are all read as signed
	''' 32-bit Integers written through the reference.
	''' </summary>
	Declare Function B_mnet_m204_get_position Lib "M114G_V1_x64.dll" Alias "_mnet_m204_get_position" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByRef Pos As Integer) As Short
	Declare Function B_mnet_m204_get_error_counter Lib "M114G_V1_x64.dll" Alias "_mnet_m204_get_error_counter" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByRef ErrCnt As Integer) As Short
	''' <summary>
	''' Speed is the only reading returned as a Double.
	''' </summary>
	Declare Function B_mnet_m204_get_current_speed Lib "M114G_V1_x64.dll" Alias "_mnet_m204_get_current_speed" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByRef Speed As Double) As Short
	Declare Function B_mnet_m204_reset_command Lib "M114G_V1_x64.dll" Alias "_mnet_m204_reset_command" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short) As Short
	Declare Function B_mnet_m204_reset_position Lib "M114G_V1_x64.dll" Alias "_mnet_m204_reset_position" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short) As Short
	Declare Function B_mnet_m204_reset_error_counter Lib "M114G_V1_x64.dll" Alias "_mnet_m204_reset_error_counter" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short) As Short
	''' <summary>
	''' Counter settings take CntNo instead of AxisNo, so they address a counter of the slave rather
	''' than an axis.
	''' </summary>
	Declare Function B_mnet_m204_set_axis_counter_param Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_axis_counter_param" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal CntNo As Short, ByVal Mode As Short, ByVal Dir As Short) As Short
	Declare Function B_mnet_m204_set_axis_counter_value Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_axis_counter_value" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal CntNo As Short, ByVal Value As Integer) As Short
	''' <summary>
	''' The latch FIFO calls address the whole slave and have no axis argument; clearing the FIFO is
	''' separate from choosing its sources.
	''' </summary>
	Declare Function B_mnet_m204_reset_latch_FIFO Lib "M114G_V1_x64.dll" Alias "_mnet_m204_reset_latch_FIFO" (ByVal RingNo As Short, ByVal SlaveIP As Short) As Short
	''' <summary>
	''' Enable switches the pairing of counter CntNo with latch input LatchNo on or off, which
	''' decides which counter is captured when that input fires.
	''' </summary>
	Declare Function B_mnet_m204_set_FIFO_latch_src Lib "M114G_V1_x64.dll" Alias "_mnet_m204_set_FIFO_latch_src" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal CntNo As Short, ByVal LatchNo As Short, ByVal Enable As Short) As Short
	''' <summary>
	''' The current number of FIFO entries is written into Length.
	''' </summary>
	Declare Function B_mnet_m204_get_latch_FIFO_length Lib "M114G_V1_x64.dll" Alias "_mnet_m204_get_latch_FIFO_length" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByRef Length As Short) As Short
	Declare Function B_mnet_m204_get_latch_data Lib "M114G_V1_x64.dll" Alias "_mnet_m204_get_latch_data" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal AxisNo As Short, ByVal LatchNo As Short, ByRef Pos As Integer) As Short
	''' <summary>
	''' CntNo, Size and Data are all written by the driver, so one call reports which counter an
	''' entry came from along with its value.
	''' </summary>
	Declare Function B_mnet_m204_get_latch_data_from_buffer Lib "M114G_V1_x64.dll" Alias "_mnet_m204_get_latch_data_from_buffer" (ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal LatchNo As Short, ByRef CntNo As Short, ByRef Size As Short, ByRef Data As Integer) As Short
End Module
