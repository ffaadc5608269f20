Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CALNERIA))
        Me.lblManualControlsBox = New System.Windows.Forms.Label()
        Me.lblOperatingSettingsBox = New System.Windows.Forms.Label()
        Me.pnlOperation = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtSetPoint = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSetPoint = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.cbEnableInputReporting = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRcvr = New System.Windows.Forms.Label()
        Me.txtRvcr = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbGearDownIP = New System.Windows.Forms.RadioButton()
        Me.rbGearUpIP = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblDoor6Delay = New System.Windows.Forms.Label()
        Me.lblDoor5Delay = New System.Windows.Forms.Label()
        Me.lblDoor4Delay = New System.Windows.Forms.Label()
        Me.lblDoor3Delay = New System.Windows.Forms.Label()
        Me.lblDoor2Delay = New System.Windows.Forms.Label()
        Me.txtDoor6Delay = New System.Windows.Forms.TextBox()
        Me.txtDoor4Delay = New System.Windows.Forms.TextBox()
        Me.txtDoor2Delay = New System.Windows.Forms.TextBox()
        Me.txtDoor3Delay = New System.Windows.Forms.TextBox()
        Me.txtDoor5Delay = New System.Windows.Forms.TextBox()
        Me.lblDoorDelay = New System.Windows.Forms.Label()
        Me.lblWheelsDelay = New System.Windows.Forms.Label()
        Me.txtDoor1Delay = New System.Windows.Forms.TextBox()
        Me.txtWheelsDelay = New System.Windows.Forms.TextBox()
        Me.lblDoor1Delay = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDoor6Speed = New System.Windows.Forms.Label()
        Me.lblDoor5Speed = New System.Windows.Forms.Label()
        Me.lblDoor3Speed = New System.Windows.Forms.Label()
        Me.lblDoor4Speed = New System.Windows.Forms.Label()
        Me.lblDoor2Speed = New System.Windows.Forms.Label()
        Me.lblDoor1Speed = New System.Windows.Forms.Label()
        Me.txtDoor6Speed = New System.Windows.Forms.TextBox()
        Me.txtDoor5Speed = New System.Windows.Forms.TextBox()
        Me.txtDoor4Speed = New System.Windows.Forms.TextBox()
        Me.txtDoor3Speed = New System.Windows.Forms.TextBox()
        Me.txtDoor2Speed = New System.Windows.Forms.TextBox()
        Me.lblWheelsSpeed = New System.Windows.Forms.Label()
        Me.txtWheelsSpeed = New System.Windows.Forms.TextBox()
        Me.txtDoor1Speed = New System.Windows.Forms.TextBox()
        Me.lblDoorSpeed = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbWheelsSwitch = New System.Windows.Forms.ComboBox()
        Me.cbOperatingMode = New System.Windows.Forms.ComboBox()
        Me.pnlManual = New System.Windows.Forms.Panel()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.btnGearDown = New System.Windows.Forms.Button()
        Me.btnGearUp = New System.Windows.Forms.Button()
        Me.btnPortLL = New System.Windows.Forms.Button()
        Me.btnStbdLL = New System.Windows.Forms.Button()
        Me.pnlPositions = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblChannelNames = New System.Windows.Forms.Label()
        Me.LblEnter1 = New System.Windows.Forms.Label()
        Me.pnlDoor1 = New System.Windows.Forms.Panel()
        Me.txtServo1Name = New System.Windows.Forms.TextBox()
        Me.lblDoor1Closed = New System.Windows.Forms.Label()
        Me.lblDoor1Open = New System.Windows.Forms.Label()
        Me.lblPcnt2 = New System.Windows.Forms.Label()
        Me.lblPcnt1 = New System.Windows.Forms.Label()
        Me.txtDoor1ClosedPosition = New System.Windows.Forms.TextBox()
        Me.txtDoor1OpenPosition = New System.Windows.Forms.TextBox()
        Me.lblSrv1 = New System.Windows.Forms.Label()
        Me.pnlDoor2 = New System.Windows.Forms.Panel()
        Me.txtServo2Name = New System.Windows.Forms.TextBox()
        Me.txtDoor2ClosedPosition = New System.Windows.Forms.TextBox()
        Me.txtDoor2OpenPosition = New System.Windows.Forms.TextBox()
        Me.lblPcnt4 = New System.Windows.Forms.Label()
        Me.lblPcnt3 = New System.Windows.Forms.Label()
        Me.lblDoor2Closed = New System.Windows.Forms.Label()
        Me.lblDoor2Open = New System.Windows.Forms.Label()
        Me.lblSrv2 = New System.Windows.Forms.Label()
        Me.pnlDoor3 = New System.Windows.Forms.Panel()
        Me.txtServo3Name = New System.Windows.Forms.TextBox()
        Me.txtDoor3ClosedPosition = New System.Windows.Forms.TextBox()
        Me.txtDoor3OpenPosition = New System.Windows.Forms.TextBox()
        Me.lblPcnt6 = New System.Windows.Forms.Label()
        Me.lblPcnt5 = New System.Windows.Forms.Label()
        Me.lblDoor3Closed = New System.Windows.Forms.Label()
        Me.lblDoor3Open = New System.Windows.Forms.Label()
        Me.lblSrv3 = New System.Windows.Forms.Label()
        Me.pnlDoor4 = New System.Windows.Forms.Panel()
        Me.txtServo4Name = New System.Windows.Forms.TextBox()
        Me.txtDoor4ClosedPosition = New System.Windows.Forms.TextBox()
        Me.txtDoor4OpenPosition = New System.Windows.Forms.TextBox()
        Me.lblPcnt8 = New System.Windows.Forms.Label()
        Me.lblPcnt7 = New System.Windows.Forms.Label()
        Me.lblDoor4Closed = New System.Windows.Forms.Label()
        Me.lblDoor4Open = New System.Windows.Forms.Label()
        Me.lblSrv4 = New System.Windows.Forms.Label()
        Me.pnlDoor5 = New System.Windows.Forms.Panel()
        Me.txtServo5Name = New System.Windows.Forms.TextBox()
        Me.txtDoor5ClosedPosition = New System.Windows.Forms.TextBox()
        Me.txtDoor5OpenPosition = New System.Windows.Forms.TextBox()
        Me.lblPcnt10 = New System.Windows.Forms.Label()
        Me.lblPcnt9 = New System.Windows.Forms.Label()
        Me.lblDoor5Open = New System.Windows.Forms.Label()
        Me.lblDoor5Closed = New System.Windows.Forms.Label()
        Me.lblSrv5 = New System.Windows.Forms.Label()
        Me.pnlDoor6 = New System.Windows.Forms.Panel()
        Me.txtServo6Name = New System.Windows.Forms.TextBox()
        Me.txtDoor6ClosedPosition = New System.Windows.Forms.TextBox()
        Me.txtDoor6OpenPosition = New System.Windows.Forms.TextBox()
        Me.lblPcnt12 = New System.Windows.Forms.Label()
        Me.lblPcnt11 = New System.Windows.Forms.Label()
        Me.lblDoor6Closed = New System.Windows.Forms.Label()
        Me.lblDoor6Open = New System.Windows.Forms.Label()
        Me.lblSrv6 = New System.Windows.Forms.Label()
        Me.pnlWheels = New System.Windows.Forms.Panel()
        Me.txtServo7Name = New System.Windows.Forms.TextBox()
        Me.txtWheelsUpPosition = New System.Windows.Forms.TextBox()
        Me.txtWheelsDownPosition = New System.Windows.Forms.TextBox()
        Me.lblPcnt14 = New System.Windows.Forms.Label()
        Me.lblPcnt13 = New System.Windows.Forms.Label()
        Me.lblWheelsUp = New System.Windows.Forms.Label()
        Me.lblWheelsDown = New System.Windows.Forms.Label()
        Me.lblSrv7 = New System.Windows.Forms.Label()
        Me.lblPositionSettingsBox = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.Menu_File = New System.Windows.Forms.MenuItem()
        Me.Menu_File_New = New System.Windows.Forms.MenuItem()
        Me.Menu_File_Open = New System.Windows.Forms.MenuItem()
        Me.Menu_File_Save = New System.Windows.Forms.MenuItem()
        Me.Menu_File_SaveAs = New System.Windows.Forms.MenuItem()
        Me.MenuFileSep = New System.Windows.Forms.MenuItem()
        Me.Menu_File_Exit = New System.Windows.Forms.MenuItem()
        Me.Menu_LGC = New System.Windows.Forms.MenuItem()
        Me.Menu_LGC_Connect = New System.Windows.Forms.MenuItem()
        Me.Menu_LGC_Disconnect = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.Menu_LGC_Read = New System.Windows.Forms.MenuItem()
        Me.Menu_LGC_Send = New System.Windows.Forms.MenuItem()
        Me.Menu_LGC_Restart = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort_CheckForPorts = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort_Comm1 = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort_Comm2 = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort_Comm3 = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort_Comm4 = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort_Comm5 = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort_Comm6 = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort_Comm7 = New System.Windows.Forms.MenuItem()
        Me.Menu_CommPort_Comm8 = New System.Windows.Forms.MenuItem()
        Me.Menu_Options = New System.Windows.Forms.MenuItem()
        Me.Menu_Options_CountsPerMillisecond = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.Menu_Options_PositionLowLimit = New System.Windows.Forms.MenuItem()
        Me.Menu_Options_PositionHighLimit = New System.Windows.Forms.MenuItem()
        Me.Menu_Options_SpeedHighLimit = New System.Windows.Forms.MenuItem()
        Me.Menu_Options_DelayHighLimit = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.Menu_Options_SaveOnExit = New System.Windows.Forms.MenuItem()
        Me.Menu_Help = New System.Windows.Forms.MenuItem()
        Me.Menu_Help_CALNERIA_Manager_Help = New System.Windows.Forms.MenuItem()
        Me.Menu_Help_About = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.Menu_Help_Website = New System.Windows.Forms.MenuItem()
        Me.LGCParamReadTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ConnectionTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.LGCCommandAckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrLandingLights = New System.Windows.Forms.Timer(Me.components)
        Me.MessageTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LGCCycleAckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DownloadTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lblDownCyclePrompt = New System.Windows.Forms.Label()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.tbMain = New System.Windows.Forms.ToolBar()
        Me.sep1 = New System.Windows.Forms.ToolBarButton()
        Me.tbNew = New System.Windows.Forms.ToolBarButton()
        Me.tbOpen = New System.Windows.Forms.ToolBarButton()
        Me.tbSave = New System.Windows.Forms.ToolBarButton()
        Me.sep2 = New System.Windows.Forms.ToolBarButton()
        Me.sep2a = New System.Windows.Forms.ToolBarButton()
        Me.tbConnect = New System.Windows.Forms.ToolBarButton()
        Me.tbUpLoad = New System.Windows.Forms.ToolBarButton()
        Me.tbDownLoad = New System.Windows.Forms.ToolBarButton()
        Me.tbRestart = New System.Windows.Forms.ToolBarButton()
        Me.tbDisconnect = New System.Windows.Forms.ToolBarButton()
        Me.sep3 = New System.Windows.Forms.ToolBarButton()
        Me.sep3a = New System.Windows.Forms.ToolBarButton()
        Me.tbUp = New System.Windows.Forms.ToolBarButton()
        Me.tbDown = New System.Windows.Forms.ToolBarButton()
        Me.tbEndOps = New System.Windows.Forms.ToolBarButton()
        Me.sep4 = New System.Windows.Forms.ToolBarButton()
        Me.sep4a = New System.Windows.Forms.ToolBarButton()
        Me.tbHelp = New System.Windows.Forms.ToolBarButton()
        Me.ilTools = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlOperation.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlManual.SuspendLayout()
        Me.pnlPositions.SuspendLayout()
        Me.pnlDoor1.SuspendLayout()
        Me.pnlDoor2.SuspendLayout()
        Me.pnlDoor3.SuspendLayout()
        Me.pnlDoor4.SuspendLayout()
        Me.pnlDoor5.SuspendLayout()
        Me.pnlDoor6.SuspendLayout()
        Me.pnlWheels.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblManualControlsBox
        '
        Me.lblManualControlsBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblManualControlsBox.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblManualControlsBox.Location = New System.Drawing.Point(104, 8)
        Me.lblManualControlsBox.Name = "lblManualControlsBox"
        Me.lblManualControlsBox.Size = New System.Drawing.Size(192, 16)
        Me.lblManualControlsBox.TabIndex = 167
        Me.lblManualControlsBox.Text = "Manual Controls"
        Me.lblManualControlsBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOperatingSettingsBox
        '
        Me.lblOperatingSettingsBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperatingSettingsBox.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblOperatingSettingsBox.Location = New System.Drawing.Point(64, 8)
        Me.lblOperatingSettingsBox.Name = "lblOperatingSettingsBox"
        Me.lblOperatingSettingsBox.Size = New System.Drawing.Size(272, 24)
        Me.lblOperatingSettingsBox.TabIndex = 166
        Me.lblOperatingSettingsBox.Text = "Speed, Delay, Mode And Other Settings"
        Me.lblOperatingSettingsBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlOperation
        '
        Me.pnlOperation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOperation.Controls.Add(Me.Panel4)
        Me.pnlOperation.Controls.Add(Me.Panel3)
        Me.pnlOperation.Controls.Add(Me.GroupBox1)
        Me.pnlOperation.Controls.Add(Me.Panel2)
        Me.pnlOperation.Controls.Add(Me.Panel1)
        Me.pnlOperation.Controls.Add(Me.cbWheelsSwitch)
        Me.pnlOperation.Controls.Add(Me.cbOperatingMode)
        Me.pnlOperation.Controls.Add(Me.lblOperatingSettingsBox)
        Me.pnlOperation.Location = New System.Drawing.Point(464, 88)
        Me.pnlOperation.Name = "pnlOperation"
        Me.pnlOperation.Size = New System.Drawing.Size(400, 464)
        Me.pnlOperation.TabIndex = 163
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtSetPoint)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.lblSetPoint)
        Me.Panel4.Location = New System.Drawing.Point(24, 264)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(112, 88)
        Me.Panel4.TabIndex = 219
        '
        'txtSetPoint
        '
        Me.txtSetPoint.Location = New System.Drawing.Point(24, 40)
        Me.txtSetPoint.Name = "txtSetPoint"
        Me.txtSetPoint.Size = New System.Drawing.Size(40, 20)
        Me.txtSetPoint.TabIndex = 175
        Me.txtSetPoint.Text = "50"
        Me.txtSetPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(72, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 16)
        Me.Label15.TabIndex = 205
        Me.Label15.Text = "%"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblSetPoint
        '
        Me.lblSetPoint.Location = New System.Drawing.Point(8, 16)
        Me.lblSetPoint.Name = "lblSetPoint"
        Me.lblSetPoint.Size = New System.Drawing.Size(88, 16)
        Me.lblSetPoint.TabIndex = 78
        Me.lblSetPoint.Text = "Switching Point"
        Me.lblSetPoint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnUpdate)
        Me.Panel3.Controls.Add(Me.cbEnableInputReporting)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.lblRcvr)
        Me.Panel3.Controls.Add(Me.txtRvcr)
        Me.Panel3.Location = New System.Drawing.Point(136, 264)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(240, 88)
        Me.Panel3.TabIndex = 218
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(40, 48)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(64, 24)
        Me.btnUpdate.TabIndex = 217
        Me.btnUpdate.Text = "Update"
        '
        'cbEnableInputReporting
        '
        Me.cbEnableInputReporting.Location = New System.Drawing.Point(128, 48)
        Me.cbEnableInputReporting.Name = "cbEnableInputReporting"
        Me.cbEnableInputReporting.Size = New System.Drawing.Size(64, 24)
        Me.cbEnableInputReporting.TabIndex = 216
        Me.cbEnableInputReporting.Text = "Enable"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(168, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 214
        Me.Label3.Text = "%"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblRcvr
        '
        Me.lblRcvr.Location = New System.Drawing.Point(32, 16)
        Me.lblRcvr.Name = "lblRcvr"
        Me.lblRcvr.Size = New System.Drawing.Size(72, 16)
        Me.lblRcvr.TabIndex = 212
        Me.lblRcvr.Text = "Control Input"
        Me.lblRcvr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRvcr
        '
        Me.txtRvcr.Location = New System.Drawing.Point(128, 16)
        Me.txtRvcr.Name = "txtRvcr"
        Me.txtRvcr.ReadOnly = True
        Me.txtRvcr.Size = New System.Drawing.Size(40, 20)
        Me.txtRvcr.TabIndex = 213
        Me.txtRvcr.Text = "50"
        Me.txtRvcr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbGearDownIP)
        Me.GroupBox1.Controls.Add(Me.rbGearUpIP)
        Me.GroupBox1.Location = New System.Drawing.Point(272, 368)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(104, 80)
        Me.GroupBox1.TabIndex = 211
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Starting Position"
        '
        'rbGearDownIP
        '
        Me.rbGearDownIP.Checked = True
        Me.rbGearDownIP.Location = New System.Drawing.Point(16, 48)
        Me.rbGearDownIP.Name = "rbGearDownIP"
        Me.rbGearDownIP.Size = New System.Drawing.Size(80, 16)
        Me.rbGearDownIP.TabIndex = 211
        Me.rbGearDownIP.TabStop = True
        Me.rbGearDownIP.Text = "Gear Down"
        '
        'rbGearUpIP
        '
        Me.rbGearUpIP.Location = New System.Drawing.Point(16, 24)
        Me.rbGearUpIP.Name = "rbGearUpIP"
        Me.rbGearUpIP.Size = New System.Drawing.Size(80, 16)
        Me.rbGearUpIP.TabIndex = 210
        Me.rbGearUpIP.Text = "Gear Up"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblDoor6Delay)
        Me.Panel2.Controls.Add(Me.lblDoor5Delay)
        Me.Panel2.Controls.Add(Me.lblDoor4Delay)
        Me.Panel2.Controls.Add(Me.lblDoor3Delay)
        Me.Panel2.Controls.Add(Me.lblDoor2Delay)
        Me.Panel2.Controls.Add(Me.txtDoor6Delay)
        Me.Panel2.Controls.Add(Me.txtDoor4Delay)
        Me.Panel2.Controls.Add(Me.txtDoor2Delay)
        Me.Panel2.Controls.Add(Me.txtDoor3Delay)
        Me.Panel2.Controls.Add(Me.txtDoor5Delay)
        Me.Panel2.Controls.Add(Me.lblDoorDelay)
        Me.Panel2.Controls.Add(Me.lblWheelsDelay)
        Me.Panel2.Controls.Add(Me.txtDoor1Delay)
        Me.Panel2.Controls.Add(Me.txtWheelsDelay)
        Me.Panel2.Controls.Add(Me.lblDoor1Delay)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(24, 152)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(352, 112)
        Me.Panel2.TabIndex = 209
        '
        'lblDoor6Delay
        '
        Me.lblDoor6Delay.Location = New System.Drawing.Point(272, 64)
        Me.lblDoor6Delay.Name = "lblDoor6Delay"
        Me.lblDoor6Delay.Size = New System.Drawing.Size(64, 16)
        Me.lblDoor6Delay.TabIndex = 189
        Me.lblDoor6Delay.Text = "Door 6"
        Me.lblDoor6Delay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoor5Delay
        '
        Me.lblDoor5Delay.Location = New System.Drawing.Point(200, 64)
        Me.lblDoor5Delay.Name = "lblDoor5Delay"
        Me.lblDoor5Delay.Size = New System.Drawing.Size(72, 16)
        Me.lblDoor5Delay.TabIndex = 188
        Me.lblDoor5Delay.Text = "Door 5"
        Me.lblDoor5Delay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoor4Delay
        '
        Me.lblDoor4Delay.Location = New System.Drawing.Point(136, 64)
        Me.lblDoor4Delay.Name = "lblDoor4Delay"
        Me.lblDoor4Delay.Size = New System.Drawing.Size(56, 16)
        Me.lblDoor4Delay.TabIndex = 187
        Me.lblDoor4Delay.Text = "Door 4"
        Me.lblDoor4Delay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoor3Delay
        '
        Me.lblDoor3Delay.Location = New System.Drawing.Point(280, 24)
        Me.lblDoor3Delay.Name = "lblDoor3Delay"
        Me.lblDoor3Delay.Size = New System.Drawing.Size(56, 16)
        Me.lblDoor3Delay.TabIndex = 186
        Me.lblDoor3Delay.Text = "Door 3"
        Me.lblDoor3Delay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoor2Delay
        '
        Me.lblDoor2Delay.Location = New System.Drawing.Point(208, 24)
        Me.lblDoor2Delay.Name = "lblDoor2Delay"
        Me.lblDoor2Delay.Size = New System.Drawing.Size(56, 16)
        Me.lblDoor2Delay.TabIndex = 185
        Me.lblDoor2Delay.Text = "Door 2"
        Me.lblDoor2Delay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtDoor6Delay
        '
        Me.txtDoor6Delay.Location = New System.Drawing.Point(288, 80)
        Me.txtDoor6Delay.Name = "txtDoor6Delay"
        Me.txtDoor6Delay.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor6Delay.TabIndex = 179
        Me.txtDoor6Delay.Text = "1.0"
        Me.txtDoor6Delay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor4Delay
        '
        Me.txtDoor4Delay.Location = New System.Drawing.Point(144, 80)
        Me.txtDoor4Delay.Name = "txtDoor4Delay"
        Me.txtDoor4Delay.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor4Delay.TabIndex = 178
        Me.txtDoor4Delay.Text = "1.0"
        Me.txtDoor4Delay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor2Delay
        '
        Me.txtDoor2Delay.Location = New System.Drawing.Point(216, 40)
        Me.txtDoor2Delay.Name = "txtDoor2Delay"
        Me.txtDoor2Delay.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor2Delay.TabIndex = 177
        Me.txtDoor2Delay.Text = "1.0"
        Me.txtDoor2Delay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor3Delay
        '
        Me.txtDoor3Delay.Location = New System.Drawing.Point(288, 40)
        Me.txtDoor3Delay.Name = "txtDoor3Delay"
        Me.txtDoor3Delay.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor3Delay.TabIndex = 176
        Me.txtDoor3Delay.Text = "1.0"
        Me.txtDoor3Delay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor5Delay
        '
        Me.txtDoor5Delay.Location = New System.Drawing.Point(216, 80)
        Me.txtDoor5Delay.Name = "txtDoor5Delay"
        Me.txtDoor5Delay.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor5Delay.TabIndex = 175
        Me.txtDoor5Delay.Text = "1.0"
        Me.txtDoor5Delay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDoorDelay
        '
        Me.lblDoorDelay.Location = New System.Drawing.Point(168, 8)
        Me.lblDoorDelay.Name = "lblDoorDelay"
        Me.lblDoorDelay.Size = New System.Drawing.Size(104, 16)
        Me.lblDoorDelay.TabIndex = 70
        Me.lblDoorDelay.Text = "After-Door Delays"
        Me.lblDoorDelay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWheelsDelay
        '
        Me.lblWheelsDelay.Location = New System.Drawing.Point(8, 24)
        Me.lblWheelsDelay.Name = "lblWheelsDelay"
        Me.lblWheelsDelay.Size = New System.Drawing.Size(120, 16)
        Me.lblWheelsDelay.TabIndex = 71
        Me.lblWheelsDelay.Text = "After-Wheels Delay"
        Me.lblWheelsDelay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDoor1Delay
        '
        Me.txtDoor1Delay.Location = New System.Drawing.Point(144, 40)
        Me.txtDoor1Delay.Name = "txtDoor1Delay"
        Me.txtDoor1Delay.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor1Delay.TabIndex = 173
        Me.txtDoor1Delay.Text = "1.0"
        Me.txtDoor1Delay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWheelsDelay
        '
        Me.txtWheelsDelay.Location = New System.Drawing.Point(48, 40)
        Me.txtWheelsDelay.Name = "txtWheelsDelay"
        Me.txtWheelsDelay.Size = New System.Drawing.Size(40, 20)
        Me.txtWheelsDelay.TabIndex = 174
        Me.txtWheelsDelay.Text = "10.0"
        Me.txtWheelsDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDoor1Delay
        '
        Me.lblDoor1Delay.Location = New System.Drawing.Point(136, 24)
        Me.lblDoor1Delay.Name = "lblDoor1Delay"
        Me.lblDoor1Delay.Size = New System.Drawing.Size(56, 16)
        Me.lblDoor1Delay.TabIndex = 184
        Me.lblDoor1Delay.Text = "Door 1"
        Me.lblDoor1Delay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 40)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "<Enter> or double-click to send. All delays are in seconds."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblDoor6Speed)
        Me.Panel1.Controls.Add(Me.lblDoor5Speed)
        Me.Panel1.Controls.Add(Me.lblDoor3Speed)
        Me.Panel1.Controls.Add(Me.lblDoor4Speed)
        Me.Panel1.Controls.Add(Me.lblDoor2Speed)
        Me.Panel1.Controls.Add(Me.lblDoor1Speed)
        Me.Panel1.Controls.Add(Me.txtDoor6Speed)
        Me.Panel1.Controls.Add(Me.txtDoor5Speed)
        Me.Panel1.Controls.Add(Me.txtDoor4Speed)
        Me.Panel1.Controls.Add(Me.txtDoor3Speed)
        Me.Panel1.Controls.Add(Me.txtDoor2Speed)
        Me.Panel1.Controls.Add(Me.lblWheelsSpeed)
        Me.Panel1.Controls.Add(Me.txtWheelsSpeed)
        Me.Panel1.Controls.Add(Me.txtDoor1Speed)
        Me.Panel1.Controls.Add(Me.lblDoorSpeed)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(24, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(352, 112)
        Me.Panel1.TabIndex = 208
        '
        'lblDoor6Speed
        '
        Me.lblDoor6Speed.Location = New System.Drawing.Point(272, 64)
        Me.lblDoor6Speed.Name = "lblDoor6Speed"
        Me.lblDoor6Speed.Size = New System.Drawing.Size(72, 16)
        Me.lblDoor6Speed.TabIndex = 183
        Me.lblDoor6Speed.Text = "Door 6"
        Me.lblDoor6Speed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoor5Speed
        '
        Me.lblDoor5Speed.Location = New System.Drawing.Point(200, 64)
        Me.lblDoor5Speed.Name = "lblDoor5Speed"
        Me.lblDoor5Speed.Size = New System.Drawing.Size(72, 16)
        Me.lblDoor5Speed.TabIndex = 182
        Me.lblDoor5Speed.Text = "Door 5"
        Me.lblDoor5Speed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoor3Speed
        '
        Me.lblDoor3Speed.Location = New System.Drawing.Point(272, 24)
        Me.lblDoor3Speed.Name = "lblDoor3Speed"
        Me.lblDoor3Speed.Size = New System.Drawing.Size(72, 16)
        Me.lblDoor3Speed.TabIndex = 181
        Me.lblDoor3Speed.Text = "Door 3"
        Me.lblDoor3Speed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoor4Speed
        '
        Me.lblDoor4Speed.Location = New System.Drawing.Point(136, 64)
        Me.lblDoor4Speed.Name = "lblDoor4Speed"
        Me.lblDoor4Speed.Size = New System.Drawing.Size(56, 16)
        Me.lblDoor4Speed.TabIndex = 180
        Me.lblDoor4Speed.Text = "Door 4"
        Me.lblDoor4Speed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoor2Speed
        '
        Me.lblDoor2Speed.Location = New System.Drawing.Point(208, 24)
        Me.lblDoor2Speed.Name = "lblDoor2Speed"
        Me.lblDoor2Speed.Size = New System.Drawing.Size(56, 16)
        Me.lblDoor2Speed.TabIndex = 179
        Me.lblDoor2Speed.Text = "Door 2"
        Me.lblDoor2Speed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDoor1Speed
        '
        Me.lblDoor1Speed.Location = New System.Drawing.Point(136, 24)
        Me.lblDoor1Speed.Name = "lblDoor1Speed"
        Me.lblDoor1Speed.Size = New System.Drawing.Size(56, 16)
        Me.lblDoor1Speed.TabIndex = 178
        Me.lblDoor1Speed.Text = "Door 1"
        Me.lblDoor1Speed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtDoor6Speed
        '
        Me.txtDoor6Speed.Location = New System.Drawing.Point(288, 80)
        Me.txtDoor6Speed.Name = "txtDoor6Speed"
        Me.txtDoor6Speed.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor6Speed.TabIndex = 177
        Me.txtDoor6Speed.Text = "10"
        Me.txtDoor6Speed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor5Speed
        '
        Me.txtDoor5Speed.Location = New System.Drawing.Point(216, 80)
        Me.txtDoor5Speed.Name = "txtDoor5Speed"
        Me.txtDoor5Speed.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor5Speed.TabIndex = 176
        Me.txtDoor5Speed.Text = "10"
        Me.txtDoor5Speed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor4Speed
        '
        Me.txtDoor4Speed.Location = New System.Drawing.Point(144, 80)
        Me.txtDoor4Speed.Name = "txtDoor4Speed"
        Me.txtDoor4Speed.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor4Speed.TabIndex = 175
        Me.txtDoor4Speed.Text = "10"
        Me.txtDoor4Speed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor3Speed
        '
        Me.txtDoor3Speed.Location = New System.Drawing.Point(288, 40)
        Me.txtDoor3Speed.Name = "txtDoor3Speed"
        Me.txtDoor3Speed.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor3Speed.TabIndex = 174
        Me.txtDoor3Speed.Text = "10"
        Me.txtDoor3Speed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor2Speed
        '
        Me.txtDoor2Speed.Location = New System.Drawing.Point(216, 40)
        Me.txtDoor2Speed.Name = "txtDoor2Speed"
        Me.txtDoor2Speed.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor2Speed.TabIndex = 173
        Me.txtDoor2Speed.Text = "10"
        Me.txtDoor2Speed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblWheelsSpeed
        '
        Me.lblWheelsSpeed.Location = New System.Drawing.Point(16, 24)
        Me.lblWheelsSpeed.Name = "lblWheelsSpeed"
        Me.lblWheelsSpeed.Size = New System.Drawing.Size(104, 16)
        Me.lblWheelsSpeed.TabIndex = 75
        Me.lblWheelsSpeed.Text = "Wheels Speed"
        Me.lblWheelsSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWheelsSpeed
        '
        Me.txtWheelsSpeed.Location = New System.Drawing.Point(48, 40)
        Me.txtWheelsSpeed.Name = "txtWheelsSpeed"
        Me.txtWheelsSpeed.Size = New System.Drawing.Size(40, 20)
        Me.txtWheelsSpeed.TabIndex = 172
        Me.txtWheelsSpeed.Text = "25"
        Me.txtWheelsSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor1Speed
        '
        Me.txtDoor1Speed.Location = New System.Drawing.Point(144, 40)
        Me.txtDoor1Speed.Name = "txtDoor1Speed"
        Me.txtDoor1Speed.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor1Speed.TabIndex = 171
        Me.txtDoor1Speed.Text = "10"
        Me.txtDoor1Speed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDoorSpeed
        '
        Me.lblDoorSpeed.Location = New System.Drawing.Point(184, 8)
        Me.lblDoorSpeed.Name = "lblDoorSpeed"
        Me.lblDoorSpeed.Size = New System.Drawing.Size(72, 16)
        Me.lblDoorSpeed.TabIndex = 74
        Me.lblDoorSpeed.Text = "Door Speeds"
        Me.lblDoorSpeed.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 24)
        Me.Label1.TabIndex = 169
        Me.Label1.Text = "<Enter> or double-click to send."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbWheelsSwitch
        '
        Me.cbWheelsSwitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWheelsSwitch.Items.AddRange(New Object() {"Wheels-Up Switch Is Disabled", "Wheels-Up Switch Is Enabled"})
        Me.cbWheelsSwitch.Location = New System.Drawing.Point(24, 424)
        Me.cbWheelsSwitch.Name = "cbWheelsSwitch"
        Me.cbWheelsSwitch.Size = New System.Drawing.Size(232, 21)
        Me.cbWheelsSwitch.TabIndex = 180
        '
        'cbOperatingMode
        '
        Me.cbOperatingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOperatingMode.Items.AddRange(New Object() {"Operating Mode 1:   6 doors, 1 wheels", "Operating Mode 2:   4 doors, 3 wheels", "Operating Mode 3:   P-51 6 doors, 1 wheels", "Operating Mode 4:   P-51 4 doors, 3 wheels", "Operating Mode 5:   All together", "Operating Mode 6:   Sequential 1-7, 7-1", "Operating Mode 7:   Sequential 1-7, 1-7"})
        Me.cbOperatingMode.Location = New System.Drawing.Point(24, 376)
        Me.cbOperatingMode.Name = "cbOperatingMode"
        Me.cbOperatingMode.Size = New System.Drawing.Size(232, 21)
        Me.cbOperatingMode.TabIndex = 169
        '
        'pnlManual
        '
        Me.pnlManual.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlManual.Controls.Add(Me.btnSettings)
        Me.pnlManual.Controls.Add(Me.btnGearDown)
        Me.pnlManual.Controls.Add(Me.btnGearUp)
        Me.pnlManual.Controls.Add(Me.btnPortLL)
        Me.pnlManual.Controls.Add(Me.btnStbdLL)
        Me.pnlManual.Controls.Add(Me.lblManualControlsBox)
        Me.pnlManual.Location = New System.Drawing.Point(464, 560)
        Me.pnlManual.Name = "pnlManual"
        Me.pnlManual.Size = New System.Drawing.Size(400, 144)
        Me.pnlManual.TabIndex = 165
        '
        'btnSettings
        '
        Me.btnSettings.Location = New System.Drawing.Point(224, 104)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(104, 24)
        Me.btnSettings.TabIndex = 170
        Me.btnSettings.Text = "End Gear Cycle"
        '
        'btnGearDown
        '
        Me.btnGearDown.Location = New System.Drawing.Point(224, 72)
        Me.btnGearDown.Name = "btnGearDown"
        Me.btnGearDown.Size = New System.Drawing.Size(104, 24)
        Me.btnGearDown.TabIndex = 169
        Me.btnGearDown.Text = "Lower Gear"
        '
        'btnGearUp
        '
        Me.btnGearUp.Location = New System.Drawing.Point(224, 40)
        Me.btnGearUp.Name = "btnGearUp"
        Me.btnGearUp.Size = New System.Drawing.Size(104, 24)
        Me.btnGearUp.TabIndex = 168
        Me.btnGearUp.Text = "Raise Gear"
        '
        'btnPortLL
        '
        Me.btnPortLL.Location = New System.Drawing.Point(90, 40)
        Me.btnPortLL.Name = "btnPortLL"
        Me.btnPortLL.Size = New System.Drawing.Size(110, 32)
        Me.btnPortLL.TabIndex = 87
        Me.btnPortLL.Text = "Port Landing Light"
        '
        'btnStbdLL
        '
        Me.btnStbdLL.Location = New System.Drawing.Point(90, 96)
        Me.btnStbdLL.Name = "btnStbdLL"
        Me.btnStbdLL.Size = New System.Drawing.Size(110, 32)
        Me.btnStbdLL.TabIndex = 84
        Me.btnStbdLL.Text = "Stbd Landing Light"
        '
        'pnlPositions
        '
        Me.pnlPositions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPositions.Controls.Add(Me.Label20)
        Me.pnlPositions.Controls.Add(Me.Label19)
        Me.pnlPositions.Controls.Add(Me.lblChannelNames)
        Me.pnlPositions.Controls.Add(Me.LblEnter1)
        Me.pnlPositions.Controls.Add(Me.pnlDoor1)
        Me.pnlPositions.Controls.Add(Me.pnlDoor2)
        Me.pnlPositions.Controls.Add(Me.pnlDoor3)
        Me.pnlPositions.Controls.Add(Me.pnlDoor4)
        Me.pnlPositions.Controls.Add(Me.pnlDoor5)
        Me.pnlPositions.Controls.Add(Me.pnlDoor6)
        Me.pnlPositions.Controls.Add(Me.pnlWheels)
        Me.pnlPositions.Controls.Add(Me.lblPositionSettingsBox)
        Me.pnlPositions.Location = New System.Drawing.Point(56, 88)
        Me.pnlPositions.Name = "pnlPositions"
        Me.pnlPositions.Size = New System.Drawing.Size(368, 552)
        Me.pnlPositions.TabIndex = 164
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(16, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 16)
        Me.Label20.TabIndex = 168
        Me.Label20.Text = "Number"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(136, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 16)
        Me.Label19.TabIndex = 167
        Me.Label19.Text = "Name"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblChannelNames
        '
        Me.lblChannelNames.Location = New System.Drawing.Point(64, 40)
        Me.lblChannelNames.Name = "lblChannelNames"
        Me.lblChannelNames.Size = New System.Drawing.Size(96, 16)
        Me.lblChannelNames.TabIndex = 166
        Me.lblChannelNames.Text = "Servo Channel"
        Me.lblChannelNames.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblEnter1
        '
        Me.LblEnter1.Location = New System.Drawing.Point(248, 48)
        Me.LblEnter1.Name = "LblEnter1"
        Me.LblEnter1.Size = New System.Drawing.Size(112, 24)
        Me.LblEnter1.TabIndex = 163
        Me.LblEnter1.Text = "<Enter> or double-click to send."
        Me.LblEnter1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDoor1
        '
        Me.pnlDoor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDoor1.Controls.Add(Me.txtServo1Name)
        Me.pnlDoor1.Controls.Add(Me.lblDoor1Closed)
        Me.pnlDoor1.Controls.Add(Me.lblDoor1Open)
        Me.pnlDoor1.Controls.Add(Me.lblPcnt2)
        Me.pnlDoor1.Controls.Add(Me.lblPcnt1)
        Me.pnlDoor1.Controls.Add(Me.txtDoor1ClosedPosition)
        Me.pnlDoor1.Controls.Add(Me.txtDoor1OpenPosition)
        Me.pnlDoor1.Controls.Add(Me.lblSrv1)
        Me.pnlDoor1.Location = New System.Drawing.Point(24, 72)
        Me.pnlDoor1.Name = "pnlDoor1"
        Me.pnlDoor1.Size = New System.Drawing.Size(320, 64)
        Me.pnlDoor1.TabIndex = 149
        '
        'txtServo1Name
        '
        Me.txtServo1Name.BackColor = System.Drawing.SystemColors.Control
        Me.txtServo1Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtServo1Name.Location = New System.Drawing.Point(32, 7)
        Me.txtServo1Name.Multiline = True
        Me.txtServo1Name.Name = "txtServo1Name"
        Me.txtServo1Name.Size = New System.Drawing.Size(168, 48)
        Me.txtServo1Name.TabIndex = 198
        Me.txtServo1Name.Text = "Servo 1"
        Me.txtServo1Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtServo1Name.WordWrap = False
        '
        'lblDoor1Closed
        '
        Me.lblDoor1Closed.Location = New System.Drawing.Point(208, 32)
        Me.lblDoor1Closed.Name = "lblDoor1Closed"
        Me.lblDoor1Closed.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor1Closed.TabIndex = 194
        Me.lblDoor1Closed.Text = "Closed"
        Me.lblDoor1Closed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDoor1Open
        '
        Me.lblDoor1Open.Location = New System.Drawing.Point(208, 8)
        Me.lblDoor1Open.Name = "lblDoor1Open"
        Me.lblDoor1Open.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor1Open.TabIndex = 193
        Me.lblDoor1Open.Text = "Open"
        Me.lblDoor1Open.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPcnt2
        '
        Me.lblPcnt2.Location = New System.Drawing.Point(296, 32)
        Me.lblPcnt2.Name = "lblPcnt2"
        Me.lblPcnt2.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt2.TabIndex = 192
        Me.lblPcnt2.Text = "%"
        Me.lblPcnt2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPcnt1
        '
        Me.lblPcnt1.Location = New System.Drawing.Point(296, 8)
        Me.lblPcnt1.Name = "lblPcnt1"
        Me.lblPcnt1.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt1.TabIndex = 191
        Me.lblPcnt1.Text = "%"
        Me.lblPcnt1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDoor1ClosedPosition
        '
        Me.txtDoor1ClosedPosition.Location = New System.Drawing.Point(256, 32)
        Me.txtDoor1ClosedPosition.Name = "txtDoor1ClosedPosition"
        Me.txtDoor1ClosedPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor1ClosedPosition.TabIndex = 170
        Me.txtDoor1ClosedPosition.Text = "50"
        Me.txtDoor1ClosedPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor1OpenPosition
        '
        Me.txtDoor1OpenPosition.Location = New System.Drawing.Point(256, 8)
        Me.txtDoor1OpenPosition.Name = "txtDoor1OpenPosition"
        Me.txtDoor1OpenPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor1OpenPosition.TabIndex = 169
        Me.txtDoor1OpenPosition.Text = "50"
        Me.txtDoor1OpenPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSrv1
        '
        Me.lblSrv1.Location = New System.Drawing.Point(8, 24)
        Me.lblSrv1.Name = "lblSrv1"
        Me.lblSrv1.Size = New System.Drawing.Size(8, 16)
        Me.lblSrv1.TabIndex = 169
        Me.lblSrv1.Text = "1"
        Me.lblSrv1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDoor2
        '
        Me.pnlDoor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDoor2.Controls.Add(Me.txtServo2Name)
        Me.pnlDoor2.Controls.Add(Me.txtDoor2ClosedPosition)
        Me.pnlDoor2.Controls.Add(Me.txtDoor2OpenPosition)
        Me.pnlDoor2.Controls.Add(Me.lblPcnt4)
        Me.pnlDoor2.Controls.Add(Me.lblPcnt3)
        Me.pnlDoor2.Controls.Add(Me.lblDoor2Closed)
        Me.pnlDoor2.Controls.Add(Me.lblDoor2Open)
        Me.pnlDoor2.Controls.Add(Me.lblSrv2)
        Me.pnlDoor2.Location = New System.Drawing.Point(24, 136)
        Me.pnlDoor2.Name = "pnlDoor2"
        Me.pnlDoor2.Size = New System.Drawing.Size(320, 64)
        Me.pnlDoor2.TabIndex = 150
        '
        'txtServo2Name
        '
        Me.txtServo2Name.BackColor = System.Drawing.SystemColors.Control
        Me.txtServo2Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtServo2Name.Location = New System.Drawing.Point(32, 8)
        Me.txtServo2Name.Multiline = True
        Me.txtServo2Name.Name = "txtServo2Name"
        Me.txtServo2Name.Size = New System.Drawing.Size(168, 48)
        Me.txtServo2Name.TabIndex = 197
        Me.txtServo2Name.Text = "Servo 2"
        Me.txtServo2Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtServo2Name.WordWrap = False
        '
        'txtDoor2ClosedPosition
        '
        Me.txtDoor2ClosedPosition.Location = New System.Drawing.Point(256, 32)
        Me.txtDoor2ClosedPosition.Name = "txtDoor2ClosedPosition"
        Me.txtDoor2ClosedPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor2ClosedPosition.TabIndex = 172
        Me.txtDoor2ClosedPosition.Text = "50"
        Me.txtDoor2ClosedPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor2OpenPosition
        '
        Me.txtDoor2OpenPosition.Location = New System.Drawing.Point(256, 8)
        Me.txtDoor2OpenPosition.Name = "txtDoor2OpenPosition"
        Me.txtDoor2OpenPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor2OpenPosition.TabIndex = 171
        Me.txtDoor2OpenPosition.Text = "50"
        Me.txtDoor2OpenPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPcnt4
        '
        Me.lblPcnt4.Location = New System.Drawing.Point(296, 32)
        Me.lblPcnt4.Name = "lblPcnt4"
        Me.lblPcnt4.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt4.TabIndex = 194
        Me.lblPcnt4.Text = "%"
        Me.lblPcnt4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPcnt3
        '
        Me.lblPcnt3.Location = New System.Drawing.Point(296, 8)
        Me.lblPcnt3.Name = "lblPcnt3"
        Me.lblPcnt3.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt3.TabIndex = 193
        Me.lblPcnt3.Text = "%"
        Me.lblPcnt3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblDoor2Closed
        '
        Me.lblDoor2Closed.Location = New System.Drawing.Point(208, 32)
        Me.lblDoor2Closed.Name = "lblDoor2Closed"
        Me.lblDoor2Closed.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor2Closed.TabIndex = 196
        Me.lblDoor2Closed.Text = "Closed"
        Me.lblDoor2Closed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDoor2Open
        '
        Me.lblDoor2Open.Location = New System.Drawing.Point(208, 8)
        Me.lblDoor2Open.Name = "lblDoor2Open"
        Me.lblDoor2Open.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor2Open.TabIndex = 195
        Me.lblDoor2Open.Text = "Open"
        Me.lblDoor2Open.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrv2
        '
        Me.lblSrv2.Location = New System.Drawing.Point(8, 24)
        Me.lblSrv2.Name = "lblSrv2"
        Me.lblSrv2.Size = New System.Drawing.Size(8, 16)
        Me.lblSrv2.TabIndex = 196
        Me.lblSrv2.Text = "2"
        Me.lblSrv2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDoor3
        '
        Me.pnlDoor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDoor3.Controls.Add(Me.txtServo3Name)
        Me.pnlDoor3.Controls.Add(Me.txtDoor3ClosedPosition)
        Me.pnlDoor3.Controls.Add(Me.txtDoor3OpenPosition)
        Me.pnlDoor3.Controls.Add(Me.lblPcnt6)
        Me.pnlDoor3.Controls.Add(Me.lblPcnt5)
        Me.pnlDoor3.Controls.Add(Me.lblDoor3Closed)
        Me.pnlDoor3.Controls.Add(Me.lblDoor3Open)
        Me.pnlDoor3.Controls.Add(Me.lblSrv3)
        Me.pnlDoor3.Location = New System.Drawing.Point(24, 200)
        Me.pnlDoor3.Name = "pnlDoor3"
        Me.pnlDoor3.Size = New System.Drawing.Size(320, 64)
        Me.pnlDoor3.TabIndex = 152
        '
        'txtServo3Name
        '
        Me.txtServo3Name.BackColor = System.Drawing.SystemColors.Control
        Me.txtServo3Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtServo3Name.Location = New System.Drawing.Point(32, 8)
        Me.txtServo3Name.Multiline = True
        Me.txtServo3Name.Name = "txtServo3Name"
        Me.txtServo3Name.Size = New System.Drawing.Size(168, 48)
        Me.txtServo3Name.TabIndex = 199
        Me.txtServo3Name.Text = "Servo 3"
        Me.txtServo3Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtServo3Name.WordWrap = False
        '
        'txtDoor3ClosedPosition
        '
        Me.txtDoor3ClosedPosition.Location = New System.Drawing.Point(256, 32)
        Me.txtDoor3ClosedPosition.Name = "txtDoor3ClosedPosition"
        Me.txtDoor3ClosedPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor3ClosedPosition.TabIndex = 174
        Me.txtDoor3ClosedPosition.Text = "50"
        Me.txtDoor3ClosedPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor3OpenPosition
        '
        Me.txtDoor3OpenPosition.Location = New System.Drawing.Point(256, 8)
        Me.txtDoor3OpenPosition.Name = "txtDoor3OpenPosition"
        Me.txtDoor3OpenPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor3OpenPosition.TabIndex = 173
        Me.txtDoor3OpenPosition.Text = "50"
        Me.txtDoor3OpenPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPcnt6
        '
        Me.lblPcnt6.Location = New System.Drawing.Point(296, 32)
        Me.lblPcnt6.Name = "lblPcnt6"
        Me.lblPcnt6.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt6.TabIndex = 196
        Me.lblPcnt6.Text = "%"
        Me.lblPcnt6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPcnt5
        '
        Me.lblPcnt5.Location = New System.Drawing.Point(296, 8)
        Me.lblPcnt5.Name = "lblPcnt5"
        Me.lblPcnt5.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt5.TabIndex = 195
        Me.lblPcnt5.Text = "%"
        Me.lblPcnt5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblDoor3Closed
        '
        Me.lblDoor3Closed.Location = New System.Drawing.Point(208, 32)
        Me.lblDoor3Closed.Name = "lblDoor3Closed"
        Me.lblDoor3Closed.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor3Closed.TabIndex = 198
        Me.lblDoor3Closed.Text = "Closed"
        Me.lblDoor3Closed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDoor3Open
        '
        Me.lblDoor3Open.Location = New System.Drawing.Point(208, 8)
        Me.lblDoor3Open.Name = "lblDoor3Open"
        Me.lblDoor3Open.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor3Open.TabIndex = 197
        Me.lblDoor3Open.Text = "Open"
        Me.lblDoor3Open.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrv3
        '
        Me.lblSrv3.Location = New System.Drawing.Point(8, 24)
        Me.lblSrv3.Name = "lblSrv3"
        Me.lblSrv3.Size = New System.Drawing.Size(8, 16)
        Me.lblSrv3.TabIndex = 198
        Me.lblSrv3.Text = "3"
        Me.lblSrv3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDoor4
        '
        Me.pnlDoor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDoor4.Controls.Add(Me.txtServo4Name)
        Me.pnlDoor4.Controls.Add(Me.txtDoor4ClosedPosition)
        Me.pnlDoor4.Controls.Add(Me.txtDoor4OpenPosition)
        Me.pnlDoor4.Controls.Add(Me.lblPcnt8)
        Me.pnlDoor4.Controls.Add(Me.lblPcnt7)
        Me.pnlDoor4.Controls.Add(Me.lblDoor4Closed)
        Me.pnlDoor4.Controls.Add(Me.lblDoor4Open)
        Me.pnlDoor4.Controls.Add(Me.lblSrv4)
        Me.pnlDoor4.Location = New System.Drawing.Point(24, 264)
        Me.pnlDoor4.Name = "pnlDoor4"
        Me.pnlDoor4.Size = New System.Drawing.Size(320, 64)
        Me.pnlDoor4.TabIndex = 152
        '
        'txtServo4Name
        '
        Me.txtServo4Name.BackColor = System.Drawing.SystemColors.Control
        Me.txtServo4Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtServo4Name.Location = New System.Drawing.Point(32, 8)
        Me.txtServo4Name.Multiline = True
        Me.txtServo4Name.Name = "txtServo4Name"
        Me.txtServo4Name.Size = New System.Drawing.Size(168, 48)
        Me.txtServo4Name.TabIndex = 201
        Me.txtServo4Name.Text = "Servo 4"
        Me.txtServo4Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtServo4Name.WordWrap = False
        '
        'txtDoor4ClosedPosition
        '
        Me.txtDoor4ClosedPosition.Location = New System.Drawing.Point(256, 32)
        Me.txtDoor4ClosedPosition.Name = "txtDoor4ClosedPosition"
        Me.txtDoor4ClosedPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor4ClosedPosition.TabIndex = 176
        Me.txtDoor4ClosedPosition.Text = "50"
        Me.txtDoor4ClosedPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor4OpenPosition
        '
        Me.txtDoor4OpenPosition.Location = New System.Drawing.Point(256, 8)
        Me.txtDoor4OpenPosition.Name = "txtDoor4OpenPosition"
        Me.txtDoor4OpenPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor4OpenPosition.TabIndex = 175
        Me.txtDoor4OpenPosition.Text = "50"
        Me.txtDoor4OpenPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPcnt8
        '
        Me.lblPcnt8.Location = New System.Drawing.Point(296, 32)
        Me.lblPcnt8.Name = "lblPcnt8"
        Me.lblPcnt8.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt8.TabIndex = 198
        Me.lblPcnt8.Text = "%"
        Me.lblPcnt8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPcnt7
        '
        Me.lblPcnt7.Location = New System.Drawing.Point(296, 8)
        Me.lblPcnt7.Name = "lblPcnt7"
        Me.lblPcnt7.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt7.TabIndex = 197
        Me.lblPcnt7.Text = "%"
        Me.lblPcnt7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblDoor4Closed
        '
        Me.lblDoor4Closed.Location = New System.Drawing.Point(208, 32)
        Me.lblDoor4Closed.Name = "lblDoor4Closed"
        Me.lblDoor4Closed.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor4Closed.TabIndex = 200
        Me.lblDoor4Closed.Text = "Closed"
        Me.lblDoor4Closed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDoor4Open
        '
        Me.lblDoor4Open.Location = New System.Drawing.Point(208, 8)
        Me.lblDoor4Open.Name = "lblDoor4Open"
        Me.lblDoor4Open.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor4Open.TabIndex = 199
        Me.lblDoor4Open.Text = "Open"
        Me.lblDoor4Open.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrv4
        '
        Me.lblSrv4.Location = New System.Drawing.Point(8, 24)
        Me.lblSrv4.Name = "lblSrv4"
        Me.lblSrv4.Size = New System.Drawing.Size(8, 16)
        Me.lblSrv4.TabIndex = 200
        Me.lblSrv4.Text = "4"
        Me.lblSrv4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDoor5
        '
        Me.pnlDoor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDoor5.Controls.Add(Me.txtServo5Name)
        Me.pnlDoor5.Controls.Add(Me.txtDoor5ClosedPosition)
        Me.pnlDoor5.Controls.Add(Me.txtDoor5OpenPosition)
        Me.pnlDoor5.Controls.Add(Me.lblPcnt10)
        Me.pnlDoor5.Controls.Add(Me.lblPcnt9)
        Me.pnlDoor5.Controls.Add(Me.lblDoor5Open)
        Me.pnlDoor5.Controls.Add(Me.lblDoor5Closed)
        Me.pnlDoor5.Controls.Add(Me.lblSrv5)
        Me.pnlDoor5.Location = New System.Drawing.Point(24, 328)
        Me.pnlDoor5.Name = "pnlDoor5"
        Me.pnlDoor5.Size = New System.Drawing.Size(320, 64)
        Me.pnlDoor5.TabIndex = 152
        '
        'txtServo5Name
        '
        Me.txtServo5Name.BackColor = System.Drawing.SystemColors.Control
        Me.txtServo5Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtServo5Name.Location = New System.Drawing.Point(32, 8)
        Me.txtServo5Name.Multiline = True
        Me.txtServo5Name.Name = "txtServo5Name"
        Me.txtServo5Name.Size = New System.Drawing.Size(168, 48)
        Me.txtServo5Name.TabIndex = 203
        Me.txtServo5Name.Text = "Servo 5"
        Me.txtServo5Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtServo5Name.WordWrap = False
        '
        'txtDoor5ClosedPosition
        '
        Me.txtDoor5ClosedPosition.Location = New System.Drawing.Point(256, 32)
        Me.txtDoor5ClosedPosition.Name = "txtDoor5ClosedPosition"
        Me.txtDoor5ClosedPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor5ClosedPosition.TabIndex = 178
        Me.txtDoor5ClosedPosition.Text = "50"
        Me.txtDoor5ClosedPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor5OpenPosition
        '
        Me.txtDoor5OpenPosition.Location = New System.Drawing.Point(256, 8)
        Me.txtDoor5OpenPosition.Name = "txtDoor5OpenPosition"
        Me.txtDoor5OpenPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor5OpenPosition.TabIndex = 177
        Me.txtDoor5OpenPosition.Text = "50"
        Me.txtDoor5OpenPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPcnt10
        '
        Me.lblPcnt10.Location = New System.Drawing.Point(296, 32)
        Me.lblPcnt10.Name = "lblPcnt10"
        Me.lblPcnt10.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt10.TabIndex = 200
        Me.lblPcnt10.Text = "%"
        Me.lblPcnt10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPcnt9
        '
        Me.lblPcnt9.Location = New System.Drawing.Point(296, 8)
        Me.lblPcnt9.Name = "lblPcnt9"
        Me.lblPcnt9.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt9.TabIndex = 199
        Me.lblPcnt9.Text = "%"
        Me.lblPcnt9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblDoor5Open
        '
        Me.lblDoor5Open.Location = New System.Drawing.Point(208, 8)
        Me.lblDoor5Open.Name = "lblDoor5Open"
        Me.lblDoor5Open.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor5Open.TabIndex = 201
        Me.lblDoor5Open.Text = "Open"
        Me.lblDoor5Open.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDoor5Closed
        '
        Me.lblDoor5Closed.Location = New System.Drawing.Point(208, 32)
        Me.lblDoor5Closed.Name = "lblDoor5Closed"
        Me.lblDoor5Closed.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor5Closed.TabIndex = 202
        Me.lblDoor5Closed.Text = "Closed"
        Me.lblDoor5Closed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrv5
        '
        Me.lblSrv5.Location = New System.Drawing.Point(8, 24)
        Me.lblSrv5.Name = "lblSrv5"
        Me.lblSrv5.Size = New System.Drawing.Size(8, 16)
        Me.lblSrv5.TabIndex = 202
        Me.lblSrv5.Text = "5"
        Me.lblSrv5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDoor6
        '
        Me.pnlDoor6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDoor6.Controls.Add(Me.txtServo6Name)
        Me.pnlDoor6.Controls.Add(Me.txtDoor6ClosedPosition)
        Me.pnlDoor6.Controls.Add(Me.txtDoor6OpenPosition)
        Me.pnlDoor6.Controls.Add(Me.lblPcnt12)
        Me.pnlDoor6.Controls.Add(Me.lblPcnt11)
        Me.pnlDoor6.Controls.Add(Me.lblDoor6Closed)
        Me.pnlDoor6.Controls.Add(Me.lblDoor6Open)
        Me.pnlDoor6.Controls.Add(Me.lblSrv6)
        Me.pnlDoor6.Location = New System.Drawing.Point(24, 392)
        Me.pnlDoor6.Name = "pnlDoor6"
        Me.pnlDoor6.Size = New System.Drawing.Size(320, 64)
        Me.pnlDoor6.TabIndex = 152
        '
        'txtServo6Name
        '
        Me.txtServo6Name.BackColor = System.Drawing.SystemColors.Control
        Me.txtServo6Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtServo6Name.Location = New System.Drawing.Point(32, 8)
        Me.txtServo6Name.Multiline = True
        Me.txtServo6Name.Name = "txtServo6Name"
        Me.txtServo6Name.Size = New System.Drawing.Size(168, 48)
        Me.txtServo6Name.TabIndex = 203
        Me.txtServo6Name.Text = "Servo 6"
        Me.txtServo6Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtServo6Name.WordWrap = False
        '
        'txtDoor6ClosedPosition
        '
        Me.txtDoor6ClosedPosition.Location = New System.Drawing.Point(256, 32)
        Me.txtDoor6ClosedPosition.Name = "txtDoor6ClosedPosition"
        Me.txtDoor6ClosedPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor6ClosedPosition.TabIndex = 180
        Me.txtDoor6ClosedPosition.Text = "50"
        Me.txtDoor6ClosedPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDoor6OpenPosition
        '
        Me.txtDoor6OpenPosition.Location = New System.Drawing.Point(256, 8)
        Me.txtDoor6OpenPosition.Name = "txtDoor6OpenPosition"
        Me.txtDoor6OpenPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtDoor6OpenPosition.TabIndex = 179
        Me.txtDoor6OpenPosition.Text = "50"
        Me.txtDoor6OpenPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPcnt12
        '
        Me.lblPcnt12.Location = New System.Drawing.Point(296, 32)
        Me.lblPcnt12.Name = "lblPcnt12"
        Me.lblPcnt12.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt12.TabIndex = 202
        Me.lblPcnt12.Text = "%"
        Me.lblPcnt12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPcnt11
        '
        Me.lblPcnt11.Location = New System.Drawing.Point(296, 8)
        Me.lblPcnt11.Name = "lblPcnt11"
        Me.lblPcnt11.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt11.TabIndex = 201
        Me.lblPcnt11.Text = "%"
        Me.lblPcnt11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblDoor6Closed
        '
        Me.lblDoor6Closed.Location = New System.Drawing.Point(208, 32)
        Me.lblDoor6Closed.Name = "lblDoor6Closed"
        Me.lblDoor6Closed.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor6Closed.TabIndex = 202
        Me.lblDoor6Closed.Text = "Closed"
        Me.lblDoor6Closed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDoor6Open
        '
        Me.lblDoor6Open.Location = New System.Drawing.Point(208, 8)
        Me.lblDoor6Open.Name = "lblDoor6Open"
        Me.lblDoor6Open.Size = New System.Drawing.Size(40, 23)
        Me.lblDoor6Open.TabIndex = 201
        Me.lblDoor6Open.Text = "Open"
        Me.lblDoor6Open.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrv6
        '
        Me.lblSrv6.Location = New System.Drawing.Point(8, 24)
        Me.lblSrv6.Name = "lblSrv6"
        Me.lblSrv6.Size = New System.Drawing.Size(8, 16)
        Me.lblSrv6.TabIndex = 204
        Me.lblSrv6.Text = "6"
        Me.lblSrv6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlWheels
        '
        Me.pnlWheels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWheels.Controls.Add(Me.txtServo7Name)
        Me.pnlWheels.Controls.Add(Me.txtWheelsUpPosition)
        Me.pnlWheels.Controls.Add(Me.txtWheelsDownPosition)
        Me.pnlWheels.Controls.Add(Me.lblPcnt14)
        Me.pnlWheels.Controls.Add(Me.lblPcnt13)
        Me.pnlWheels.Controls.Add(Me.lblWheelsUp)
        Me.pnlWheels.Controls.Add(Me.lblWheelsDown)
        Me.pnlWheels.Controls.Add(Me.lblSrv7)
        Me.pnlWheels.Location = New System.Drawing.Point(24, 456)
        Me.pnlWheels.Name = "pnlWheels"
        Me.pnlWheels.Size = New System.Drawing.Size(320, 64)
        Me.pnlWheels.TabIndex = 151
        '
        'txtServo7Name
        '
        Me.txtServo7Name.BackColor = System.Drawing.SystemColors.Control
        Me.txtServo7Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtServo7Name.Location = New System.Drawing.Point(32, 8)
        Me.txtServo7Name.Multiline = True
        Me.txtServo7Name.Name = "txtServo7Name"
        Me.txtServo7Name.Size = New System.Drawing.Size(168, 48)
        Me.txtServo7Name.TabIndex = 205
        Me.txtServo7Name.Text = "Servo 7"
        Me.txtServo7Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtServo7Name.WordWrap = False
        '
        'txtWheelsUpPosition
        '
        Me.txtWheelsUpPosition.Location = New System.Drawing.Point(256, 32)
        Me.txtWheelsUpPosition.Name = "txtWheelsUpPosition"
        Me.txtWheelsUpPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtWheelsUpPosition.TabIndex = 182
        Me.txtWheelsUpPosition.Text = "50"
        Me.txtWheelsUpPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWheelsDownPosition
        '
        Me.txtWheelsDownPosition.Location = New System.Drawing.Point(256, 8)
        Me.txtWheelsDownPosition.Name = "txtWheelsDownPosition"
        Me.txtWheelsDownPosition.Size = New System.Drawing.Size(40, 20)
        Me.txtWheelsDownPosition.TabIndex = 181
        Me.txtWheelsDownPosition.Text = "50"
        Me.txtWheelsDownPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPcnt14
        '
        Me.lblPcnt14.Location = New System.Drawing.Point(296, 32)
        Me.lblPcnt14.Name = "lblPcnt14"
        Me.lblPcnt14.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt14.TabIndex = 204
        Me.lblPcnt14.Text = "%"
        Me.lblPcnt14.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPcnt13
        '
        Me.lblPcnt13.Location = New System.Drawing.Point(296, 8)
        Me.lblPcnt13.Name = "lblPcnt13"
        Me.lblPcnt13.Size = New System.Drawing.Size(16, 16)
        Me.lblPcnt13.TabIndex = 203
        Me.lblPcnt13.Text = "%"
        Me.lblPcnt13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblWheelsUp
        '
        Me.lblWheelsUp.Location = New System.Drawing.Point(208, 32)
        Me.lblWheelsUp.Name = "lblWheelsUp"
        Me.lblWheelsUp.Size = New System.Drawing.Size(40, 23)
        Me.lblWheelsUp.TabIndex = 204
        Me.lblWheelsUp.Text = "Up"
        Me.lblWheelsUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWheelsDown
        '
        Me.lblWheelsDown.Location = New System.Drawing.Point(208, 8)
        Me.lblWheelsDown.Name = "lblWheelsDown"
        Me.lblWheelsDown.Size = New System.Drawing.Size(40, 23)
        Me.lblWheelsDown.TabIndex = 203
        Me.lblWheelsDown.Text = "Down"
        Me.lblWheelsDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSrv7
        '
        Me.lblSrv7.Location = New System.Drawing.Point(8, 24)
        Me.lblSrv7.Name = "lblSrv7"
        Me.lblSrv7.Size = New System.Drawing.Size(8, 16)
        Me.lblSrv7.TabIndex = 205
        Me.lblSrv7.Text = "7"
        Me.lblSrv7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPositionSettingsBox
        '
        Me.lblPositionSettingsBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPositionSettingsBox.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblPositionSettingsBox.Location = New System.Drawing.Point(56, 8)
        Me.lblPositionSettingsBox.Name = "lblPositionSettingsBox"
        Me.lblPositionSettingsBox.Size = New System.Drawing.Size(240, 24)
        Me.lblPositionSettingsBox.TabIndex = 162
        Me.lblPositionSettingsBox.Text = "Position Settings"
        Me.lblPositionSettingsBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu_File, Me.Menu_LGC, Me.Menu_CommPort, Me.Menu_Options, Me.Menu_Help})
        '
        'Menu_File
        '
        Me.Menu_File.Index = 0
        Me.Menu_File.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu_File_New, Me.Menu_File_Open, Me.Menu_File_Save, Me.Menu_File_SaveAs, Me.MenuFileSep, Me.Menu_File_Exit})
        Me.Menu_File.Text = "File"
        '
        'Menu_File_New
        '
        Me.Menu_File_New.Index = 0
        Me.Menu_File_New.Text = "New"
        '
        'Menu_File_Open
        '
        Me.Menu_File_Open.Index = 1
        Me.Menu_File_Open.Text = "Open"
        '
        'Menu_File_Save
        '
        Me.Menu_File_Save.Index = 2
        Me.Menu_File_Save.Text = "Save"
        '
        'Menu_File_SaveAs
        '
        Me.Menu_File_SaveAs.Index = 3
        Me.Menu_File_SaveAs.Text = "Save As"
        '
        'MenuFileSep
        '
        Me.MenuFileSep.Index = 4
        Me.MenuFileSep.Text = "-"
        '
        'Menu_File_Exit
        '
        Me.Menu_File_Exit.Index = 5
        Me.Menu_File_Exit.Text = "Exit"
        '
        'Menu_LGC
        '
        Me.Menu_LGC.Index = 1
        Me.Menu_LGC.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu_LGC_Connect, Me.Menu_LGC_Disconnect, Me.MenuItem1, Me.Menu_LGC_Read, Me.Menu_LGC_Send, Me.Menu_LGC_Restart})
        Me.Menu_LGC.Text = "Controller"
        '
        'Menu_LGC_Connect
        '
        Me.Menu_LGC_Connect.Index = 0
        Me.Menu_LGC_Connect.Text = "Connect"
        '
        'Menu_LGC_Disconnect
        '
        Me.Menu_LGC_Disconnect.Index = 1
        Me.Menu_LGC_Disconnect.Text = "Disconnect"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'Menu_LGC_Read
        '
        Me.Menu_LGC_Read.Index = 3
        Me.Menu_LGC_Read.Text = "Upload From Controller"
        '
        'Menu_LGC_Send
        '
        Me.Menu_LGC_Send.Index = 4
        Me.Menu_LGC_Send.Text = "Download To Controller"
        '
        'Menu_LGC_Restart
        '
        Me.Menu_LGC_Restart.Index = 5
        Me.Menu_LGC_Restart.Text = "Restart Controller"
        '
        'Menu_CommPort
        '
        Me.Menu_CommPort.Index = 2
        Me.Menu_CommPort.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu_CommPort_CheckForPorts, Me.MenuItem2, Me.Menu_CommPort_Comm1, Me.Menu_CommPort_Comm2, Me.Menu_CommPort_Comm3, Me.Menu_CommPort_Comm4, Me.Menu_CommPort_Comm5, Me.Menu_CommPort_Comm6, Me.Menu_CommPort_Comm7, Me.Menu_CommPort_Comm8})
        Me.Menu_CommPort.Text = "Comm"
        '
        'Menu_CommPort_CheckForPorts
        '
        Me.Menu_CommPort_CheckForPorts.Index = 0
        Me.Menu_CommPort_CheckForPorts.Text = "Check For Ports"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'Menu_CommPort_Comm1
        '
        Me.Menu_CommPort_Comm1.Index = 2
        Me.Menu_CommPort_Comm1.Text = "Set Comm 1"
        '
        'Menu_CommPort_Comm2
        '
        Me.Menu_CommPort_Comm2.Index = 3
        Me.Menu_CommPort_Comm2.Text = "Set Comm 2"
        '
        'Menu_CommPort_Comm3
        '
        Me.Menu_CommPort_Comm3.Index = 4
        Me.Menu_CommPort_Comm3.Text = "Set Comm 3"
        '
        'Menu_CommPort_Comm4
        '
        Me.Menu_CommPort_Comm4.Index = 5
        Me.Menu_CommPort_Comm4.Text = "Set Comm 4"
        '
        'Menu_CommPort_Comm5
        '
        Me.Menu_CommPort_Comm5.Index = 6
        Me.Menu_CommPort_Comm5.Text = "Set Comm 5"
        '
        'Menu_CommPort_Comm6
        '
        Me.Menu_CommPort_Comm6.Index = 7
        Me.Menu_CommPort_Comm6.Text = "Set Comm 6"
        '
        'Menu_CommPort_Comm7
        '
        Me.Menu_CommPort_Comm7.Index = 8
        Me.Menu_CommPort_Comm7.Text = "Set Comm 7"
        '
        'Menu_CommPort_Comm8
        '
        Me.Menu_CommPort_Comm8.Index = 9
        Me.Menu_CommPort_Comm8.Text = "Set Comm 8"
        '
        'Menu_Options
        '
        Me.Menu_Options.Index = 3
        Me.Menu_Options.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu_Options_CountsPerMillisecond, Me.MenuItem3, Me.Menu_Options_PositionLowLimit, Me.Menu_Options_PositionHighLimit, Me.Menu_Options_SpeedHighLimit, Me.Menu_Options_DelayHighLimit, Me.MenuItem5, Me.Menu_Options_SaveOnExit})
        Me.Menu_Options.Text = "Options"
        '
        'Menu_Options_CountsPerMillisecond
        '
        Me.Menu_Options_CountsPerMillisecond.Index = 0
        Me.Menu_Options_CountsPerMillisecond.Text = "Counts Per Millisecond"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'Menu_Options_PositionLowLimit
        '
        Me.Menu_Options_PositionLowLimit.Index = 2
        Me.Menu_Options_PositionLowLimit.Text = "Position Low Limit"
        '
        'Menu_Options_PositionHighLimit
        '
        Me.Menu_Options_PositionHighLimit.Index = 3
        Me.Menu_Options_PositionHighLimit.Text = "Position High Limit"
        '
        'Menu_Options_SpeedHighLimit
        '
        Me.Menu_Options_SpeedHighLimit.Index = 4
        Me.Menu_Options_SpeedHighLimit.Text = "Speed High Limit"
        '
        'Menu_Options_DelayHighLimit
        '
        Me.Menu_Options_DelayHighLimit.Index = 5
        Me.Menu_Options_DelayHighLimit.Text = "Delay High Limit"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 6
        Me.MenuItem5.Text = "-"
        '
        'Menu_Options_SaveOnExit
        '
        Me.Menu_Options_SaveOnExit.Index = 7
        Me.Menu_Options_SaveOnExit.Text = "Save On Exit"
        '
        'Menu_Help
        '
        Me.Menu_Help.Index = 4
        Me.Menu_Help.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menu_Help_CALNERIA_Manager_Help, Me.Menu_Help_About, Me.MenuItem4, Me.Menu_Help_Website})
        Me.Menu_Help.Text = "Help"
        '
        'Menu_Help_CALNERIA_Manager_Help
        '
        Me.Menu_Help_CALNERIA_Manager_Help.Index = 0
        Me.Menu_Help_CALNERIA_Manager_Help.Text = "CALNERIA Manager Help"
        '
        'Menu_Help_About
        '
        Me.Menu_Help_About.Index = 1
        Me.Menu_Help_About.Text = "About"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'Menu_Help_Website
        '
        Me.Menu_Help_Website.Index = 3
        Me.Menu_Help_Website.Text = "Minerex Automation Website"
        '
        'LGCParamReadTimer
        '
        Me.LGCParamReadTimer.Interval = 1200
        '
        'LGCCommandAckTimer
        '
        Me.LGCCommandAckTimer.Interval = 2000
        '
        'tmrLandingLights
        '
        Me.tmrLandingLights.Interval = 2000
        '
        'MessageTimer
        '
        Me.MessageTimer.Interval = 5000
        '
        'LGCCycleAckTimer
        '
        Me.LGCCycleAckTimer.Interval = 2000
        '
        'DownloadTimer
        '
        Me.DownloadTimer.Interval = 1200
        '
        'lblDownCyclePrompt
        '
        Me.lblDownCyclePrompt.BackColor = System.Drawing.SystemColors.Control
        Me.lblDownCyclePrompt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDownCyclePrompt.ForeColor = System.Drawing.Color.Red
        Me.lblDownCyclePrompt.Location = New System.Drawing.Point(56, 664)
        Me.lblDownCyclePrompt.Name = "lblDownCyclePrompt"
        Me.lblDownCyclePrompt.Size = New System.Drawing.Size(368, 40)
        Me.lblDownCyclePrompt.TabIndex = 171
        Me.lblDownCyclePrompt.Text = "  To avoid unwanted motion, cycle the gear to the chosen starting position before " & _
            "powering-down the controller."
        Me.lblDownCyclePrompt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFileName
        '
        Me.lblFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFileName.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblFileName.Location = New System.Drawing.Point(56, 40)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(808, 40)
        Me.lblFileName.TabIndex = 169
        Me.lblFileName.Text = "Current Project Name"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbMain
        '
        Me.tbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.sep1, Me.tbNew, Me.tbOpen, Me.tbSave, Me.sep2, Me.sep2a, Me.tbConnect, Me.tbUpLoad, Me.tbDownLoad, Me.tbRestart, Me.tbDisconnect, Me.sep3, Me.sep3a, Me.tbUp, Me.tbDown, Me.tbEndOps, Me.sep4, Me.sep4a, Me.tbHelp})
        Me.tbMain.DropDownArrows = True
        Me.tbMain.ImageList = Me.ilTools
        Me.tbMain.Location = New System.Drawing.Point(0, 0)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowToolTips = True
        Me.tbMain.Size = New System.Drawing.Size(928, 28)
        Me.tbMain.TabIndex = 172
        '
        'sep1
        '
        Me.sep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbNew
        '
        Me.tbNew.ImageIndex = 12
        Me.tbNew.Tag = "New"
        Me.tbNew.ToolTipText = "New Project"
        '
        'tbOpen
        '
        Me.tbOpen.ImageIndex = 0
        Me.tbOpen.Tag = "Open"
        Me.tbOpen.ToolTipText = "Open LGC Project"
        '
        'tbSave
        '
        Me.tbSave.ImageIndex = 1
        Me.tbSave.Tag = "Save"
        Me.tbSave.ToolTipText = "Save Current Project"
        '
        'sep2
        '
        Me.sep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'sep2a
        '
        Me.sep2a.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbConnect
        '
        Me.tbConnect.ImageIndex = 2
        Me.tbConnect.Tag = "Connect"
        Me.tbConnect.ToolTipText = "Connect To Controller"
        '
        'tbUpLoad
        '
        Me.tbUpLoad.ImageIndex = 10
        Me.tbUpLoad.Tag = "Upload"
        Me.tbUpLoad.ToolTipText = "Upload From The Controller"
        '
        'tbDownLoad
        '
        Me.tbDownLoad.ImageIndex = 9
        Me.tbDownLoad.Tag = "Download"
        Me.tbDownLoad.ToolTipText = "Download To The Controller"
        '
        'tbRestart
        '
        Me.tbRestart.ImageIndex = 11
        Me.tbRestart.Tag = "Restart"
        Me.tbRestart.ToolTipText = "Restart The Controller"
        '
        'tbDisconnect
        '
        Me.tbDisconnect.ImageIndex = 3
        Me.tbDisconnect.Tag = "Disconnect"
        Me.tbDisconnect.ToolTipText = "Disconnect Controller"
        '
        'sep3
        '
        Me.sep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'sep3a
        '
        Me.sep3a.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbUp
        '
        Me.tbUp.ImageIndex = 4
        Me.tbUp.Tag = "Up"
        Me.tbUp.ToolTipText = "Raise Landing Gear"
        '
        'tbDown
        '
        Me.tbDown.ImageIndex = 8
        Me.tbDown.Tag = "Down"
        Me.tbDown.ToolTipText = "Lower Landing Gear"
        '
        'tbEndOps
        '
        Me.tbEndOps.ImageIndex = 6
        Me.tbEndOps.Tag = "EndOps"
        Me.tbEndOps.ToolTipText = "End gear cycling operations, Return to the manual settings mode"
        '
        'sep4
        '
        Me.sep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'sep4a
        '
        Me.sep4a.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbHelp
        '
        Me.tbHelp.ImageIndex = 7
        Me.tbHelp.Tag = "Help"
        Me.tbHelp.ToolTipText = "CALNERIA Manager Help"
        '
        'ilTools
        '
        Me.ilTools.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.ilTools.ImageSize = New System.Drawing.Size(16, 16)
        Me.ilTools.ImageStream = CType(resources.GetObject("ilTools.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTools.TransparentColor = System.Drawing.Color.Transparent
        '
        'CALNERIA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(928, 719)
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.lblDownCyclePrompt)
        Me.Controls.Add(Me.pnlOperation)
        Me.Controls.Add(Me.pnlPositions)
        Me.Controls.Add(Me.pnlManual)
        Me.Controls.Add(Me.lblFileName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "CALNERIA"
        Me.Text = "Landing Gear Controller Manager"
        Me.pnlOperation.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlManual.ResumeLayout(False)
        Me.pnlPositions.ResumeLayout(False)
        Me.pnlDoor1.ResumeLayout(False)
        Me.pnlDoor2.ResumeLayout(False)
        Me.pnlDoor3.ResumeLayout(False)
        Me.pnlDoor4.ResumeLayout(False)
        Me.pnlDoor5.ResumeLayout(False)
        Me.pnlDoor6.ResumeLayout(False)
        Me.pnlWheels.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
