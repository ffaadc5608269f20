' Fills and gates this form's controls from the settings and cycle state in LGC and from
' mAppConfig. InitializeForm first turns everything off through DisableLgcControls, then loads
' values with LoadControlValues and captions with SetLabels, and both of those branch on the
' string LGC.Config.Mode. The public EnableLgcControls and DisableLgcControls switch the controls
' as a whole. The position boxes are handled as two groups, open/down and closed/up, and which
' group is enabled follows LGC.GearCycleStatus. mInitializing is True while values are loaded, and
' CancelIsDirties runs at the end of loading so the loaded values start out unchanged.
Option Strict Off
Option Explicit On

Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the captions of the speed, delay, open/down and closed/up rows from LGC.Config.Mode. It
    ''' reads nothing else, so it can run again whenever the mode changes, and it changes only Text,
    ''' never Enabled.
    ''' </summary>
    Private Sub SetLabels()
        Select Case LGC.Config.Mode
            ' Modes "0" and "2" show six doors and one wheels row.
            Case "0", "2"
                lblDoor1Speed.Text = "Door 1"
                lblDoor2Speed.Text = "Door 2"
                lblDoor3Speed.Text = "Door 3"
                lblDoor4Speed.Text = "Door 4"
                lblDoor5Speed.Text = "Door 5"
                lblDoor6Speed.Text = "Door 6"
                lblWheelsSpeed.Text = "Wheels Speed"

                ' A single "Doors" caption heads the delay column on row 1 and rows 2 to 6 are
                ' blank, which matches EnableLgcControls enabling only the door 1 and wheels delay
                ' boxes outside modes "5" and "6".
                lblDoor1Delay.Text = "Doors"
                lblDoor2Delay.Text = ""
                lblDoor3Delay.Text = ""
                lblDoor4Delay.Text = ""
                lblDoor5Delay.Text = ""
                lblDoor6Delay.Text = ""
                lblWheelsDelay.Text = "After-Wheels Delay"

                lblDoor1Open.Text = "Open"
                lblDoor2Open.Text = "Open"
                lblDoor3Open.Text = "Open"
                lblDoor4Open.Text = "Open"
                lblDoor5Open.Text = "Open"
                lblDoor6Open.Text = "Open"
                lblWheelsDown.Text = "Down"

                lblDoor1Closed.Text = "Closed"
                lblDoor2Closed.Text = "Closed"
                lblDoor3Closed.Text = "Closed"
                lblDoor4Closed.Text = "Closed"
                lblDoor5Closed.Text = "Closed"
                lblDoor6Closed.Text = "Closed"
                lblWheelsUp.Text = "Up"

            ' Modes "1" and "3" reuse the door 5 and door 6 rows as the second and third wheel, so
            ' their open/closed captions become Down/Up. The wheels row becomes wheel 1.
            Case "1", "3"
                lblDoor1Speed.Text = "Door 1"
                lblDoor2Speed.Text = "Door 2"
                lblDoor3Speed.Text = "Door 3"
                lblDoor4Speed.Text = "Door 4"
                lblDoor5Speed.Text = "Wh 2 Speed"
                lblDoor6Speed.Text = "Wh 3 Speed"
                lblWheelsSpeed.Text = "Wheel 1 Speed"

                lblDoor1Delay.Text = "Doors"
                lblDoor2Delay.Text = ""
                lblDoor3Delay.Text = ""
                lblDoor4Delay.Text = ""
                lblDoor5Delay.Text = ""
                lblDoor6Delay.Text = ""
                lblWheelsDelay.Text = "After-Wheels Delay"

                lblDoor1Open.Text = "Open"
                lblDoor2Open.Text = "Open"
                lblDoor3Open.Text = "Open"
                lblDoor4Open.Text = "Open"
                lblDoor5Open.Text = "Down"
                lblDoor6Open.Text = "Down"
                lblWheelsDown.Text = "Down"

                lblDoor1Closed.Text = "Closed"
                lblDoor2Closed.Text = "Closed"
                lblDoor3Closed.Text = "Closed"
                lblDoor4Closed.Text = "Closed"
                lblDoor5Closed.Text = "Up"
                lblDoor6Closed.Text = "Up"
                lblWheelsUp.Text = "Up"

            ' Mode "4" names every row as a plain servo and blanks every delay caption, in line
            ' with EnableLgcControls enabling no delay box in this mode.
            Case "4"
                lblDoor1Speed.Text = "Servo 1"
                lblDoor2Speed.Text = "Servo 2"
                lblDoor3Speed.Text = "Servo 3"
                lblDoor4Speed.Text = "Servo 4"
                lblDoor5Speed.Text = "Servo 5"
                lblDoor6Speed.Text = "Servo 6"
                lblWheelsSpeed.Text = "Servo 7"

                lblDoor1Delay.Text = ""
                lblDoor2Delay.Text = ""
                lblDoor3Delay.Text = ""
                lblDoor4Delay.Text = ""
                lblDoor5Delay.Text = ""
                lblDoor6Delay.Text = ""
                lblWheelsDelay.Text = ""

                lblDoor1Open.Text = "Open"
                lblDoor2Open.Text = "Open"
                lblDoor3Open.Text = "Open"
                lblDoor4Open.Text = "Open"
                lblDoor5Open.Text = "Open"
                lblDoor6Open.Text = "Open"
                lblWheelsDown.Text = "Open"

                lblDoor1Closed.Text = "Closed"
                lblDoor2Closed.Text = "Closed"
                lblDoor3Closed.Text = "Closed"
                lblDoor4Closed.Text = "Closed"
                lblDoor5Closed.Text = "Closed"
                lblDoor6Closed.Text = "Closed"
                lblWheelsUp.Text = "Closed"
            ' Modes "5" and "6" and Case Else set identical captions, with a per-servo label on
            ' each of the seven delay rows.
            Case "5"
                lblDoor1Speed.Text = "Servo 1"
                lblDoor2Speed.Text = "Servo 2"
                lblDoor3Speed.Text = "Servo 3"
                lblDoor4Speed.Text = "Servo 4"
                lblDoor5Speed.Text = "Servo 5"
                lblDoor6Speed.Text = "Servo 6"
                lblWheelsSpeed.Text = "Servo 7"

                lblDoor1Delay.Text = "Servo 1"
                lblDoor2Delay.Text = "Servo 2"
                lblDoor3Delay.Text = "Servo 3"
                lblDoor4Delay.Text = "Servo 4"
                lblDoor5Delay.Text = "Servo 5"
                lblDoor6Delay.Text = "Servo 6"
                lblWheelsDelay.Text = "Servo 7"

                lblDoor1Open.Text = "Open"
                lblDoor2Open.Text = "Open"
                lblDoor3Open.Text = "Open"
                lblDoor4Open.Text = "Open"
                lblDoor5Open.Text = "Open"
                lblDoor6Open.Text = "Open"
                lblWheelsDown.Text = "Open"

                lblDoor1Closed.Text = "Closed"
                lblDoor2Closed.Text = "Closed"
                lblDoor3Closed.Text = "Closed"
                lblDoor4Closed.Text = "Closed"
                lblDoor5Closed.Text = "Closed"
                lblDoor6Closed.Text = "Closed"
                lblWheelsUp.Text = "Closed"
            Case "6"
                lblDoor1Speed.Text = "Servo 1"
                lblDoor2Speed.Text = "Servo 2"
                lblDoor3Speed.Text = "Servo 3"
                lblDoor4Speed.Text = "Servo 4"
                lblDoor5Speed.Text = "Servo 5"
                lblDoor6Speed.Text = "Servo 6"
                lblWheelsSpeed.Text = "Servo 7"

                lblDoor1Delay.Text = "Servo 1"
                lblDoor2Delay.Text = "Servo 2"
                lblDoor3Delay.Text = "Servo 3"
                lblDoor4Delay.Text = "Servo 4"
                lblDoor5Delay.Text = "Servo 5"
                lblDoor6Delay.Text = "Servo 6"
                lblWheelsDelay.Text = "Servo 7"

                lblDoor1Open.Text = "Open"
                lblDoor2Open.Text = "Open"
                lblDoor3Open.Text = "Open"
                lblDoor4Open.Text = "Open"
                lblDoor5Open.Text = "Open"
                lblDoor6Open.Text = "Open"
                lblWheelsDown.Text = "Open"

                lblDoor1Closed.Text = "Closed"
                lblDoor2Closed.Text = "Closed"
                lblDoor3Closed.Text = "Closed"
                lblDoor4Closed.Text = "Closed"
                lblDoor5Closed.Text = "Closed"
                lblDoor6Closed.Text = "Closed"
                lblWheelsUp.Text = "Closed"

            ' Any other mode string lands here, for example "7". A non-numeric mode never gets
            ' this far during InitializeForm, because LoadControlValues parses Mode as an integer
            ' first and throws.
            Case Else
                lblDoor1Speed.Text = "Servo 1"
                lblDoor2Speed.Text = "Servo 2"
                lblDoor3Speed.Text = "Servo 3"
                lblDoor4Speed.Text = "Servo 4"
                lblDoor5Speed.Text = "Servo 5"
                lblDoor6Speed.Text = "Servo 6"
                lblWheelsSpeed.Text = "Servo 7"

                lblDoor1Delay.Text = "Servo 1"
                lblDoor2Delay.Text = "Servo 2"
                lblDoor3Delay.Text = "Servo 3"
                lblDoor4Delay.Text = "Servo 4"
                lblDoor5Delay.Text = "Servo 5"
                lblDoor6Delay.Text = "Servo 6"
                lblWheelsDelay.Text = "Servo 7"

                lblDoor1Open.Text = "Open"
                lblDoor2Open.Text = "Open"
                lblDoor3Open.Text = "Open"
                lblDoor4Open.Text = "Open"
                lblDoor5Open.Text = "Open"
                lblDoor6Open.Text = "Open"
                lblWheelsDown.Text = "Open"

                lblDoor1Closed.Text = "Closed"
                lblDoor2Closed.Text = "Closed"
                lblDoor3Closed.Text = "Closed"
                lblDoor4Closed.Text = "Closed"
                lblDoor5Closed.Text = "Closed"
                lblDoor6Closed.Text = "Closed"
                lblWheelsUp.Text = "Closed"
        End Select
    End Sub

    ''' <summary>
    ''' Copies every stored position, speed, delay and the switching point into the text boxes, then
    ''' the mode, wheels switch, servo names and initial-position radios. It ends by clearing all
    ''' change flags.
    ''' </summary>
    Private Sub LoadControlValues()
        ' mInitializing stays True for the whole load, so assigning Text and SelectedIndex below
        ' happens while the flag marks the form as initializing. It is reset only after
        ' CancelIsDirties.
        mInitializing = True

        ' With Option Strict Off, config values are converted implicitly to the Text string,
        ' whatever type they are declared as.
        txtDoor1ClosedPosition.Text = LGC.Config.Door1ClosedPosition
        txtDoor1OpenPosition.Text = LGC.Config.Door1OpenPosition
        txtDoor2ClosedPosition.Text = LGC.Config.Door2ClosedPosition
        txtDoor2OpenPosition.Text = LGC.Config.Door2OpenPosition
        txtDoor3ClosedPosition.Text = LGC.Config.Door3ClosedPosition
        txtDoor3OpenPosition.Text = LGC.Config.Door3OpenPosition
        txtDoor4ClosedPosition.Text = LGC.Config.Door4ClosedPosition
        txtDoor4OpenPosition.Text = LGC.Config.Door4OpenPosition
        txtDoor5ClosedPosition.Text = LGC.Config.Door5ClosedPosition
        txtDoor5OpenPosition.Text = LGC.Config.Door5OpenPosition
        txtDoor6ClosedPosition.Text = LGC.Config.Door6ClosedPosition
        txtDoor6OpenPosition.Text = LGC.Config.Door6OpenPosition
        txtWheelsDownPosition.Text = LGC.Config.WheelsDownPosition
        txtWheelsUpPosition.Text = LGC.Config.WheelsUpPosition

        txtDoor1Speed.Text = LGC.Config.Door1Speed
        txtDoor2Speed.Text = LGC.Config.Door2Speed
        txtDoor3Speed.Text = LGC.Config.Door3Speed
        txtDoor4Speed.Text = LGC.Config.Door4Speed
        txtDoor5Speed.Text = LGC.Config.Door5Speed
        txtDoor6Speed.Text = LGC.Config.Door6Speed
        txtWheelsSpeed.Text = LGC.Config.WheelsSpeed

        txtDoor1Delay.Text = LGC.Config.Door1Delay
        txtDoor2Delay.Text = LGC.Config.Door2Delay
        txtDoor3Delay.Text = LGC.Config.Door3Delay
        txtDoor4Delay.Text = LGC.Config.Door4Delay
        txtDoor5Delay.Text = LGC.Config.Door5Delay
        txtDoor6Delay.Text = LGC.Config.Door6Delay
        txtWheelsDelay.Text = LGC.Config.WheelsDelay

        txtSetPoint.Text = LGC.Config.SetPoint

        ' Colours the gear buttons from the cycle state: an up cycle turns Up red, a down cycle
        ' turns Down green, and any other state leaves both at the default colour.
        If LGC.GearCycleStatus = CALNERIAController.CycleState.GearIsInUpCycle Then
            btnGearDown.BackColor = System.Windows.Forms.Control.DefaultBackColor
            btnGearUp.BackColor = System.Drawing.Color.Red
        ElseIf LGC.GearCycleStatus = CALNERIAController.CycleState.GearIsInDownCycle Then
            btnGearDown.BackColor = System.Drawing.Color.Green
            btnGearUp.BackColor = System.Windows.Forms.Control.DefaultBackColor
        Else
            btnGearUp.BackColor = System.Windows.Forms.Control.DefaultBackColor
            btnGearDown.BackColor = System.Windows.Forms.Control.DefaultBackColor
        End If

        ' Mode doubles as the combo index, so the item order must follow the mode numbers: "5"
        ' selects the sixth item. A non-numeric value throws FormatException, and an index past
        ' the item count throws ArgumentOutOfRangeException.
        cbOperatingMode.SelectedIndex = Integer.Parse(LGC.Config.Mode)
        ' WheelsSwitch follows the same rule: it must parse as an integer within the combo's item
        ' range.
        cbWheelsSwitch.SelectedIndex = Integer.Parse(LGC.Config.WheelsSwitch)

        txtServo1Name.Text = mAppConfig.Servo1Name
        txtServo2Name.Text = mAppConfig.Servo2Name
        txtServo3Name.Text = mAppConfig.Servo3Name
        txtServo4Name.Text = mAppConfig.Servo4Name
        txtServo5Name.Text = mAppConfig.Servo5Name
        txtServo6Name.Text = mAppConfig.Servo6Name
        txtServo7Name.Text = mAppConfig.Servo7Name

        ' Both radios are set explicitly, so exactly one is checked afterwards. A True InitialDown
        ' checks the down radio.
        If Convert.ToBoolean(LGC.Config.InitialDown) Then
            rbGearDownIP.Checked = True
            rbGearUpIP.Checked = False
        Else
            rbGearDownIP.Checked = False
            rbGearUpIP.Checked = True
        End If

        ' Runs last, after every assignment above, so the flags read as unchanged for the values
        ' just loaded.
        Me.CancelIsDirties()

        mInitializing = False
    End Sub

    ''' <summary>
    ''' Startup sequence for the form. The controller controls stay disabled here, and only the
    ''' connect entries remain usable until EnableLgcControls is called.
    ''' </summary>
    Private Sub InitializeForm()
        ' Must come before LoadControlValues, because it resets both gear button colours to the
        ' default. In the reverse order, the cycle colours set during loading would be wiped.
        Me.DisableLgcControls()

        LoadControlValues()
        SetLabels()

        ' Short.Parse throws if the stored port is not a whole number between -32768 and 32767.
        CommPort = Short.Parse(mAppConfig.CommPort)
        Menu_Options_SaveOnExit.Checked = mAppConfig.SaveOnExit

        ' Both landing lights start in the off state regardless of stored settings.
        PortLandingLight.OnState = Headlight.LampState.LampOff
        StbdLandingLight.OnState = Headlight.LampState.LampOff

        mInitializing = False 'So Dirties will trigger
    End Sub

    ''' <summary>
    ''' Turns on the controls that are valid for the current mode and cycle state. It only ever sets
    ''' Enabled to True, so a box left enabled by an earlier call stays enabled. For example, moving
    ''' from mode "5" to "4" without DisableLgcControls leaves the door delay boxes on.
    ''' </summary>
    Public Sub EnableLgcControls()
        rbGearDownIP.Enabled = True
        rbGearUpIP.Enabled = True

        btnGearDown.Enabled = True
        btnGearUp.Enabled = True
        btnSettings.Enabled = True

        txtDoor1Speed.Enabled = True
        txtDoor2Speed.Enabled = True
        txtDoor3Speed.Enabled = True
        txtDoor4Speed.Enabled = True
        txtDoor5Speed.Enabled = True
        txtDoor6Speed.Enabled = True
        txtWheelsSpeed.Enabled = True

        ' Worked cases: mode "4" enables no delay box, modes "0" to "3" enable the wheels and door
        ' 1 delays, and modes "5" and "6" enable all seven.
        If LGC.Config.Mode <> "4" Then
            txtWheelsDelay.Enabled = True
            txtDoor1Delay.Enabled = True
        End If

        ' Delays 2 to 6 are editable only in modes "5" and "6", even though Case Else in SetLabels
        ' also captions them.
        If (LGC.Config.Mode = "5") Or (LGC.Config.Mode = "6") Then
            txtDoor2Delay.Enabled = True
            txtDoor3Delay.Enabled = True
            txtDoor4Delay.Enabled = True
            txtDoor5Delay.Enabled = True
            txtDoor6Delay.Enabled = True
        End If

        txtSetPoint.Enabled = True

        cbOperatingMode.Enabled = True
        cbWheelsSwitch.Enabled = True

        Menu_LGC_Disconnect.Enabled = True

        tbUpLoad.Enabled = True
        tbDownLoad.Enabled = True
        tbRestart.Enabled = True
        tbDisconnect.Enabled = True

        Menu_LGC_Connect.Enabled = True
        tbConnect.Enabled = True
        tbRestart.Enabled = True
        Menu_LGC_Read.Enabled = True
        Menu_LGC_Send.Enabled = True
        Menu_LGC_Restart.Enabled = True

        'Enable headlight control
        If LGC.GearCycleStatus = CALNERIAController.CycleState.CycleNotActive Then
            ' The landing-light buttons are enabled only while no gear cycle is running. In any
            ' other state they keep whatever enabled state they already had.
            btnPortLL.Enabled = True
            btnStbdLL.Enabled = True
        End If

        btnGearDown.Enabled = True
        btnGearUp.Enabled = True
        btnSettings.Enabled = True

        tbUp.Enabled = True
        tbDown.Enabled = True
        tbEndOps.Enabled = True

        ' The position boxes follow the cycle. With no cycle active, both groups are enabled. In a
        ' down cycle only the open/down boxes are enabled, and in an up cycle only the closed/up
        ' boxes. Any other state changes neither group.
        Select Case LGC.GearCycleStatus
            Case CALNERIAController.CycleState.CycleNotActive
                txtDoor1OpenPosition.Focus()
                Me.EnableUpBoxes()
                Me.EnableDownBoxes()
            Case CALNERIAController.CycleState.GearIsInDownCycle
                Me.DisableUpBoxes()
                Me.EnableDownBoxes()
                txtDoor1OpenPosition.Focus()
            Case CALNERIAController.CycleState.GearIsInUpCycle
                Me.DisableDownBoxes()
                Me.EnableUpBoxes()
                txtDoor1ClosedPosition.Focus()
        End Select

        cbEnableInputReporting.Enabled = True
        ' The update button depends on the controller's reporting state, not on the checkbox shown
        ' next to it.
        If LGC.InputReportingIsEnabled Then
            btnUpdate.Enabled = True
        End If

        txtRvcr.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns the form to its disconnected state. Every controller input, toolbar item and menu
    ''' entry is disabled except Connect, the gear buttons lose their cycle colours, and the
    ''' input-reporting checkbox is unchecked.
    ''' </summary>
    Public Sub DisableLgcControls()
        rbGearDownIP.Enabled = False
        rbGearUpIP.Enabled = False

        ' Disables both the open/down and the closed/up position groups.
        DisablePositionBoxes()

        txtDoor1Delay.Enabled = False
        txtDoor2Delay.Enabled = False
        txtDoor3Delay.Enabled = False
        txtDoor4Delay.Enabled = False
        txtDoor5Delay.Enabled = False
        txtDoor6Delay.Enabled = False

        txtDoor1Speed.Enabled = False
        txtDoor2Speed.Enabled = False
        txtDoor3Speed.Enabled = False
        txtDoor4Speed.Enabled = False
        txtDoor5Speed.Enabled = False
        txtDoor6Speed.Enabled = False

        txtWheelsDelay.Enabled = False
        txtWheelsSpeed.Enabled = False

        txtSetPoint.Enabled = False

        cbOperatingMode.Enabled = False
        cbWheelsSwitch.Enabled = False

        btnGearDown.Enabled = False
        btnGearUp.Enabled = False
        btnSettings.Enabled = False

        cbOperatingMode.Enabled = False
        cbWheelsSwitch.Enabled = False

        'Disable Menu items
        Menu_LGC_Disconnect.Enabled = False

        tbUpLoad.Enabled = False
        tbDownLoad.Enabled = False
        tbRestart.Enabled = False
        tbDisconnect.Enabled = False

        ' Connect in the menu and on the toolbar is set to True, so a connection can still be made
        ' from this state.
        Menu_LGC_Connect.Enabled = True
        tbConnect.Enabled = True
        Menu_LGC_Read.Enabled = False
        Menu_LGC_Send.Enabled = False
        Menu_LGC_Restart.Enabled = False

        'Disable headlight control
        btnPortLL.Enabled = False
        btnStbdLL.Enabled = False

        btnGearDown.Enabled = False
        tbUp.Enabled = False
        tbDown.Enabled = False
        tbEndOps.Enabled = False
        ' Clearing the colour here is what InitializeForm relies on before LoadControlValues
        ' recolours the buttons.
        btnGearDown.BackColor = System.Windows.Forms.Control.DefaultBackColor
        btnGearUp.Enabled = False
        btnGearUp.BackColor = System.Windows.Forms.Control.DefaultBackColor
        btnSettings.Enabled = False

        ' Unchecking happens before disabling, so the checkbox never stays checked while disabled.
        ' Checked and Enabled are independent properties.
        cbEnableInputReporting.Checked = False
        cbEnableInputReporting.Enabled = False
        btnUpdate.Enabled = False

        txtRvcr.Enabled = False
    End Sub

    ''' <summary>
    ''' The "down" group holds the six door open positions plus wheels down. These boxes are edited
    ''' during a down cycle.
    ''' </summary>
    Private Sub DisableDownBoxes()
        txtDoor1OpenPosition.Enabled = False
        txtDoor2OpenPosition.Enabled = False
        txtDoor3OpenPosition.Enabled = False
        txtDoor4OpenPosition.Enabled = False
        txtDoor5OpenPosition.Enabled = False
        txtDoor6OpenPosition.Enabled = False
        txtWheelsDownPosition.Enabled = False
    End Sub

    ''' <summary>
    ''' The "up" group holds the six door closed positions plus wheels up. These boxes are edited
    ''' during an up cycle.
    ''' </summary>
    Private Sub DisableUpBoxes()
        txtDoor1ClosedPosition.Enabled = False
        txtDoor2ClosedPosition.Enabled = False
        txtDoor3ClosedPosition.Enabled = False
        txtDoor4ClosedPosition.Enabled = False
        txtDoor5ClosedPosition.Enabled = False
        txtDoor6ClosedPosition.Enabled = False
        txtWheelsUpPosition.Enabled = False
    End Sub

    Private Sub EnableDownBoxes()
        txtDoor1OpenPosition.Enabled = True
        txtDoor2OpenPosition.Enabled = True
        txtDoor3OpenPosition.Enabled = True
        txtDoor4OpenPosition.Enabled = True
        txtDoor5OpenPosition.Enabled = True
        txtDoor6OpenPosition.Enabled = True
        txtWheelsDownPosition.Enabled = True
    End Sub

    Private Sub EnableUpBoxes()
        txtDoor1ClosedPosition.Enabled = True
        txtDoor2ClosedPosition.Enabled = True
        txtDoor3ClosedPosition.Enabled = True
        txtDoor4ClosedPosition.Enabled = True
        txtDoor5ClosedPosition.Enabled = True
        txtDoor6ClosedPosition.Enabled = True
        txtWheelsUpPosition.Enabled = True
    End Sub

    ''' <summary>
    ''' Shorthand for turning off both groups. DisableLgcControls uses it.
    ''' </summary>
    Private Sub DisablePositionBoxes()
        Me.DisableUpBoxes()
        Me.DisableDownBoxes()
    End Sub

    ''' <summary>
    ''' Shorthand for turning on both groups, which gives the same result as EnableLgcControls when
    ''' no cycle is active.
    ''' </summary>
    Private Sub EnablePositionBoxes()
        Me.EnableUpBoxes()
        Me.EnableDownBoxes()
    End Sub

    ''' <summary>
    ''' Resets all 29 change flags: the switching point, 7 speeds, 7 delays and 14 positions (open
    ''' and closed for six doors, plus wheels down and up).
    ''' </summary>
    Private Sub CancelIsDirties()
        ' LoadControlValues calls this as its last step, so after a load no field counts as edited
        ' until its value changes again.
        SetPointIsDirty = False

        Door1SpeedIsDirty = False
        Door2SpeedIsDirty = False
        Door3SpeedIsDirty = False
        Door4SpeedIsDirty = False
        Door5SpeedIsDirty = False
        Door6SpeedIsDirty = False
        WheelsSpeedIsDirty = False

        Door1DelayIsDirty = False
        Door2DelayIsDirty = False
        Door3DelayIsDirty = False
        Door4DelayIsDirty = False
        Door5DelayIsDirty = False
        Door6DelayIsDirty = False
        WheelsDelayIsDirty = False

        Door1OpenPositionIsDirty = False
        Door1ClosedPositionIsDirty = False
        Door2OpenPositionIsDirty = False
        Door2ClosedPositionIsDirty = False
        Door3OpenPositionIsDirty = False
        Door3ClosedPositionIsDirty = False
        Door4OpenPositionIsDirty = False
        Door4ClosedPositionIsDirty = False
        Door5OpenPositionIsDirty = False
        Door5ClosedPositionIsDirty = False
        Door6OpenPositionIsDirty = False
        Door6ClosedPositionIsDirty = False
        WheelsDownPositionIsDirty = False
        WheelsUpPositionIsDirty = False
    End Sub

End Class
