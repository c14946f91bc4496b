''' <summary>
''' The jobs of the ring test, clicked through the form as a user does. The ring keeps its
''' state between tests, so they run one at a time.
''' </summary>
Public Class RingTests
	' Pumps the form's messages (Timer1 included) until Done is true, at most 10 s.
	Private Shared Sub WaitFor(ByVal Done As Func(Of Boolean))
		' The deadline is 10 seconds out. WaitFor returns quietly on timeout, so a stalled
		' condition shows up as a failure of the assertion that follows, not here.
		Dim t As Date = Now.AddSeconds(10)
		Do Until Done() Or Now > t
			' The test runs on the thread that created the form, so DoEvents is what lets Timer1
			' ticks and click handlers update the labels while the loop waits.
			Application.DoEvents()
			Threading.Thread.Sleep(10)
		Loop
	End Sub

	Private Shared Function Opened() As PCI_M114G_M2X4
		Dim f As New PCI_M114G_M2X4
		f.Show()
		' Initial must run before the device table check, which fills cmbIP with the slave IPs
		' found on the ring.
		f.cmdInit.PerformClick()
		f.cmdchkTable.PerformClick()
		Return f
	End Function

	' Steps 1 to 8 on the first slave, with fast moves.
	Private Shared Function Ready() As PCI_M114G_M2X4
		Dim f As PCI_M114G_M2X4 = Opened()
		f.ButWatchDog.PerformClick()
		f.BUTInitialMode.PerformClick()
		f.BUTSetAxis.PerformClick()
		' The maximum speed is set after the setup clicks so that later moves finish quickly;
		' Stop_ends_the_move_before_its_end lowers it again to 5000 so the move can be caught
		' midway.
		f.txtMaxVel.Text = "100000"
		Return f
	End Function

	Private Shared Sub Move(ByVal f As PCI_M114G_M2X4, ByVal Dist As String, ByVal Button As Button, ByVal Pos As String)
		f.txtDist.Text = Dist
		Button.PerformClick()
		' The wait needs both the target position and zero speed, so a move is counted as ended
		' rather than just passing the value. For example, 12000 right and then 2000 left waits
		' for 10000.
		WaitFor(Function() f.lblPos.Text = Pos And f.lblSpd.Text = "0")
	End Sub

	' Clicks a button that shows a message box, closes the box as the user does and returns its
	' text (Mono's message box keeps it in msgbox_text).
	Private Shared Function Answer(ByVal Button As Button) As String
		Dim Text As String = Nothing
		' The timer ticks on this thread inside the message box's modal loop; closing the box ends
		' PerformClick.
		Dim t As New Timer With {.Interval = 50}
		AddHandler t.Tick, Sub()
			For Each Box As Form In Application.OpenForms
				If Box.GetType().Name = "MessageBoxForm" Then
					Text = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)
					Box.Close()
					Exit For
				End If
			Next
		End Sub
		t.Start()
		Button.PerformClick()
		' Text stays Nothing if no message box appeared before the click returned.
		t.Dispose()
		Return Text
	End Function

	<Fact> Public Sub Initial_without_a_card_says_so()
		' The previous value is saved and restored after the click, so tests that run later still
		' see the card.
		Dim Cards As String = Environment.GetEnvironmentVariable("CARD_STUB_CARDS")
		Environment.SetEnvironmentVariable("CARD_STUB_CARDS", "0")
		Dim f As New PCI_M114G_M2X4
		f.Show()
		Dim Text As String = Answer(f.cmdInit)
		Environment.SetEnvironmentVariable("CARD_STUB_CARDS", Cards)
		Assert.Equal("No PCIM114G Card!!!", Text)
	End Sub

	<Fact> Public Sub Initial_opens_the_ring_and_its_slave()
		Assert.Equal({"0"}, Opened().cmbIP.Items.Cast(Of String)())
	End Sub

	<Fact> Public Sub Device_table_lists_the_slave_IPs_of_the_setting()
		Environment.SetEnvironmentVariable("CARD_STUB_RING_IPS", "5,40")
		Dim f As PCI_M114G_M2X4 = Opened()
		' The setting is cleared right after Opened because the IPs are read during the table
		' check. The combo then shows the first IP, 5.
		Environment.SetEnvironmentVariable("CARD_STUB_RING_IPS", Nothing)
		Assert.Equal({"5", "40"}, f.cmbIP.Items.Cast(Of String)())
		Assert.Equal("5", f.cmbIP.Text)
	End Sub

	<Fact> Public Sub Watchdog_shows_the_ring_connected()
		Dim f As PCI_M114G_M2X4 = Opened()
		f.ButWatchDog.PerformClick()
		WaitFor(Function() f.LabelComStatus.Text = "Ring Connected")
		Assert.Equal("Ring Connected", f.LabelComStatus.Text)
	End Sub

	<Fact> Public Sub Initial_mode_starts_the_live_status()
		Dim f As PCI_M114G_M2X4 = Opened()
		f.BUTInitialMode.PerformClick()
		WaitFor(Function() f.lblSpd.Text <> "")
		Assert.Equal("0", f.lblSpd.Text)
		Assert.NotEqual("", f.lblMotionSts.Text)
	End Sub

	<Fact> Public Sub Set_axis_clears_the_counters()
		Dim f As PCI_M114G_M2X4 = Ready()
		Move(f, "3000", f.cmdRight, "3000")
		f.BUTSetAxis.PerformClick()
		WaitFor(Function() f.lblCmd.Text = "0")
		Assert.Equal("0", f.lblPos.Text)
	End Sub

	<Fact> Public Sub Moves_are_relative()
		Dim f As PCI_M114G_M2X4 = Ready()
		Move(f, "12000", f.cmdRight, "12000")
		Move(f, "2000", f.cmdLeft, "10000")
		Assert.Equal("10000", f.lblCmd.Text)
	End Sub

	<Fact> Public Sub Stop_ends_the_move_before_its_end()
		Dim f As PCI_M114G_M2X4 = Ready()
		f.txtMaxVel.Text = "5000"
		f.cmdRight.PerformClick()
		' Val gives 0 for empty text, so the wait holds until the axis is past 1000.
		WaitFor(Function() Val(f.lblPos.Text) > 1000)
		f.cmdStop.PerformClick()
		WaitFor(Function() f.lblSpd.Text = "0")
		' The upper bound of 11999 shows that the axis stopped short of the end of its move.
		Assert.InRange(CInt(f.lblPos.Text), 1000, 11999)
	End Sub

	<Fact> Public Sub Reset_clears_the_counters()
		Dim f As PCI_M114G_M2X4 = Ready()
		Move(f, "12000", f.cmdRight, "12000")
		f.BUTReset.PerformClick()
		WaitFor(Function() f.lblPos.Text = "0")
		Assert.Equal({"0", "0", "0"}, {f.lblCmd.Text, f.lblPos.Text, f.lblErr.Text})
	End Sub

	<Fact> Public Sub Latch_FIFO_holds_one_entry_per_move_end()
		Dim f As PCI_M114G_M2X4 = Ready()
		f.BUTSetLatchFIFO.PerformClick()
		Move(f, "12000", f.cmdRight, "12000")
		Move(f, "2000", f.cmdLeft, "10000")
		' Two moves give two FIFO entries, so the length 2 is awaited before the buffer is read.
		WaitFor(Function() f.Edtlength.Text = "2")
		f.BUTGetLatchBuffer.PerformClick()
		Assert.Equal({"0. 12000", "1. 10000"}, f.ISTLatchPosition0.Items.Cast(Of String)())
		Assert.Equal("Encoder Axis0", f.EdtAxisCounter0.Text)
	End Sub

	<Fact> Public Sub Latch_buffer_fills_the_column_of_its_input()
		Dim f As PCI_M114G_M2X4 = Ready()
		f.cmbAxis.SelectedIndex = 1
		f.CmbAxisCounterNo.SelectedIndex = 1
		f.CmbLatchInputNo.SelectedIndex = 1
		f.BUTSetLatchFIFO.PerformClick()
		Move(f, "12000", f.cmdRight, "12000")
		WaitFor(Function() f.Edtlength.Text = "1")
		' The latch input is set back to 0 before the read, yet the entry still lands in column 1,
		' the input it was latched from. Column 0's counter shows NULL.
		f.CmbLatchInputNo.SelectedIndex = 0
		f.BUTGetLatchBuffer.PerformClick()
		Assert.Equal({"0. 12000"}, f.ISTLatchPosition1.Items.Cast(Of String)())
		Assert.Equal({"Encoder Axis1", "NULL"}, {f.EdtAxisCounter1.Text, f.EdtAxisCounter0.Text})
	End Sub
End Class
