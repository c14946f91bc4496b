<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PCI_M114G_M2X4
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdEnd As System.Windows.Forms.Button
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents cmdRight As System.Windows.Forms.Button
	Public WithEvents cmdStop As System.Windows.Forms.Button
	Public WithEvents cmdLeft As System.Windows.Forms.Button
	Public WithEvents txtDist As System.Windows.Forms.TextBox
	Public WithEvents txtStrVel As System.Windows.Forms.TextBox
    Public WithEvents cmbAxis As System.Windows.Forms.ComboBox
	Public WithEvents cmbIP As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents lblIOSts As System.Windows.Forms.Label
	Public WithEvents lblMotionSts As System.Windows.Forms.Label
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents lblCmd As System.Windows.Forms.Label
	Public WithEvents lblPos As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdInit As System.Windows.Forms.Button
    Public WithEvents cmdchkTable As System.Windows.Forms.Button
    Public WithEvents cmbRingNo As System.Windows.Forms.ComboBox
    Public WithEvents cmbBaudrate As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtTacc = New System.Windows.Forms.TextBox
        Me.txtAcc = New System.Windows.Forms.TextBox
        Me.txtMaxVel = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdRight = New System.Windows.Forms.Button
        Me.cmdStop = New System.Windows.Forms.Button
        Me.cmdLeft = New System.Windows.Forms.Button
        Me.txtDist = New System.Windows.Forms.TextBox
        Me.txtStrVel = New System.Windows.Forms.TextBox
        Me.cmbAxis = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblIOSts = New System.Windows.Forms.Label
        Me.lblMotionSts = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblCmd = New System.Windows.Forms.Label
        Me.lblPos = New System.Windows.Forms.Label
        Me.cmbIP = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdInit = New System.Windows.Forms.Button
        Me.cmdchkTable = New System.Windows.Forms.Button
        Me.cmbRingNo = New System.Windows.Forms.ComboBox
        Me.cmbBaudrate = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButWatchDog = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LabelRingStatus = New System.Windows.Forms.Label
        Me.LabelComStatus = New System.Windows.Forms.Label
        Me.BUTInitialMode = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblLatch = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.BUTReset = New System.Windows.Forms.Button
        Me.lblSpd = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblErr = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.EdtLatchCounter3 = New System.Windows.Forms.Label
        Me.EdtAxisCounter3 = New System.Windows.Forms.Label
        Me.EdtLatchCounter2 = New System.Windows.Forms.Label
        Me.EdtLatchCounter1 = New System.Windows.Forms.Label
        Me.EdtLatchCounter0 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmbCntDir = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.CmbCntMode = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ISTLatchPosition3 = New System.Windows.Forms.ListBox
        Me.ISTLatchPosition2 = New System.Windows.Forms.ListBox
        Me.ISTLatchPosition1 = New System.Windows.Forms.ListBox
        Me.ISTLatchPosition0 = New System.Windows.Forms.ListBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.EdtAxisCounter2 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.EdtAxisCounter1 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.EdtAxisCounter0 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Edtlength = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.BUTGetLatchBuffer = New System.Windows.Forms.Button
        Me.BUTSetLatchFIFO = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.CmbLatchInputNo = New System.Windows.Forms.ComboBox
        Me.CmbAxisCounterNo = New System.Windows.Forms.ComboBox
        Me.STACmpMethod = New System.Windows.Forms.Label
        Me.STACmpSrc = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.BUTSetAxis = New System.Windows.Forms.Button
        Me.rdoLoadConfig = New System.Windows.Forms.RadioButton
        Me.rdoSetParam = New System.Windows.Forms.RadioButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Frame1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnd.Location = New System.Drawing.Point(527, 514)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnd.Size = New System.Drawing.Size(89, 22)
        Me.cmdEnd.TabIndex = 29
        Me.cmdEnd.Text = "Exit"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtTacc)
        Me.Frame1.Controls.Add(Me.txtAcc)
        Me.Frame1.Controls.Add(Me.txtMaxVel)
        Me.Frame1.Controls.Add(Me.Label21)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.Label18)
        Me.Frame1.Controls.Add(Me.cmdRight)
        Me.Frame1.Controls.Add(Me.cmdStop)
        Me.Frame1.Controls.Add(Me.cmdLeft)
        Me.Frame1.Controls.Add(Me.txtDist)
        Me.Frame1.Controls.Add(Me.txtStrVel)
        Me.Frame1.Controls.Add(Me.cmbAxis)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(265, 75)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(157, 189)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Move"
        '
        'txtTacc
        '
        Me.txtTacc.AcceptsReturn = True
        Me.txtTacc.BackColor = System.Drawing.SystemColors.Window
        Me.txtTacc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTacc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTacc.Location = New System.Drawing.Point(77, 137)
        Me.txtTacc.MaxLength = 0
        Me.txtTacc.Name = "txtTacc"
        Me.txtTacc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTacc.Size = New System.Drawing.Size(65, 22)
        Me.txtTacc.TabIndex = 28
        Me.txtTacc.Text = "0.3"
        '
        'txtAcc
        '
        Me.txtAcc.AcceptsReturn = True
        Me.txtAcc.BackColor = System.Drawing.SystemColors.Window
        Me.txtAcc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAcc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAcc.Location = New System.Drawing.Point(78, 111)
        Me.txtAcc.MaxLength = 0
        Me.txtAcc.Name = "txtAcc"
        Me.txtAcc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAcc.Size = New System.Drawing.Size(65, 22)
        Me.txtAcc.TabIndex = 27
        Me.txtAcc.Text = "0.3"
        '
        'txtMaxVel
        '
        Me.txtMaxVel.AcceptsReturn = True
        Me.txtMaxVel.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxVel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaxVel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaxVel.Location = New System.Drawing.Point(78, 87)
        Me.txtMaxVel.MaxLength = 0
        Me.txtMaxVel.Name = "txtMaxVel"
        Me.txtMaxVel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaxVel.Size = New System.Drawing.Size(65, 22)
        Me.txtMaxVel.TabIndex = 26
        Me.txtMaxVel.Text = "5000"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(14, 131)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(57, 17)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Dec."
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(14, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(57, 17)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Max Speed"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(14, 111)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(57, 17)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "Acc."
        '
        'cmdRight
        '
        Me.cmdRight.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRight.Location = New System.Drawing.Point(102, 160)
        Me.cmdRight.Name = "cmdRight"
        Me.cmdRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRight.Size = New System.Drawing.Size(40, 25)
        Me.cmdRight.TabIndex = 22
        Me.cmdRight.Text = "---->"
        Me.cmdRight.UseVisualStyleBackColor = True
        '
        'cmdStop
        '
        Me.cmdStop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStop.Location = New System.Drawing.Point(56, 160)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStop.Size = New System.Drawing.Size(40, 25)
        Me.cmdStop.TabIndex = 21
        Me.cmdStop.Text = "Stop"
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'cmdLeft
        '
        Me.cmdLeft.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLeft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLeft.Location = New System.Drawing.Point(10, 160)
        Me.cmdLeft.Name = "cmdLeft"
        Me.cmdLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLeft.Size = New System.Drawing.Size(40, 25)
        Me.cmdLeft.TabIndex = 20
        Me.cmdLeft.Text = "<----"
        Me.cmdLeft.UseVisualStyleBackColor = True
        '
        'txtDist
        '
        Me.txtDist.AcceptsReturn = True
        Me.txtDist.BackColor = System.Drawing.SystemColors.Window
        Me.txtDist.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDist.Location = New System.Drawing.Point(78, 38)
        Me.txtDist.MaxLength = 0
        Me.txtDist.Name = "txtDist"
        Me.txtDist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDist.Size = New System.Drawing.Size(65, 22)
        Me.txtDist.TabIndex = 17
        Me.txtDist.Text = "12000"
        '
        'txtStrVel
        '
        Me.txtStrVel.AcceptsReturn = True
        Me.txtStrVel.BackColor = System.Drawing.SystemColors.Window
        Me.txtStrVel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStrVel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStrVel.Location = New System.Drawing.Point(78, 62)
        Me.txtStrVel.MaxLength = 0
        Me.txtStrVel.Name = "txtStrVel"
        Me.txtStrVel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStrVel.Size = New System.Drawing.Size(65, 22)
        Me.txtStrVel.TabIndex = 16
        Me.txtStrVel.Text = "1000"
        '
        'cmbAxis
        '
        Me.cmbAxis.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAxis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAxis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAxis.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cmbAxis.Location = New System.Drawing.Point(78, 16)
        Me.cmbAxis.Name = "cmbAxis"
        Me.cmbAxis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAxis.Size = New System.Drawing.Size(65, 20)
        Me.cmbAxis.TabIndex = 10
        Me.cmbAxis.Text = "Combo1"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(14, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(57, 17)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Distance"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(14, 62)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(57, 17)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Start Vel."
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(42, 17)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Axis"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(157, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(25, 17)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Hex"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(19, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(60, 17)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Io Status:"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(5, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(72, 17)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "Motion Status:"
        '
        'lblIOSts
        '
        Me.lblIOSts.BackColor = System.Drawing.SystemColors.Control
        Me.lblIOSts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIOSts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIOSts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIOSts.Location = New System.Drawing.Point(85, 24)
        Me.lblIOSts.Name = "lblIOSts"
        Me.lblIOSts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIOSts.Size = New System.Drawing.Size(65, 17)
        Me.lblIOSts.TabIndex = 25
        '
        'lblMotionSts
        '
        Me.lblMotionSts.BackColor = System.Drawing.SystemColors.Control
        Me.lblMotionSts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMotionSts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMotionSts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMotionSts.Location = New System.Drawing.Point(85, 44)
        Me.lblMotionSts.Name = "lblMotionSts"
        Me.lblMotionSts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMotionSts.Size = New System.Drawing.Size(65, 17)
        Me.lblMotionSts.TabIndex = 24
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(157, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(25, 17)
        Me.Label28.TabIndex = 23
        Me.Label28.Text = "Hex"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(21, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(58, 17)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Command:"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(35, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(48, 17)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Position:"
        '
        'lblCmd
        '
        Me.lblCmd.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCmd.Location = New System.Drawing.Point(85, 64)
        Me.lblCmd.Name = "lblCmd"
        Me.lblCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmd.Size = New System.Drawing.Size(65, 17)
        Me.lblCmd.TabIndex = 13
        '
        'lblPos
        '
        Me.lblPos.BackColor = System.Drawing.SystemColors.Control
        Me.lblPos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPos.Location = New System.Drawing.Point(85, 84)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPos.Size = New System.Drawing.Size(65, 17)
        Me.lblPos.TabIndex = 12
        '
        'cmbIP
        '
        Me.cmbIP.BackColor = System.Drawing.SystemColors.Window
        Me.cmbIP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbIP.Location = New System.Drawing.Point(148, 141)
        Me.cmbIP.Name = "cmbIP"
        Me.cmbIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbIP.Size = New System.Drawing.Size(65, 20)
        Me.cmbIP.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(85, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Step6. IP :"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'cmdInit
        '
        Me.cmdInit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInit.Location = New System.Drawing.Point(16, 12)
        Me.cmdInit.Name = "cmdInit"
        Me.cmdInit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInit.Size = New System.Drawing.Size(206, 25)
        Me.cmdInit.TabIndex = 4
        Me.cmdInit.Text = "Step1. Initial PCI_M114G"
        Me.cmdInit.UseVisualStyleBackColor = True
        '
        'cmdchkTable
        '
        Me.cmdchkTable.BackColor = System.Drawing.SystemColors.Control
        Me.cmdchkTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdchkTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdchkTable.Location = New System.Drawing.Point(16, 113)
        Me.cmdchkTable.Name = "cmdchkTable"
        Me.cmdchkTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdchkTable.Size = New System.Drawing.Size(206, 25)
        Me.cmdchkTable.TabIndex = 2
        Me.cmdchkTable.Text = "Step5. Check Device Table"
        Me.cmdchkTable.UseVisualStyleBackColor = True
        '
        'cmbRingNo
        '
        Me.cmbRingNo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRingNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRingNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRingNo.Items.AddRange(New Object() {"0"})
        Me.cmbRingNo.Location = New System.Drawing.Point(138, 40)
        Me.cmbRingNo.Name = "cmbRingNo"
        Me.cmbRingNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRingNo.Size = New System.Drawing.Size(75, 20)
        Me.cmbRingNo.TabIndex = 1
        Me.cmbRingNo.Text = "Combo1"
        '
        'cmbBaudrate
        '
        Me.cmbBaudrate.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBaudrate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbBaudrate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbBaudrate.Items.AddRange(New Object() {"2.5HZ [11]", "5HZ [10]", "10HZ [01]", "20Hz [00]"})
        Me.cmbBaudrate.Location = New System.Drawing.Point(138, 65)
        Me.cmbBaudrate.Name = "cmbBaudrate"
        Me.cmbBaudrate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBaudrate.Size = New System.Drawing.Size(75, 20)
        Me.cmbBaudrate.TabIndex = 0
        Me.cmbBaudrate.Text = "Combo1"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(21, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Step2. Select Ring No"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(21, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(113, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Step3. Select Baudrate"
        '
        'ButWatchDog
        '
        Me.ButWatchDog.Location = New System.Drawing.Point(16, 87)
        Me.ButWatchDog.Name = "ButWatchDog"
        Me.ButWatchDog.Size = New System.Drawing.Size(206, 23)
        Me.ButWatchDog.TabIndex = 30
        Me.ButWatchDog.Text = "Step4. WatchDog"
        Me.ButWatchDog.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 12)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Ring Status"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 12)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Com Status"
        '
        'LabelRingStatus
        '
        Me.LabelRingStatus.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.LabelRingStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelRingStatus.Location = New System.Drawing.Point(85, 192)
        Me.LabelRingStatus.Name = "LabelRingStatus"
        Me.LabelRingStatus.Size = New System.Drawing.Size(43, 21)
        Me.LabelRingStatus.TabIndex = 33
        '
        'LabelComStatus
        '
        Me.LabelComStatus.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.LabelComStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelComStatus.Location = New System.Drawing.Point(85, 216)
        Me.LabelComStatus.Name = "LabelComStatus"
        Me.LabelComStatus.Size = New System.Drawing.Size(100, 23)
        Me.LabelComStatus.TabIndex = 34
        '
        'BUTInitialMode
        '
        Me.BUTInitialMode.BackColor = System.Drawing.SystemColors.Control
        Me.BUTInitialMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUTInitialMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUTInitialMode.Location = New System.Drawing.Point(16, 164)
        Me.BUTInitialMode.Name = "BUTInitialMode"
        Me.BUTInitialMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUTInitialMode.Size = New System.Drawing.Size(206, 25)
        Me.BUTInitialMode.TabIndex = 35
        Me.BUTInitialMode.Text = "Step7. Initial Mode"
        Me.BUTInitialMode.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblLatch)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.BUTReset)
        Me.GroupBox3.Controls.Add(Me.lblSpd)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.lblErr)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.lblMotionSts)
        Me.GroupBox3.Controls.Add(Me.lblIOSts)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.lblPos)
        Me.GroupBox3.Controls.Add(Me.lblCmd)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(428, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(185, 263)
        Me.GroupBox3.TabIndex = 38
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Status"
        '
        'lblLatch
        '
        Me.lblLatch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLatch.Location = New System.Drawing.Point(85, 144)
        Me.lblLatch.Name = "lblLatch"
        Me.lblLatch.Size = New System.Drawing.Size(65, 17)
        Me.lblLatch.TabIndex = 52
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(45, 145)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(34, 12)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = "Latch:"
        '
        'BUTReset
        '
        Me.BUTReset.BackColor = System.Drawing.SystemColors.Control
        Me.BUTReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUTReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUTReset.Location = New System.Drawing.Point(85, 174)
        Me.BUTReset.Name = "BUTReset"
        Me.BUTReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUTReset.Size = New System.Drawing.Size(57, 24)
        Me.BUTReset.TabIndex = 33
        Me.BUTReset.Text = "Reset"
        Me.BUTReset.UseVisualStyleBackColor = True
        '
        'lblSpd
        '
        Me.lblSpd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSpd.Location = New System.Drawing.Point(85, 124)
        Me.lblSpd.Name = "lblSpd"
        Me.lblSpd.Size = New System.Drawing.Size(65, 17)
        Me.lblSpd.TabIndex = 11
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(45, 125)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(36, 12)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "Speed:"
        '
        'lblErr
        '
        Me.lblErr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblErr.Location = New System.Drawing.Point(85, 104)
        Me.lblErr.Name = "lblErr"
        Me.lblErr.Size = New System.Drawing.Size(65, 17)
        Me.lblErr.TabIndex = 9
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(7, 106)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(71, 12)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "ErrorCounter:"
        '
        'EdtLatchCounter3
        '
        Me.EdtLatchCounter3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EdtLatchCounter3.Location = New System.Drawing.Point(452, 150)
        Me.EdtLatchCounter3.Name = "EdtLatchCounter3"
        Me.EdtLatchCounter3.Size = New System.Drawing.Size(100, 14)
        Me.EdtLatchCounter3.TabIndex = 62
        Me.EdtLatchCounter3.Text = "NULL"
        '
        'EdtAxisCounter3
        '
        Me.EdtAxisCounter3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EdtAxisCounter3.Location = New System.Drawing.Point(452, 134)
        Me.EdtAxisCounter3.Name = "EdtAxisCounter3"
        Me.EdtAxisCounter3.Size = New System.Drawing.Size(100, 14)
        Me.EdtAxisCounter3.TabIndex = 61
        Me.EdtAxisCounter3.Text = "NULL"
        '
        'EdtLatchCounter2
        '
        Me.EdtLatchCounter2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EdtLatchCounter2.Location = New System.Drawing.Point(341, 150)
        Me.EdtLatchCounter2.Name = "EdtLatchCounter2"
        Me.EdtLatchCounter2.Size = New System.Drawing.Size(100, 14)
        Me.EdtLatchCounter2.TabIndex = 58
        Me.EdtLatchCounter2.Text = "NULL"
        '
        'EdtLatchCounter1
        '
        Me.EdtLatchCounter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EdtLatchCounter1.Location = New System.Drawing.Point(229, 150)
        Me.EdtLatchCounter1.Name = "EdtLatchCounter1"
        Me.EdtLatchCounter1.Size = New System.Drawing.Size(100, 14)
        Me.EdtLatchCounter1.TabIndex = 54
        Me.EdtLatchCounter1.Text = "NULL"
        '
        'EdtLatchCounter0
        '
        Me.EdtLatchCounter0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EdtLatchCounter0.Location = New System.Drawing.Point(115, 150)
        Me.EdtLatchCounter0.Name = "EdtLatchCounter0"
        Me.EdtLatchCounter0.Size = New System.Drawing.Size(100, 14)
        Me.EdtLatchCounter0.TabIndex = 50
        Me.EdtLatchCounter0.Text = "NULL"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmbCntDir)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.CmbCntMode)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.ISTLatchPosition3)
        Me.GroupBox1.Controls.Add(Me.ISTLatchPosition2)
        Me.GroupBox1.Controls.Add(Me.ISTLatchPosition1)
        Me.GroupBox1.Controls.Add(Me.ISTLatchPosition0)
        Me.GroupBox1.Controls.Add(Me.EdtLatchCounter3)
        Me.GroupBox1.Controls.Add(Me.EdtAxisCounter3)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.EdtLatchCounter2)
        Me.GroupBox1.Controls.Add(Me.EdtAxisCounter2)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.EdtLatchCounter1)
        Me.GroupBox1.Controls.Add(Me.EdtAxisCounter1)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.EdtLatchCounter0)
        Me.GroupBox1.Controls.Add(Me.EdtAxisCounter0)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Edtlength)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.BUTGetLatchBuffer)
        Me.GroupBox1.Controls.Add(Me.BUTSetLatchFIFO)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.CmbLatchInputNo)
        Me.GroupBox1.Controls.Add(Me.CmbAxisCounterNo)
        Me.GroupBox1.Controls.Add(Me.STACmpMethod)
        Me.GroupBox1.Controls.Add(Me.STACmpSrc)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(14, 266)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(599, 247)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Latch FIFO"
        '
        'CmbCntDir
        '
        Me.CmbCntDir.FormattingEnabled = True
        Me.CmbCntDir.Items.AddRange(New Object() {"Not Inverse", "Inverse"})
        Me.CmbCntDir.Location = New System.Drawing.Point(328, 24)
        Me.CmbCntDir.Name = "CmbCntDir"
        Me.CmbCntDir.Size = New System.Drawing.Size(121, 20)
        Me.CmbCntDir.TabIndex = 69
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(250, 27)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 12)
        Me.Label24.TabIndex = 68
        Me.Label24.Text = "CntDir"
        '
        'CmbCntMode
        '
        Me.CmbCntMode.FormattingEnabled = True
        Me.CmbCntMode.Items.AddRange(New Object() {"0. A/B", "1. CW/CCW"})
        Me.CmbCntMode.Location = New System.Drawing.Point(115, 24)
        Me.CmbCntMode.Name = "CmbCntMode"
        Me.CmbCntMode.Size = New System.Drawing.Size(121, 20)
        Me.CmbCntMode.TabIndex = 69
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(28, 27)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 12)
        Me.Label23.TabIndex = 68
        Me.Label23.Text = "CntMode"
        '
        'ISTLatchPosition3
        '
        Me.ISTLatchPosition3.FormattingEnabled = True
        Me.ISTLatchPosition3.ItemHeight = 12
        Me.ISTLatchPosition3.Location = New System.Drawing.Point(452, 167)
        Me.ISTLatchPosition3.Name = "ISTLatchPosition3"
        Me.ISTLatchPosition3.Size = New System.Drawing.Size(100, 76)
        Me.ISTLatchPosition3.TabIndex = 66
        '
        'ISTLatchPosition2
        '
        Me.ISTLatchPosition2.FormattingEnabled = True
        Me.ISTLatchPosition2.ItemHeight = 12
        Me.ISTLatchPosition2.Location = New System.Drawing.Point(341, 167)
        Me.ISTLatchPosition2.Name = "ISTLatchPosition2"
        Me.ISTLatchPosition2.Size = New System.Drawing.Size(100, 76)
        Me.ISTLatchPosition2.TabIndex = 65
        '
        'ISTLatchPosition1
        '
        Me.ISTLatchPosition1.FormattingEnabled = True
        Me.ISTLatchPosition1.ItemHeight = 12
        Me.ISTLatchPosition1.Location = New System.Drawing.Point(229, 167)
        Me.ISTLatchPosition1.Name = "ISTLatchPosition1"
        Me.ISTLatchPosition1.Size = New System.Drawing.Size(100, 76)
        Me.ISTLatchPosition1.TabIndex = 64
        '
        'ISTLatchPosition0
        '
        Me.ISTLatchPosition0.FormattingEnabled = True
        Me.ISTLatchPosition0.ItemHeight = 12
        Me.ISTLatchPosition0.Location = New System.Drawing.Point(115, 167)
        Me.ISTLatchPosition0.Name = "ISTLatchPosition0"
        Me.ISTLatchPosition0.Size = New System.Drawing.Size(100, 76)
        Me.ISTLatchPosition0.TabIndex = 63
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(487, 117)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 12)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = "Axis3"
        '
        'EdtAxisCounter2
        '
        Me.EdtAxisCounter2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EdtAxisCounter2.Location = New System.Drawing.Point(341, 134)
        Me.EdtAxisCounter2.Name = "EdtAxisCounter2"
        Me.EdtAxisCounter2.Size = New System.Drawing.Size(100, 14)
        Me.EdtAxisCounter2.TabIndex = 57
        Me.EdtAxisCounter2.Text = "NULL"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(376, 117)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(32, 12)
        Me.Label34.TabIndex = 56
        Me.Label34.Text = "Axis2"
        '
        'EdtAxisCounter1
        '
        Me.EdtAxisCounter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EdtAxisCounter1.Location = New System.Drawing.Point(229, 134)
        Me.EdtAxisCounter1.Name = "EdtAxisCounter1"
        Me.EdtAxisCounter1.Size = New System.Drawing.Size(100, 14)
        Me.EdtAxisCounter1.TabIndex = 53
        Me.EdtAxisCounter1.Text = "NULL"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(259, 117)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 12)
        Me.Label30.TabIndex = 52
        Me.Label30.Text = "Axis1"
        '
        'EdtAxisCounter0
        '
        Me.EdtAxisCounter0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EdtAxisCounter0.Location = New System.Drawing.Point(115, 134)
        Me.EdtAxisCounter0.Name = "EdtAxisCounter0"
        Me.EdtAxisCounter0.Size = New System.Drawing.Size(100, 14)
        Me.EdtAxisCounter0.TabIndex = 49
        Me.EdtAxisCounter0.Text = "NULL"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(149, 117)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 12)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = "Axis0"
        '
        'Edtlength
        '
        Me.Edtlength.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Edtlength.Location = New System.Drawing.Point(121, 92)
        Me.Edtlength.Name = "Edtlength"
        Me.Edtlength.Size = New System.Drawing.Size(60, 14)
        Me.Edtlength.TabIndex = 34
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 12)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Axis CounterNo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 195)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Latch Position"
        '
        'BUTGetLatchBuffer
        '
        Me.BUTGetLatchBuffer.Location = New System.Drawing.Point(459, 88)
        Me.BUTGetLatchBuffer.Name = "BUTGetLatchBuffer"
        Me.BUTGetLatchBuffer.Size = New System.Drawing.Size(99, 23)
        Me.BUTGetLatchBuffer.TabIndex = 13
        Me.BUTGetLatchBuffer.Text = "Get Latch Buffer"
        Me.BUTGetLatchBuffer.UseVisualStyleBackColor = True
        '
        'BUTSetLatchFIFO
        '
        Me.BUTSetLatchFIFO.Location = New System.Drawing.Point(459, 48)
        Me.BUTSetLatchFIFO.Name = "BUTSetLatchFIFO"
        Me.BUTSetLatchFIFO.Size = New System.Drawing.Size(99, 23)
        Me.BUTSetLatchFIFO.TabIndex = 12
        Me.BUTSetLatchFIFO.Text = "Set Latch FIFO"
        Me.BUTSetLatchFIFO.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(28, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 12)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Axis CounterNo"
        '
        'CmbLatchInputNo
        '
        Me.CmbLatchInputNo.FormattingEnabled = True
        Me.CmbLatchInputNo.Items.AddRange(New Object() {"0. Axis0", "1. Axis1", "2. Axis2", "3. Axis3"})
        Me.CmbLatchInputNo.Location = New System.Drawing.Point(328, 50)
        Me.CmbLatchInputNo.Name = "CmbLatchInputNo"
        Me.CmbLatchInputNo.Size = New System.Drawing.Size(121, 20)
        Me.CmbLatchInputNo.TabIndex = 2
        '
        'CmbAxisCounterNo
        '
        Me.CmbAxisCounterNo.FormattingEnabled = True
        Me.CmbAxisCounterNo.Items.AddRange(New Object() {"0. Encoder Axis0", "1. Encoder Axis1"})
        Me.CmbAxisCounterNo.Location = New System.Drawing.Point(115, 50)
        Me.CmbAxisCounterNo.Name = "CmbAxisCounterNo"
        Me.CmbAxisCounterNo.Size = New System.Drawing.Size(121, 20)
        Me.CmbAxisCounterNo.TabIndex = 3
        '
        'STACmpMethod
        '
        Me.STACmpMethod.AutoSize = True
        Me.STACmpMethod.Location = New System.Drawing.Point(21, 92)
        Me.STACmpMethod.Name = "STACmpMethod"
        Me.STACmpMethod.Size = New System.Drawing.Size(90, 12)
        Me.STACmpMethod.TabIndex = 7
        Me.STACmpMethod.Text = "Latch FIFO length"
        '
        'STACmpSrc
        '
        Me.STACmpSrc.AutoSize = True
        Me.STACmpSrc.Location = New System.Drawing.Point(252, 54)
        Me.STACmpSrc.Name = "STACmpSrc"
        Me.STACmpSrc.Size = New System.Drawing.Size(70, 12)
        Me.STACmpSrc.TabIndex = 6
        Me.STACmpSrc.Text = "LatchInputNo"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(21, 150)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 12)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Latch Counter"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(565, 12)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "--------------------------------------------------------------------------------------------------------------------------------------------"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BUTInitialMode)
        Me.GroupBox2.Controls.Add(Me.LabelComStatus)
        Me.GroupBox2.Controls.Add(Me.LabelRingStatus)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ButWatchDog)
        Me.GroupBox2.Controls.Add(Me.cmdInit)
        Me.GroupBox2.Controls.Add(Me.cmbIP)
        Me.GroupBox2.Controls.Add(Me.cmdchkTable)
        Me.GroupBox2.Controls.Add(Me.cmbRingNo)
        Me.GroupBox2.Controls.Add(Me.cmbBaudrate)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(14, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(236, 264)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Initial"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BUTSetAxis)
        Me.GroupBox4.Controls.Add(Me.rdoLoadConfig)
        Me.GroupBox4.Controls.Add(Me.rdoSetParam)
        Me.GroupBox4.Location = New System.Drawing.Point(266, 1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(155, 72)
        Me.GroupBox4.TabIndex = 55
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Set"
        '
        'BUTSetAxis
        '
        Me.BUTSetAxis.Location = New System.Drawing.Point(19, 44)
        Me.BUTSetAxis.Name = "BUTSetAxis"
        Me.BUTSetAxis.Size = New System.Drawing.Size(108, 22)
        Me.BUTSetAxis.TabIndex = 1
        Me.BUTSetAxis.Text = "Step8. Set Axis"
        Me.BUTSetAxis.UseVisualStyleBackColor = True
        '
        'rdoLoadConfig
        '
        Me.rdoLoadConfig.AutoSize = True
        Me.rdoLoadConfig.Location = New System.Drawing.Point(9, 29)
        Me.rdoLoadConfig.Name = "rdoLoadConfig"
        Me.rdoLoadConfig.Size = New System.Drawing.Size(131, 16)
        Me.rdoLoadConfig.TabIndex = 0
        Me.rdoLoadConfig.Text = "Load Config From File"
        Me.rdoLoadConfig.UseVisualStyleBackColor = True
        '
        'rdoSetParam
        '
        Me.rdoSetParam.AutoSize = True
        Me.rdoSetParam.Checked = True
        Me.rdoSetParam.Location = New System.Drawing.Point(9, 13)
        Me.rdoSetParam.Name = "rdoSetParam"
        Me.rdoSetParam.Size = New System.Drawing.Size(114, 16)
        Me.rdoSetParam.TabIndex = 0
        Me.rdoSetParam.TabStop = True
        Me.rdoSetParam.Text = "Set Axis Parameters"
        Me.rdoSetParam.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PCI_M114G_M2X4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(628, 538)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "PCI_M114G_M2X4"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Latch FIFO"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButWatchDog As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelRingStatus As System.Windows.Forms.Label
    Friend WithEvents LabelComStatus As System.Windows.Forms.Label
    Public WithEvents BUTInitialMode As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents BUTReset As System.Windows.Forms.Button
    Friend WithEvents lblSpd As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblErr As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents txtTacc As System.Windows.Forms.TextBox
    Public WithEvents txtAcc As System.Windows.Forms.TextBox
    Public WithEvents txtMaxVel As System.Windows.Forms.TextBox
    Friend WithEvents lblLatch As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents EdtLatchCounter3 As System.Windows.Forms.Label
    Friend WithEvents EdtAxisCounter3 As System.Windows.Forms.Label
    Friend WithEvents EdtLatchCounter2 As System.Windows.Forms.Label
    Friend WithEvents EdtLatchCounter1 As System.Windows.Forms.Label
    Friend WithEvents EdtLatchCounter0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents EdtAxisCounter2 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents EdtAxisCounter1 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents EdtAxisCounter0 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Edtlength As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BUTGetLatchBuffer As System.Windows.Forms.Button
    Friend WithEvents BUTSetLatchFIFO As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CmbLatchInputNo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbAxisCounterNo As System.Windows.Forms.ComboBox
    Friend WithEvents STACmpMethod As System.Windows.Forms.Label
    Friend WithEvents STACmpSrc As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ISTLatchPosition0 As System.Windows.Forms.ListBox
    Friend WithEvents ISTLatchPosition3 As System.Windows.Forms.ListBox
    Friend WithEvents ISTLatchPosition2 As System.Windows.Forms.ListBox
    Friend WithEvents ISTLatchPosition1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbCntDir As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CmbCntMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BUTSetAxis As System.Windows.Forms.Button
    Friend WithEvents rdoLoadConfig As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSetParam As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
#End Region
End Class
