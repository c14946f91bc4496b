Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

''' <summary>
''' Test form for one ring. It follows the Step1 to Step8 buttons, then handles relative moves, live
''' status and the latch FIFO of the selected slave IP and axis.
''' </summary>
Friend Class PCI_M114G_M2X4
	Inherits System.Windows.Forms.Form
	Dim hEvent As Integer
	Dim m_Remote4AxesNo As Short 'cmbAxis
	Dim m_SelectedAxisIp As Short 'cmbIP
	Dim m_SelectedRingNo As Short 'cmbRingIP
	Dim m_Baudrate As Short
	Public Delegate Sub ErrorCallback(ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal Code As Short)
	Dim Dlg As ErrorCallback '定義函數指標
	''' <summary>
	''' True once the ring watchdog has been started. Timer1 checks this before reading ring status.
	''' </summary>
	Dim gbolWatchDogFlag As Boolean 'Check that BUTWatchDog is pushed or not
	''' <summary>
	''' True only after B_m114g_initial returned 0.
	''' </summary>
	Dim gbolOpenCard As Boolean = False 'Chheck M114 was opened or not.
	'+++++++++++++++++++++ Status ++++++++++++++++++++
	Dim TimeON As Boolean
	'+++++++++++++++++++++ Move Data +++++++++++++++++
	Dim lReturnCode As Short
	Dim StrVel As Double
	Dim maxVel As Double
	Dim acc As Double
	Dim tacc As Double
	Dim dist As Integer
	Private Sub cmbAxis_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAxis.SelectedIndexChanged
		' The item text is turned into a Short by Option Strict Off. The items are "0" to "3", so
		' text and index match here.
		m_Remote4AxesNo = Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbAxis, CShort(cmbAxis.SelectedIndex))
	End Sub



	Private Sub cmbBaudrate_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbBaudrate.SelectedIndexChanged
		' PARAMETER BAUDERATE :
		' [value]
		' [11]=2.5Mhz
		' [10]=5Mhz
		' [01]=10Mhz.
		' [00]=20HZ
		m_Baudrate = cmbBaudrate.SelectedIndex
	End Sub
	Private Sub cmbIP_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbIP.SelectedIndexChanged
		' Each cmbIP item is the decimal IP text written by cmdchkTable_Click, so the IP itself is
		' stored, not the list position.
		m_SelectedAxisIp = Microsoft.VisualBasic.Compatibility.VB6.GetItemString(cmbIP, CShort(cmbIP.SelectedIndex))

	End Sub
	Private Sub cmbRingNo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRingNo.SelectedIndexChanged
		' Only item "0" exists, so the index is the ring number.
		m_SelectedRingNo = cmbRingNo.SelectedIndex
	End Sub
	'//****************************************************************************
	'//
	'//  FUNCTION NAME: cmdchkTable_Click()
	'//
	'//	ARGUMENTS:
	'//		None.
	'//
	'//	REQUIRMENTS:
	'//		None.
	'//
	'//	WHAT IT DOES:
	'//		To Snapshot the device Table, Set active Table, aand Check IP codes
	'//
	'//		B_mnet_reset_ring
	'//		B_mnet_get_ring_active_table
	'//		B_mnet_start_ring
	'//
	'//	RETURN VALUE: None
	'//
	'//****************************************************************************
	Private Sub cmdchkTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdchkTable.Click
		'Check_Device_Table Click
		Dim ActiveTable(1) As UInteger
		Dim idx As Short

		' The ring is stopped before the table is read and started again afterwards. Keep this
		' order.
		CMNet.B_mnet_reset_ring(m_SelectedRingNo) ' * 1 stop the selected ring
		'* 2 get connected station list
		CMNet.B_mnet_get_ring_active_table(m_SelectedRingNo, ActiveTable(0))
		CMNet.B_mnet_start_ring(m_SelectedRingNo) ' * 3 restart the selected ring

		' With both words zero the old cmbIP entries stay as they were, so the previous IP is
		' still selected.
		If ActiveTable(0) = 0 And ActiveTable(1) = 0 Then
			Call MsgBox("No Device!")
		Else
			cmbIP.Items.Clear()
			' Bit n of ActiveTable(0) marks IP n and bit n of ActiveTable(1) marks IP n+32. For
			' example, ActiveTable(0) = 5 lists IPs 0 and 2.
			For idx = 0 To 63 '前32個 指針為 0 在ActiveTable(0)  後32個 指針為 1 在ActiveTable(1)
				If idx < 32 Then
					If (ActiveTable(0) And (2 ^ idx)) Then
						cmbIP.Items.Add(CStr(idx))
					End If
				Else
					If (ActiveTable(1) And (2 ^ (idx - 32))) Then
						cmbIP.Items.Add(CStr(idx))
					End If
				End If
			Next idx
			' At least one bit was set, so index 0 exists. Setting it raises
			' cmbIP_SelectedIndexChanged, which makes the first found IP the selected slave.
			cmbIP.SelectedIndex = 0
		End If
	End Sub
	'//****************************************************************************
	'Function Name:cmdEnd_Click()
	'Input Parameter : N/A
	'Output parameter:N/A
	'What it Do:Result the Current Ring and the Application.
	'Return Code:
	'//****************************************************************************
	Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click
		'Terminate program
		'Result the current ring and the Application.
		End
	End Sub
	'//****************************************************************************
	'Function Name:cmdInit_Click()
	'Input Parameter : N/A
	'Output parameter:N/A
	'What it Do:Initiate the M-System by calling B_m114g_initial ->B_m114g_open_mnet.
	'In B_m114g_initial,PCI-M114G BIOS will read in the cfg file.
	'Return Code:
	'//****************************************************************************
	Private Sub cmdInit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInit.Click
		'Initialize_PCI-M114G Click
		Dim lCardNum As Short 'M114G cardNumber
		Dim lrtn As Short 'Check the function of the initial fail or not.
		lrtn = CM114g.CS_m114g_initial(lCardNum) ' Initial M114g
		If lrtn = 0 Then
			gbolOpenCard = True
		Else
			' Code 24 shows a no-card message. Any other nonzero code shows its value.
			If lrtn = 24 Then
				Call MsgBox("No PCIM114G Card!!!")
			Else
				Call MsgBox("PCIM114G initial failed, code " & CStr(lrtn))
			End If
		End If
		' The ring is opened only after a successful initial. Card 0 is always the one used.
		If gbolOpenCard = True Then
			CM114g.CS_m114g_open_mnet(0)
		End If
	End Sub
	'//****************************************************************************
	'Function Name:cmdLeft_Click()
	'Input Parameter : N/A
	'Output parameter:N/A
	'What it Do:To Do Relative Move by -Dist from Position.
	'Return Code: M204 calling function  B_mnet_m204_start_tr_move
	'//****************************************************************************
	Private Sub cmdLeft_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLeft.Click
		'Relative Move Backward Click
		lReturnCode = 0
		' Val reads the leading number and gives 0 for text that is not a number. The result is
		' converted to Integer here. cmdLeft sends -dist, so "12000" moves 12000 backward.
		dist = Val(Me.txtDist.Text)
		StrVel = Val(Me.txtStrVel.Text)
		maxVel = Val(Me.txtMaxVel.Text)
		acc = Val(Me.txtAcc.Text)
		tacc = Val(Me.txtTacc.Text)
		'Call the function of B_mnet_m204_start_tr_move
		CMNet.B_mnet_m204_start_tr_move(m_SelectedRingNo, m_SelectedAxisIp, m_Remote4AxesNo, -dist, StrVel, maxVel, acc, tacc)
	End Sub
	'//****************************************************************************
	'Function Name:cmdRight_Click()
	'Input Parameter : N/A
	'Output parameter:N/A
	'What it Do:To Do Relative Move by Dist from Position.
	'Return Code: M204 calling function  B_mnet_m204_start_tr_move
	'//****************************************************************************
	Private Sub cmdRight_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRight.Click
		'Relative Move Forward Click
		lReturnCode = 0
		' Same parsing as cmdLeft_Click, but dist is sent unchanged for a forward move.
		dist = Val(Me.txtDist.Text)
		StrVel = Val(Me.txtStrVel.Text)
		maxVel = Val(Me.txtMaxVel.Text)
		acc = Val(Me.txtAcc.Text)
		tacc = Val(Me.txtTacc.Text)
		'Call the function of B_mnet_m204_start_tr_move
		CMNet.B_mnet_m204_start_tr_move(m_SelectedRingNo, m_SelectedAxisIp, m_Remote4AxesNo, dist, StrVel, maxVel, acc, tacc)

	End Sub
	'//****************************************************************************
	'Function Name:cmdStop_Click()
	'Input Parameter : N/A
	'Output parameter:N/A
	'What it Do:To stop the current operation in time period.
	'Return Code: B_mnet_m204_emg_stop function of M204
	'//****************************************************************************
	Private Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click
		'Emergency Stop Click
		Dim lrtn As Short
		lrtn = 0
		Dim ring As Short
		ring = m_SelectedRingNo
		'Call the function of B_mnet_m204_emg_stop
		lrtn = CMNet.B_mnet_m204_emg_stop(ring, m_SelectedAxisIp, m_Remote4AxesNo) 'stop the axis when motion
	End Sub
	'The program of Latch FIFO Demo is about: Set Latch FIFO then Read latch Data   
	'使用者輕易需求:用Drag & Drop的程式方式可以輕易將M-System 函數整合設定到自己需求的硬體上. 
	'硬體上要求: 在這範列程式中,請依序製作一個速度頻率約為500~1000HZ的脈波,讓輸入信號時時輸入.均可動態顯示出LatchBuffer
	'         的資料與Latch Counter. 在實作時將外部的DPIO輸入接到右側Latch，當訊號進來時,demo程式可以動態顯示.

	'//==========================================================================
	'M204 Demo: Latch FIFO 
	'//==========================================================================
	'//****************************************************************************
	'Function Name:PCI_L112_M1X4_Load()
	'Input Parameter : N/A
	'Output parameter:N/A
	'What it Do:The active nodes Combo Box slection are Initialized.
	'Return Code:
	'//****************************************************************************
	Private Sub PCI_L112_M1X4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		'Active Nodes DIP-SW Setting
		gbolWatchDogFlag = False
		TimeON = False

		m_SelectedAxisIp = 0
		m_Remote4AxesNo = 0
		m_SelectedRingNo = 0
		' Index 3 is the fourth list entry, "20Hz [00]". The next lines select the same entries in
		' the combo boxes.
		m_Baudrate = 3 ' set 10Mhz
		cmbRingNo.SelectedIndex = 0
		cmbAxis.SelectedIndex = 0
		cmbBaudrate.SelectedIndex = 3
		'********Latch FIFO********
		CmbAxisCounterNo.SelectedIndex = 0
		CmbLatchInputNo.SelectedIndex = 0
		CmbCntMode.SelectedIndex = 0
		CmbCntDir.SelectedIndex = 0

	End Sub
	'//****************************************************************************
	'Function Name:Timer1_Tick()
	'Input Parameter : N/A
	'Output parameter:N/A
	'What it Do:
	'Return Code: 
	'//****************************************************************************
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		'Timer1 is used to check current status
		Dim CurrPos, ErrCnt, IO_Sts As Integer
		Dim Motion_Sts As Short
		Dim RingSts As Short
		Dim CmdVal As Integer
		Dim CurrSpd As Double
		Dim TableStr As String
		' This text stays when the com status code is outside 0 to 7.
		TableStr = "Ring is Stop"
		'If the card is always going, it will update current state by read special memory ,if the card is opened.Or destroyed directly. If user wants to read, the function will be used 
		Dim RingNo As Short = m_SelectedRingNo 'Read Current RingController No
		'"The active card will update information of active stutas automatically and will get information by reading current special address of RAM card. Usually, it can be getted by the checking time chart of the interaction communication between CPU and controller by using language as C and Basic and will be changed . _
		If gbolWatchDogFlag = True Then
			CMNet.B_mnet_get_ring_status(RingNo, RingSts)
			LabelRingStatus.Text = RingSts.ToString("X")
			Select Case CMNet.B_mnet_get_com_status(RingNo)
				Case 0
					TableStr = "Ring Disconnected"
				Case 1
					TableStr = "Ring Connected"
				Case 2
					TableStr = "Slave Error"
				Case 3
					TableStr = "Ring is Stop"
				Case 4
					TableStr = "Ring Error occur"
				Case 5
					TableStr = "CPU access Error"
				Case 6
					TableStr = "IO cyclic Error"
				Case 7
					TableStr = "Data com Error"
			End Select
			LabelComStatus.Text = TableStr
		End If
		' Axis status is read only after BUTInitialMode_Click has set TimeON. With Interval 10
		' this runs about every 10 ms.
		If TimeON = True Then
			'///////////////////////////////////////////////////////////////////////////
			'Method of Updating current status for active Card
			RingNo = m_SelectedRingNo 'Read Current RingController No
			CMNet.B_mnet_m204_get_io_status(RingNo, m_SelectedAxisIp, m_Remote4AxesNo, IO_Sts)
			lblIOSts.Text = Hex(IO_Sts)
			CMNet.B_mnet_m204_motion_done(RingNo, m_SelectedAxisIp, m_Remote4AxesNo, Motion_Sts)      'read current motion state
			lblMotionSts.Text = Hex(Motion_Sts)
			CMNet.B_mnet_m204_get_command(RingNo, m_SelectedAxisIp, m_Remote4AxesNo, CmdVal)
			lblCmd.Text = CStr(CmdVal)
			CMNet.B_mnet_m204_get_position(RingNo, m_SelectedAxisIp, m_Remote4AxesNo, CurrPos) 'read current position
			lblPos.Text = CStr(CurrPos)
			CMNet.B_mnet_m204_get_error_counter(RingNo, m_SelectedAxisIp, m_Remote4AxesNo, ErrCnt) 'read current error counter
			lblErr.Text = CStr(ErrCnt)
			CMNet.B_mnet_m204_get_current_speed(RingNo, m_SelectedAxisIp, m_Remote4AxesNo, CurrSpd) 'read current speed
			lblSpd.Text = CStr(CurrSpd)
			Dim m_LatchFIFOLth As Short
			' The FIFO length is read per slave, so no axis number is passed.
			CMNet.B_mnet_m204_get_latch_FIFO_length(RingNo, m_SelectedAxisIp, m_LatchFIFOLth) 'read current latch FIFO length
			Edtlength.Text = CStr(m_LatchFIFOLth)

			Dim m_LatchPosi As Integer
			CMNet.B_mnet_m204_get_latch_data(RingNo, m_SelectedAxisIp, m_Remote4AxesNo, 1, m_LatchPosi)
			lblLatch.Text = CStr(m_LatchPosi)
		End If
	End Sub

	''' <summary>
	''' This is kept only as the target for the watchdog callback, and it does nothing.
	''' </summary>
	Private Sub ERR_Cbk(ByVal RingNo As Short, ByVal SlaveIP As Short, ByVal Code As Short)


	End Sub

	Private Sub ButWatchDog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButWatchDog.Click
		'Start watch dog toneget communication status (111)
		'Watch Dog ON
		'ButWatchDog button
		Dim sa As CM114g.SECURITY_ATTRIBUTES
		'''''''''''''''''''''''
		' SET RING PARAMETER
		' PARAMETER RING    : Ring Number
		' PARAMETER BAUDERATE :
		' [value]
		' [11]=2.5Mhz
		' [10]=5Mhz
		' [01]=10Mhz.
		' [00]=20HZ
		'''''''''''''''''''
		sa.nLength = Marshal.SizeOf(sa)
		sa.lpSecurityDescriptor = 0
		sa.bInheritHandle = 1


		' The ring config takes the baud index chosen in Step 3, so it must be chosen before this
		' button is pressed.
		CMNet.B_mnet_set_ring_config(m_SelectedRingNo, m_Baudrate)
		' Win32 CreateEvent with these arguments makes a manual-reset event that starts
		' unsignaled. The handle is given to the soft watchdog below.
		hEvent = CM114g.CreateEvent(sa, True, False, "")
		'********************************************
		' * Set PROP_QUALITY_PARAM that set good quality parameters
		' * PARAMETER RING    : Ring Number
		' * PARAMETER MODE    : parameter mode
		' * PARAMETER DELAY    : Default 100.
		' * PARAMETER LIMIT: Default: 100.
		'This function sets the parameters for the quality of the slave modules in active
		'nodes, and slave nodes. These slave modules include such things as 7087 A/D output
		'modules.                                   
		CMNet.B_mnet_set_ring_quality_param(m_SelectedRingNo, 100, 200)
		' The delegate is held in a field so it is not collected while the native side may still
		' call it.
		Dlg = AddressOf ERR_Cbk
		CMNet.B_mnet_watchdog_link(m_SelectedRingNo, 3, Dlg)
		CMNet.B_mnet_enable_soft_watchdog(m_SelectedRingNo, hEvent)
		' Setting this flag starts ring status polling in Timer1_Tick.
		gbolWatchDogFlag = True
		'QF060123 when call B_mnet_enable_soft_watchdog, the function will change ring status.So change to initial mode.
	End Sub
	Private Sub BUTInitialMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTInitialMode.Click
		Dim lrtn As Short
		lrtn = 0
		'This function will change the mode of M204 initial mode as AXIS_OFF. 
		Dim ring As Short
		ring = m_SelectedRingNo
		lrtn = CMNet.B_mnet_m204_initial(ring, m_SelectedAxisIp)
		' TimeON is set whatever lrtn returns, so polling starts even if the initial failed.
		TimeON = True

	End Sub

	Private Sub BUTReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTReset.Click
		Dim lrtn As Short
		lrtn = 0
		Dim ring As Short
		ring = m_SelectedRingNo 'Read Current RingController No
		lrtn = CMNet.B_mnet_m204_reset_command(ring, m_SelectedAxisIp, m_Remote4AxesNo)
		lrtn = CMNet.B_mnet_m204_reset_position(ring, m_SelectedAxisIp, m_Remote4AxesNo)
		lrtn = CMNet.B_mnet_m204_reset_error_counter(ring, m_SelectedAxisIp, m_Remote4AxesNo)
		' Only the counter chosen in CmbAxisCounterNo is cleared, not every counter.
		lrtn = CMNet.B_mnet_m204_set_axis_counter_value(ring, m_SelectedAxisIp, CmbAxisCounterNo.SelectedIndex, 0)
	End Sub

	Private Sub BUTSetLatchFIFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTSetLatchFIFO.Click
		Dim ring As Short
		ring = m_SelectedRingNo 'Read Current RingController No
		' Counter mode and direction are set first, then the FIFO is cleared, then the latch
		' source is set. The buffer then starts empty for the new source.
		CMNet.B_mnet_m204_set_axis_counter_param(ring, m_SelectedAxisIp, CmbAxisCounterNo.SelectedIndex, CmbCntMode.SelectedIndex, CmbCntDir.SelectedIndex)
		CMNet.B_mnet_m204_reset_latch_FIFO(ring, m_SelectedAxisIp)
		CMNet.B_mnet_m204_set_FIFO_latch_src(ring, m_SelectedAxisIp, CmbAxisCounterNo.SelectedIndex, CmbLatchInputNo.SelectedIndex, 1)
	End Sub

	Private Sub BUTGetLatchBuffer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTGetLatchBuffer.Click
		Dim i, k, cntr, buffer_size As Short
		' The native call fills this array starting at Latch_Pst(0).
		Dim Latch_Pst(1024) As Integer

		Dim ring As Short
		ring = m_SelectedRingNo 'Read Current RingController No

		ISTLatchPosition0.Items.Clear()
		ISTLatchPosition1.Items.Clear()
		ISTLatchPosition2.Items.Clear()
		ISTLatchPosition3.Items.Clear()

		EdtAxisCounter0.Text = "NULL"
		EdtLatchCounter0.Text = "NULL"
		EdtAxisCounter1.Text = "NULL"
		EdtLatchCounter1.Text = "NULL"
		EdtAxisCounter2.Text = "NULL"
		EdtLatchCounter2.Text = "NULL"
		EdtAxisCounter3.Text = "NULL"
		EdtLatchCounter3.Text = "NULL"

		' All four k are read, and each result goes to column k.
		For k = 0 To 3
			CMNet.B_mnet_m204_get_latch_data_from_buffer(m_SelectedRingNo, m_SelectedAxisIp, k, cntr, buffer_size, Latch_Pst(0))
			' A zero size leaves that column's "NULL" text and its empty list.
			If buffer_size > 0 Then
				If (k = 0) Then
					EdtLatchCounter0.Text = CStr(buffer_size)
					EdtAxisCounter0.Text = "Encoder Axis" & CStr(cntr)
					For i = 0 To buffer_size - 1
						ISTLatchPosition0.Items.Add(CStr(i) & ". " & CStr(Latch_Pst(i)))
					Next
				ElseIf (k = 1) Then
					EdtLatchCounter1.Text = CStr(buffer_size)
					EdtAxisCounter1.Text = "Encoder Axis" & CStr(cntr)
					For i = 0 To buffer_size - 1
						ISTLatchPosition1.Items.Add(CStr(i) & ". " & CStr(Latch_Pst(i)))
					Next
				ElseIf (k = 2) Then
					EdtLatchCounter2.Text = CStr(buffer_size)
					EdtAxisCounter2.Text = "Encoder Axis" & CStr(cntr)
					For i = 0 To buffer_size - 1
						ISTLatchPosition2.Items.Add(CStr(i) & ". " & CStr(Latch_Pst(i)))
					Next
				ElseIf (k = 3) Then
					EdtLatchCounter3.Text = CStr(buffer_size)
					EdtAxisCounter3.Text = "Encoder Axis" & CStr(cntr)
					For i = 0 To buffer_size - 1
						ISTLatchPosition3.Items.Add(CStr(i) & ". " & CStr(Latch_Pst(i)))
					Next
				End If
			End If
		Next
	End Sub

	Private Sub BUTSetAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTSetAxis.Click
		Dim i, lrtn As Short
		Dim ring As Short
		Dim path_axis_config As String
		ring = m_SelectedRingNo 'Read Current RingController No
		'---------------------------------------------
		'Set Axis Parameters
		'---------------------------------------------
		lrtn = 0

		If rdoSetParam.Checked Then
			For i = 0 To 3
				' The same pulse, feedback, ERC, alarm, INP, SD, EL and latch settings go to axes
				' 0 to 3.
				lrtn = CMNet.B_mnet_m204_set_pls_iptmode(ring, m_SelectedAxisIp, i, 2, 0)
				lrtn = CMNet.B_mnet_m204_set_pls_outmode(ring, m_SelectedAxisIp, i, 5)
				lrtn = CMNet.B_mnet_m204_set_feedback_src(ring, m_SelectedAxisIp, i, 0)
				lrtn = CMNet.B_mnet_m204_set_erc(ring, m_SelectedAxisIp, i, 1, 7, 1)
				lrtn = CMNet.B_mnet_m204_set_erc_on(ring, m_SelectedAxisIp, i, 0)
				lrtn = CMNet.B_mnet_m204_set_alm(ring, m_SelectedAxisIp, i, 1, 0)
				lrtn = CMNet.B_mnet_m204_set_inp(ring, m_SelectedAxisIp, i, 0, 1)
				lrtn = CMNet.B_mnet_m204_set_sd(ring, m_SelectedAxisIp, i, 0, 1, 0, 0)
				lrtn = CMNet.B_mnet_m204_set_el(ring, m_SelectedAxisIp, i, 0, 1)
				lrtn = CMNet.B_mnet_m204_reset_position(ring, m_SelectedAxisIp, i)
				lrtn = CMNet.B_mnet_m204_reset_command(ring, m_SelectedAxisIp, i)
				lrtn = CMNet.B_mnet_m204_set_continuous_move(ring, m_SelectedAxisIp, i, 1)
				lrtn = CMNet.B_mnet_m204_set_ltc_logic(ring, m_SelectedAxisIp, i, 1)
			Next i

		Else
			' Any error from the dialog or the file load ends the sub with no message.
			On Error GoTo Errjmp
			OpenFileDialog1.Filter = "Config File(*.cfg)|*.cfg|All Files(*.*)|*.*"
			OpenFileDialog1.DefaultExt = "cfg"
			If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
			path_axis_config = OpenFileDialog1.FileName
			lrtn = CMNet.B_mnet_m204_load_motion_file(ring, m_SelectedAxisIp, path_axis_config)
			' Leaving here means the reset loop below runs only on the Set Axis Parameters path.
			Exit Sub
Errjmp:         Exit Sub

		End If

		' Positions and commands were already reset inside the parameter loop and are reset again
		' here.
		For i = 0 To 3
			lrtn = CMNet.B_mnet_m204_reset_position(ring, m_SelectedAxisIp, i)
			lrtn = CMNet.B_mnet_m204_reset_command(ring, m_SelectedAxisIp, i)
			' This runs for i = 0 and 1 and resets counter i.
			If i <= 1 Then
				lrtn = CMNet.B_mnet_m204_set_axis_counter_value(ring, m_SelectedAxisIp, i, 0)
			End If
		Next
	End Sub

End Class
