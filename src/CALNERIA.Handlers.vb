' Handles the events of the landing gear controller manager window: property wrappers over form
' state, button and combo handlers that send short command strings over an Rs232 serial link, and
' timer ticks that read the controller's replies. Each command handler calls Send and then starts
' an acknowledgement timer, whose tick reads the reply, re-enables the controls and restores
' focus. ConnectionTimer repeats a handshake until a good reply sets Connected. DownloadTimer
' walks a numbered step list that pushes the settings one tick at a time. The load and closing
' handlers read, create or save the XML configuration and set up or close the port, while
' mInitializing and mDownloading are shared flags that make handlers skip sends or reply checks.
Imports System.IO


Partial Public Class CALNERIA
    Inherits Form

    ''' <summary>
    ''' Unsaved-edit flag for the wheels up position, mirrored in the text box colour. Setting True
    ''' turns the box yellow only when mInitializing is False, so values filled in during startup
    ''' leave the colour as it was. Setting False turns it white in every case.
    ''' </summary>
    Public Property WheelsUpPositionIsDirty() As Boolean
        Get
            Return mWheelsUpPositionIsDirty
        End Get
        Set(ByVal value As Boolean)
            mWheelsUpPositionIsDirty = value
            If value = True Then
                If mInitializing = False Then

                    Me.txtWheelsUpPosition.BackColor = Color.Yellow
                End If
            Else
                Me.txtWheelsUpPosition.BackColor = Color.White
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain backing-field wrapper with no side effects, unlike Connected below.
    ''' </summary>
    Public Property Connecting() As Boolean
        Get
            Return mConnecting
        End Get
        Set(ByVal value As Boolean)
            mConnecting = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning Connected also switches the controller controls: True calls EnableLgcControls and
    ''' False calls DisableLgcControls. This is how the handshake and acknowledgement handlers lock
    ''' or unlock the form.
    ''' </summary>
    Public Property Connected() As Boolean
        Get
            Return mConnected
        End Get
        Set(ByVal value As Boolean)
            mConnected = value

            If value Then
                EnableLgcControls()
            Else
                DisableLgcControls()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Controller model holding gear cycle state, lamp states and the controller settings table.
    ''' The click handlers update it as soon as a command is sent, before any reply is read.
    ''' </summary>
    Public Property LGC() As CALNERIAController
        Get
            Return mLGC
        End Get
        Set(ByVal value As CALNERIAController)
            mLGC = value
        End Set
    End Property

    ''' <summary>
    ''' DataSet read from or written to the XML config; after Load it holds the AppSettings and
    ''' ControllerSettings tables.
    ''' </summary>
    Public Property Config() As DataSet
        Get
            Return mConfig
        End Get
        Set(ByVal value As DataSet)
            mConfig = value
        End Set
    End Property

    Public ReadOnly Property AppVersion() As Version
        Get
            Return mVersion
        End Get
    End Property

    Public Property Updating() As Boolean
        Get
            Return mUpdating
        End Get
        Set(ByVal value As Boolean)
            mUpdating = value
        End Set
    End Property

    ''' <summary>
    ''' Starts an up cycle. LGCCycleAckTimer is started here rather than LGCCommandAckTimer, so the
    ''' command acknowledgement handler below does not read this reply. The up button turns red and
    ''' the down button returns to the default colour.
    ''' </summary>
    Private Sub btnGearUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGearUp.Click

        'disable lgc controls
        DisableLgcControls()
        ' Controls are disabled before sending so that no other controller command can be clicked
        ' until they are enabled again.
        Send("a")
        ' GearIsInUpCycle makes LGCCommandAckTimer_Tick call DisableDownBoxes whenever it
        ' re-enables the controls.
        LGC.GearCycleStatus = CALNERIAController.CycleState.GearIsInUpCycle
        tmrLandingLights.Start()
        LGCCycleAckTimer.Start()
        Me.btnGearDown.BackColor = Control.DefaultBackColor
        Me.btnGearUp.BackColor = Color.Red

    End Sub

    ''' <summary>
    ''' Mirror of the up handler for the down cycle: it sends "b" and records GearIsInDownCycle, so
    ''' later acknowledgements call DisableUpBoxes. The down button is coloured green.
    ''' </summary>
    Private Sub btnGearDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGearDown.Click

        'disable lgc controls
        DisableLgcControls()
        Send("b")
        LGC.GearCycleStatus = CALNERIAController.CycleState.GearIsInDownCycle
        tmrLandingLights.Start()
        LGCCycleAckTimer.Start()
        Me.btnGearUp.BackColor = Control.DefaultBackColor
        Me.btnGearDown.BackColor = Color.Green

    End Sub

    ''' <summary>
    ''' Sends "c" and clears the gear cycle state, so later acknowledgements lock neither the up nor
    ''' the down boxes. Unlike the gear buttons, it leaves the controls enabled and waits on
    ''' LGCCommandAckTimer.
    ''' </summary>
    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettings.Click

        Send("c")
        LGC.GearCycleStatus = CALNERIAController.CycleState.CycleNotActive
        LGCCommandAckTimer.Start()
        Me.btnGearUp.BackColor = Control.DefaultBackColor
        Me.btnGearDown.BackColor = Control.DefaultBackColor
    End Sub

    ''' <summary>
    ''' Toggles the port landing light from LGC's recorded state: "p" when it is on and "o" when it
    ''' is off. LGC and the Headlight display are flipped at once, before the controller answers.
    ''' The acknowledgement handler does not roll them back if the reply is bad.
    ''' </summary>
    Private Sub btnPortLL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPortLL.Click

        If LGC.PortLLState = CALNERIAController.LampState.LampOn Then
            Send("p")
            LGC.PortLLState = CALNERIAController.LampState.LampOff
            PortLandingLight.OnState = Headlight.LampState.LampOff

        Else
            Send("o")
            LGC.PortLLState = CALNERIAController.LampState.LampOn
            PortLandingLight.OnState = Headlight.LampState.LampOn

        End If
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Same toggle for the starboard light, using "r" to switch off and "q" to switch on.
    ''' </summary>
    Private Sub btnStbdLL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStbdLL.Click
        If LGC.StbdLLState = CALNERIAController.LampState.LampOn Then

            Send("r")
            LGC.StbdLLState = CALNERIAController.LampState.LampOff
            StbdLandingLight.OnState = Headlight.LampState.LampOff
        Else

            Send("q")
            LGC.StbdLLState = CALNERIAController.LampState.LampOn
            StbdLandingLight.OnState = Headlight.LampState.LampOn

        End If
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Sends the operating mode only after initialization and while connected; otherwise the
    ''' selection changes on screen alone. The index goes out one-based but is stored in
    ''' LGC.Config.Mode zero-based: choosing the third entry gives SelectedIndex 2, sends "g"
    ''' followed by PositionTo2Chars(3), and stores "2".
    ''' </summary>
    Private Sub cbOperatingMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOperatingMode.SelectedIndexChanged
        If Not mInitializing Then
            If Me.Connected Then
                Dim IndexVal As String = ""
                Dim tempIndex As Integer
                tempIndex = Me.cbOperatingMode.SelectedIndex + 1
                IndexVal = Me.PositionTo2Chars(tempIndex)
                Send("g" & IndexVal)
                LGCCommandAckTimer.Start()
                LGC.Config.Mode = Me.cbOperatingMode.SelectedIndex.ToString
                SetLabels()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the operating mode, the wheels switch index is sent zero-based: SelectedIndex 2 sends
    ''' "h" followed by PositionTo2Chars(2). The same mInitializing and Connected guards apply, and
    ''' DownloadTimer calls this handler directly with Nothing arguments.
    ''' </summary>
    Private Sub cbWheelsSwitch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbWheelsSwitch.SelectedIndexChanged
        If Not mInitializing Then
            If Me.Connected Then
                Dim IndexVal As String = ""
                IndexVal = Me.PositionTo2Chars(cbWheelsSwitch.SelectedIndex)
                Send("h" & IndexVal)
                LGCCommandAckTimer.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handshake loop. Each tick stops the timer, reads one reply byte and decides whether to
    ''' connect or try again. Byte 115 sets Connected, sends "=" and starts LGCParamReadTimer. Any
    ''' other byte, or an empty reply, sends "s" again and restarts the timer. mConnectionCounter
    ''' counts those failures, and the eighth one (counter above 7) asks the user to retry or
    ''' cancel.
    ''' </summary>
    Private Sub ConnectionTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionTimer.Tick
        Dim TheirReply() As Byte = Nothing
        Dim EscapeSub As Boolean
        Dim MyReply As MsgBoxResult


        'do a message dialogbox here asking if the user wants to retry connecting

        ConnectionTimer.Stop()

        'stop the timer
        ' check response from LGC

        Try
            ' Read(1) fills SerialPort.InputStream, which is then taken as the reply. If the read
            ' throws, TheirReply stays Nothing and nothing below runs, so the timer is left
            ' stopped and the handshake ends without a retry prompt.
            SerialPort.Read(1)
            TheirReply = SerialPort.InputStream
        Catch ex As Exception
            MsgBox("Could not read comm " & CommPort.ToString & vbCrLf & ex.Message, vbOKOnly Or vbExclamation, "Comm Error")
        End Try

        If Not TheirReply Is Nothing Then
            ' A non-empty reply is judged by its first byte alone.
            If TheirReply.Length <> 0 Then
                'parse message
                Select Case TheirReply(0)
                    Case 115


                        'connection okay
                        'enable controls

                        Me.Connected = True

                        'read controller data

                        Send("=")


                        ' The parameter request goes out before LGCParamReadTimer starts, and
                        ' ConnectionTimer is not restarted on this path, so the handshake loop
                        ' ends here.
                        LGCParamReadTimer.Start()
                        Exit Select


                    Case Else
                        'communication error


                        'prompt for aborting connection

                        mConnectionCounter += 1

                        ' Counter values 1 through 7 retry silently; the user is prompted only
                        ' once it passes 7.
                        If mConnectionCounter > 7 Then

                            MyReply = MsgBox("Unable to connect to LGC at Comm Port " & SerialPort.Port.ToString & vbCrLf & "Check your cables and port settings" & vbCrLf & "Make sure the LGC has power and is in Host mode" & vbCrLf & "See 'Connecting' in Help", MsgBoxStyle.RetryCancel, "Comm Error")

                            If MyReply = MsgBoxResult.Retry Then

                                ' Retry resets the counter to zero, so another eight silent
                                ' attempts come before the next prompt. Exit Sub skips the resend
                                ' below, so "s" goes out only once.
                                mConnectionCounter = 0
                                SendSingle("s")
                                ConnectionTimer.Start()
                                Exit Sub


                            ElseIf MyReply = MsgBoxResult.Cancel Then

                                ' Cancel sets EscapeSub, which skips the resend below and leaves
                                ' ConnectionTimer stopped. mConnectionCounter is not reset on this
                                ' path and stays above 7.
                                EscapeSub = True


                            End If

                        End If

                        If Not EscapeSub Then

                            SendSingle("s")
                            ConnectionTimer.Start()

                        End If

                End Select

            Else

                ' Empty reply: same counting, prompting and resend as for an unexpected byte
                ' above.
                mConnectionCounter += 1

                If mConnectionCounter > 7 Then

                    MyReply = MsgBox("Unable to connect to LGC at Comm Port " & SerialPort.Port.ToString & vbCrLf & "Check your cables and port settings" & vbCrLf & "Make sure the LGC has power and is in Host mode" & vbCrLf & "See 'Connecting' in Help", MsgBoxStyle.RetryCancel, "Comm Error")

                    If MyReply = MsgBoxResult.Retry Then

                        mConnectionCounter = 0
                        SendSingle("s")
                        ConnectionTimer.Start()
                        Exit Sub


                    ElseIf MyReply = MsgBoxResult.Cancel Then

                        EscapeSub = True


                    End If

                End If

                If Not EscapeSub Then

                    SendSingle("s")
                    ConnectionTimer.Start()

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Download sequencer. Each tick stops the timer, runs the step for DownloadIndex, then
    ''' restarts the timer with the next index, so steps run one per tick. Steps 0 to 7 send
    ''' temporary mode and speeds. Steps 8 to 31 send positions, delays, the switching point, the
    ''' mode and the wheels switch. Steps 32 to 39 put the saved mOld values back into their
    ''' controls and resend them, and step 40 finishes.
    ''' </summary>
    Private Sub DownloadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadTimer.Tick

        DownloadTimer.Stop()
        Select Case DownloadIndex

            Case 0
                mMessageForm.lblMessage.Text = "Setting temporary operating mode"
                ' Called with Nothing arguments. The handler sends only while Connected and not
                ' initializing, and the LGCCommandAckTimer it starts returns at once while
                ' mDownloading is True.
                Me.cbOperatingMode_SelectedIndexChanged(Nothing, Nothing)
            Case 1
                mMessageForm.lblMessage.Text = "Setting temporary door 1 speed"
                SendDoor1Speed()
            Case 2
                mMessageForm.lblMessage.Text = "Setting temporary door 2 speed"
                SendDoor2Speed()
            Case 3
                mMessageForm.lblMessage.Text = "Setting temporary door 3 speed"
                SendDoor3Speed()
            Case 4
                mMessageForm.lblMessage.Text = "Setting temporary door 4 speed"
                SendDoor4Speed()
            Case 5
                mMessageForm.lblMessage.Text = "Setting temporary door 5 speed"
                SendDoor5Speed()
            Case 6
                mMessageForm.lblMessage.Text = "Setting temporary door 6 speed"
                SendDoor6Speed()
            Case 7
                mMessageForm.lblMessage.Text = "Setting temporary wheels speed"
                SendWheelsSpeed()
            Case 8
                mMessageForm.lblMessage.Text = "Downloading Door 1 Closed Position"
                SendDoor1ClosedPosition()
            Case 9
                mMessageForm.lblMessage.Text = "Downloading Door 1 Open Position"
                SendDoor1OpenPosition()
            Case 10
                mMessageForm.lblMessage.Text = "Downloading Door 2 Closed Position"
                SendDoor2ClosedPosition()
            Case 11
                mMessageForm.lblMessage.Text = "Downloading Door 2 Open Position"
                SendDoor2OpenPosition()
            Case 12
                mMessageForm.lblMessage.Text = "Downloading Door 3 Closed Position"
                SendDoor3ClosedPosition()
            Case 13
                mMessageForm.lblMessage.Text = "Downloading Door 3 Open Position"
                SendDoor3OpenPosition()
            Case 14
                mMessageForm.lblMessage.Text = "Downloading Door 4 Closed Position"
                SendDoor4ClosedPosition()
            Case 15
                mMessageForm.lblMessage.Text = "Downloading Door 4 Open Position"
                SendDoor4OpenPosition()
            Case 16
                mMessageForm.lblMessage.Text = "Downloading Door 5 Closed Position"
                SendDoor5ClosedPosition()
            Case 17
                mMessageForm.lblMessage.Text = "Downloading Door 5 Open Position"
                SendDoor5OpenPosition()
            Case 18
                mMessageForm.lblMessage.Text = "Downloading Door 6 Closed Position"
                SendDoor6ClosedPosition()
            Case 19
                mMessageForm.lblMessage.Text = "Downloading Door 6 Open Position"
                SendDoor6OpenPosition()
            Case 20
                mMessageForm.lblMessage.Text = "Downloading Wheels Up Position"
                SendWheelsUpPosition()
            Case 21
                mMessageForm.lblMessage.Text = "Downloading Wheels Down Position"
                SendWheelsDownPosition()
            Case 22
                mMessageForm.lblMessage.Text = "Downloading Door 1 Delay"
                SendDoor1Delay()
            Case 23
                mMessageForm.lblMessage.Text = "Downloading Door 2 Delay"
                SendDoor2Delay()
            Case 24
                mMessageForm.lblMessage.Text = "Downloading Door 3 Delay"
                SendDoor3Delay()
            Case 25
                mMessageForm.lblMessage.Text = "Downloading Door 4 Delay"
                SendDoor4Delay()
            Case 26
                mMessageForm.lblMessage.Text = "Downloading Door 5 Delay"
                SendDoor5Delay()
            Case 27
                mMessageForm.lblMessage.Text = "Downloading Door 6 Delay"
                SendDoor6Delay()
            Case 28
                mMessageForm.lblMessage.Text = "Downloading Wheels Delay"
                SendWheelsDelay()
            Case 29
                mMessageForm.lblMessage.Text = "Downloading Switching Point"
                SendSetPoint()
            Case 30
                mMessageForm.lblMessage.Text = "Downloading Operating Mode"
                Me.cbOperatingMode_SelectedIndexChanged(Nothing, Nothing)
            Case 31
                mMessageForm.lblMessage.Text = "Downloading Wheels Switch Activation"
                Me.cbWheelsSwitch_SelectedIndexChanged(Nothing, Nothing)
            Case 32
                mMessageForm.lblMessage.Text = "Resetting door 1 speed"
                ' The saved speed is written into the box before sending, so the controller gets
                ' the old value back. Refresh repaints the box while the timer-driven sequence is
                ' still running.
                Me.txtDoor1Speed.Text = mOldDoor1Speed
                SendDoor1Speed()
                txtDoor1Speed.Refresh()
            Case 33
                mMessageForm.lblMessage.Text = "Resetting door 2 speed"
                Me.txtDoor2Speed.Text = mOldDoor2Speed
                SendDoor2Speed()
                txtDoor2Speed.Refresh()
            Case 34
                mMessageForm.lblMessage.Text = "Resetting door 3 speed"
                Me.txtDoor3Speed.Text = mOldDoor3Speed
                SendDoor3Speed()
                txtDoor3Speed.Refresh()
            Case 35
                mMessageForm.lblMessage.Text = "Resetting door 4 speed"
                Me.txtDoor4Speed.Text = mOldDoor4Speed
                SendDoor4Speed()
                txtDoor4Speed.Refresh()
            Case 36
                mMessageForm.lblMessage.Text = "Resetting door 5 speed"
                Me.txtDoor5Speed.Text = mOldDoor5Speed
                SendDoor5Speed()
                txtDoor5Speed.Refresh()
            Case 37
                mMessageForm.lblMessage.Text = "Resetting door 6 speed"
                Me.txtDoor6Speed.Text = mOldDoor6Speed
                SendDoor6Speed()
                txtDoor6Speed.Refresh()
            Case 38
                mMessageForm.lblMessage.Text = "Resetting wheels speed"
                Me.txtWheelsSpeed.Text = mOldWheelsSpeed
                SendWheelsSpeed()
                txtWheelsSpeed.Refresh()
            Case 39
                mMessageForm.lblMessage.Text = "Resetting operating mode"
                ' Assigning SelectedIndex raises SelectedIndexChanged when the index differs, so
                ' the mode command can go out from that event as well as from the explicit call
                ' below. When the index is unchanged, only the explicit call sends.
                Me.cbOperatingMode.SelectedIndex = mOldOperatingMode
                Me.cbOperatingMode_SelectedIndexChanged(Nothing, Nothing)
                cbOperatingMode.Refresh()
            Case 40
                ' Final step: closes the progress form, re-enables the controls and clears
                ' mDownloading so LGCCommandAckTimer checks replies again. It exits without
                ' restarting the timer, which ends the sequence.
                mMessageForm.Close()
                Me.EnableLgcControls()
                mDownloading = False
                Exit Sub
        End Select

        ' An interrupt jumps DownloadIndex to 40, so the next tick ends the download there.
        If mInterruptDownload Then
            'abort
            DownloadIndex = 40
            ' An interrupt at any step below 32 skips the restore steps 32 to 39, so the temporary
            ' speeds and mode are not sent back.
            mInterruptDownload = False
            DownloadTimer.Start()
        Else

            ' Case 40 exits before reaching here, so the index never passes 40.
            DownloadIndex += 1
            DownloadTimer.Start()

        End If

    End Sub

    ''' <summary>
    ''' Startup: builds the controller model and dialogs, loads configuration, prepares the serial
    ''' port and fills the form. mInitializing is set first so that handlers fired while the form is
    ''' filled skip sending and leave the dirty colours alone. Configuration comes from the system
    ''' config file, whose AppSettings name a project file; when that file exists it replaces both
    ''' tables. With no system config file, default tables are built and written out with their
    ''' schema.
    ''' </summary>
    Private Sub CALNERIA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ConfigFileName As String
        Dim SystemConfigFile As System.IO.FileInfo
        Dim ProjectFile As System.IO.FileInfo

        mInitializing = True

        LGC = New CALNERIAController()
        ParameterInput = New frmParameter()
        NewProjectForm = New frmNewProject()

        'check for last config file in 'config' directory
        ConfigFileName = mConfigPath & mSystemConfigFileName
        SystemConfigFile = New System.IO.FileInfo(ConfigFileName)

        Try
            If SystemConfigFile.Exists Then
                Config = New DataSet("Config")
                Config.ReadXml(ConfigFileName, XmlReadMode.ReadSchema)
                Me.mAppConfig.ConfigTable = Config.Tables("AppSettings")
                Me.LGC.Config.ConfigTable = Config.Tables("ControllerSettings")

                ProjectFile = New System.IO.FileInfo(mAppConfig.ConfigFileName)

                If ProjectFile.Exists Then

                    Config = New DataSet("Config")
                    Config.ReadXml(mAppConfig.ConfigFileName, XmlReadMode.ReadSchema)
                    mAppConfig.ConfigTable = Config.Tables("AppSettings")
                    Me.LGC.Config.ConfigTable = Config.Tables("ControllerSettings")

                Else
                    ' With the project file missing, ConfigFileName points back at the system
                    ' config, so the title and ActiveProjectName below come from that path.
                    mAppConfig.ConfigFileName = mConfigPath & mSystemConfigFileName

                End If

            Else
                Config = New DataSet("Config")
                ' SetConfigToDefault receives the current table and its result replaces it. Both
                ' default tables are then added to the new DataSet, so one WriteXml writes them
                ' together.
                Me.mAppConfig.ConfigTable = Me.mAppConfig.SetConfigToDefault(Me.mAppConfig.ConfigTable)
                Me.LGC.Config.ConfigTable = Me.LGC.Config.SetConfigToDefault(Me.LGC.Config.ConfigTable)
                Config.Tables.Add(Me.mAppConfig.ConfigTable)
                Config.Tables.Add(Me.LGC.Config.ConfigTable)


                'save to config file
                Try
                    ' DirectoryInfo on the file path is used only for Parent, the folder that will
                    ' hold the file. That folder is created first so WriteXml does not fail on a
                    ' missing directory.
                    Dim conFile As New DirectoryInfo(ConfigFileName)
                    If conFile.Parent.Exists = False Then conFile.Parent.Create()
                    Me.mAppConfig.ConfigFileName = ConfigFileName
                    Config.WriteXml(ConfigFileName, XmlWriteMode.WriteSchema)

                Catch ex As Exception

                    ' A failed write only warns; the defaults stay in memory and startup
                    ' continues.
                    MsgBox("Can't create default config file " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Error saving default config file")
                End Try


            End If

        Catch ex As Exception

            ' Any failure reading either XML file lands here. Startup then goes on with whatever
            ' tables were assigned before the error.
            MsgBox("Error during formload" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "Error saving default config file")

        End Try


        SerialPort = New Rs232

        With SerialPort

            ' If assigning CommPort throws, the exception is swallowed so the form still loads and
            ' the remaining port settings are applied.
            Try
                .Port = CommPort
            Catch ex As Exception
                'do nothing
            End Try

            ' These line settings must match the controller's for any reply to be read: 4800 baud,
            ' 8 data bits, no parity, 1 stop bit.
            .BaudRate = 4800
            .Parity = Rs232.DataParity.Parity_None
            .StopBit = Rs232.DataStopBit.StopBit_1
            .DataBit = 8
            .WorkingMode = Rs232.Mode.NonOverlapped
            .BufferSize = 41


        End With

        Me.InitializeForm()

        Me.SetLabels()
        SetToolTips()

        ' When the active file name is "LastSavedConfig", the label reports that no project is
        ' loaded; the title below still shows that name.
        Me.ActiveProjectName = Me.FullToFileName(mAppConfig.ConfigFileName)
        If Me.ActiveProjectName = "LastSavedConfig" Then
            Me.lblFileName.Text = "No project has been loaded"
        End If

        Me.Text = "Landing Gear Controller Manager" & "    (" & (FullToFileName(mAppConfig.ConfigFileName)) & ")"
        ' Each servo name handler is invoked directly with Nothing for sender and e, so none of
        ' them may use either argument.
        Me.txtServo1Name_TextChanged(Nothing, Nothing)
        Me.txtServo2Name_TextChanged(Nothing, Nothing)
        Me.txtServo3Name_TextChanged(Nothing, Nothing)
        Me.txtServo4Name_TextChanged(Nothing, Nothing)
        Me.txtServo5Name_TextChanged(Nothing, Nothing)
        Me.txtServo6Name_TextChanged(Nothing, Nothing)
        Me.txtServo7Name_TextChanged(Nothing, Nothing)


    End Sub

    ''' <summary>
    ''' Only CommPort changes here; the Rs232 object set up in Load is not reassigned in this
    ''' handler.
    ''' </summary>
    Private Sub frmCommReport_PortChanged(ByVal Port As Integer) Handles frmCommReport.CommPortChanged

        Me.CommPort = Port

    End Sub

    ''' <summary>
    ''' Reads the controller's acknowledgement after a command, and returns without reading anything
    ''' while mDownloading is True. A first byte of 109 while Connected re-enables the controls,
    ''' relocks the up or down boxes according to the gear cycle, and returns focus to the control
    ''' that had it. Any other first byte warns and marks the form disconnected.
    ''' </summary>
    Private Sub LGCCommandAckTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LGCCommandAckTimer.Tick
        ' check for acknowledgement message
        Dim TheirAck() As Byte
        ' The ReDim matters when Read throws: TheirAck keeps this 38-byte array of zeros, so the
        ' check below sees 0 instead of 109, warns a second time and disconnects.
        ReDim TheirAck(37)
        Dim selectedTextBox As Integer

        LGCCommandAckTimer.Stop()

        If mDownloading Then
            Exit Sub
        End If

        Try

            SerialPort.Read(1)
            TheirAck = SerialPort.InputStream

        Catch ex As Exception

            MsgBox("No response from Landing Gear Controller" + vbCrLf + "Try connecting to controller.", MsgBoxStyle.Exclamation, "Comm Error")

        End Try


        ' Reached when InputStream gave Nothing; Connected and the controls are left unchanged.
        If TheirAck Is Nothing Then

            MsgBox("No response from Landing Gear Controller" + vbCrLf + "Try connecting to controller", MsgBoxStyle.Exclamation, "Comm Error")
            Exit Sub

        End If

        ' Indexing TheirAck(0) on an empty array throws and lands in the Catch at the end, which
        ' warns without changing Connected.
        Try

            ' A wrong first byte sets Connected to False, which disables the controller controls
            ' until a new handshake sets Connected again.
            If TheirAck(0) <> 109 Then

                MsgBox("No response from Landing Gear Controller" + vbCrLf + "Try connecting to controller", MsgBoxStyle.Exclamation, "Comm Error")
                Me.Connected = False
                Me.DisableLgcControls()

            Else

                ' With a 109 reply while Connected is False, nothing changes.
                If (Me.Connected = True) Then

                    ' Records which editable control holds focus as a number from 1 to 31, with 0
                    ' meaning none; if several report focus, the last matching check wins.
                    If Me.txtDoor1OpenPosition.ContainsFocus Then
                        selectedTextBox = 1
                    End If
                    If Me.txtDoor1ClosedPosition.ContainsFocus Then
                        selectedTextBox = 2
                    End If
                    If Me.txtDoor2OpenPosition.ContainsFocus Then
                        selectedTextBox = 3
                    End If
                    If Me.txtDoor2ClosedPosition.ContainsFocus Then
                        selectedTextBox = 4
                    End If
                    If Me.txtDoor3OpenPosition.ContainsFocus Then
                        selectedTextBox = 5
                    End If
                    If Me.txtDoor3ClosedPosition.ContainsFocus Then
                        selectedTextBox = 6
                    End If
                    If Me.txtDoor4OpenPosition.ContainsFocus Then
                        selectedTextBox = 7
                    End If
                    If Me.txtDoor4ClosedPosition.ContainsFocus Then
                        selectedTextBox = 8
                    End If
                    If Me.txtDoor5OpenPosition.ContainsFocus Then
                        selectedTextBox = 9
                    End If
                    If Me.txtDoor5ClosedPosition.ContainsFocus Then
                        selectedTextBox = 10
                    End If
                    If Me.txtDoor6OpenPosition.ContainsFocus Then
                        selectedTextBox = 11
                    End If
                    If Me.txtDoor6ClosedPosition.ContainsFocus Then
                        selectedTextBox = 12
                    End If
                    If Me.txtWheelsDownPosition.ContainsFocus Then
                        selectedTextBox = 13
                    End If
                    If Me.txtWheelsUpPosition.ContainsFocus Then
                        selectedTextBox = 14
                    End If
                    If Me.txtDoor1Speed.ContainsFocus Then
                        selectedTextBox = 15
                    End If
                    If Me.txtDoor2Speed.ContainsFocus Then
                        selectedTextBox = 16
                    End If
                    If Me.txtDoor3Speed.ContainsFocus Then
                        selectedTextBox = 17
                    End If
                    If Me.txtDoor4Speed.ContainsFocus Then
                        selectedTextBox = 18
                    End If
                    If Me.txtDoor5Speed.ContainsFocus Then
                        selectedTextBox = 19
                    End If
                    If Me.txtDoor6Speed.ContainsFocus Then
                        selectedTextBox = 20
                    End If
                    If Me.txtWheelsSpeed.ContainsFocus Then
                        selectedTextBox = 21
                    End If
                    If Me.txtDoor1Delay.ContainsFocus Then
                        selectedTextBox = 22
                    End If
                    If Me.txtDoor2Delay.ContainsFocus Then
                        selectedTextBox = 23
                    End If
                    If Me.txtDoor3Delay.ContainsFocus Then
                        selectedTextBox = 24
                    End If
                    If Me.txtDoor4Delay.ContainsFocus Then
                        selectedTextBox = 25
                    End If
                    If Me.txtDoor5Delay.ContainsFocus Then
                        selectedTextBox = 26
                    End If
                    If Me.txtDoor6Delay.ContainsFocus Then
                        selectedTextBox = 27
                    End If
                    If Me.txtWheelsDelay.ContainsFocus Then
                        selectedTextBox = 28
                    End If
                    If Me.txtSetPoint.ContainsFocus Then
                        selectedTextBox = 29
                    End If
                    If Me.cbOperatingMode.ContainsFocus Then
                        selectedTextBox = 30
                    End If
                    If Me.cbWheelsSwitch.ContainsFocus Then
                        selectedTextBox = 31
                    End If
                    ' Enabling and relocking run between recording and restoring focus, so focus
                    ' goes back after the right boxes are enabled again.
                    EnableLgcControls()


                    ' The cycle state set by the gear buttons decides which boxes stay locked: a
                    ' down cycle locks the up boxes, an up cycle locks the down boxes, and the
                    ' CycleNotActive state set by btnSettings locks neither.
                    Select Case LGC.GearCycleStatus


                        Case CALNERIAController.CycleState.CycleNotActive
                            'do nothing

                        Case CALNERIAController.CycleState.GearIsInDownCycle
                            DisableUpBoxes()

                        Case CALNERIAController.CycleState.GearIsInUpCycle
                            DisableDownBoxes()

                    End Select

                    Select Case selectedTextBox

                        ' No recorded focus (0) is handled like case 1, so the door 1 open
                        ' position box is asked to take focus.
                        Case 0, 1
                            Me.txtDoor1OpenPosition.Focus()
                        Case 2
                            Me.txtDoor1ClosedPosition.Focus()
                        Case 3
                            Me.txtDoor2OpenPosition.Focus()
                        Case 4
                            Me.txtDoor2ClosedPosition.Focus()
                        Case 5
                            Me.txtDoor3OpenPosition.Focus()
                        Case 6
                            Me.txtDoor3ClosedPosition.Focus()
                        Case 7
                            Me.txtDoor4OpenPosition.Focus()
                        Case 8
                            Me.txtDoor4ClosedPosition.Focus()
                        Case 9
                            Me.txtDoor5OpenPosition.Focus()
                        Case 10
                            Me.txtDoor5ClosedPosition.Focus()
                        Case 11
                            Me.txtDoor6OpenPosition.Focus()
                        Case 12
                            Me.txtDoor6ClosedPosition.Focus()
                        Case 13
                            Me.txtWheelsDownPosition.Focus()
                        Case 14
                            Me.txtWheelsUpPosition.Focus()
                        Case 15
                            Me.txtDoor1Speed.Focus()
                        Case 16
                            Me.txtDoor2Speed.Focus()
                        Case 17
                            Me.txtDoor3Speed.Focus()
                        Case 18
                            Me.txtDoor4Speed.Focus()
                        Case 19
                            Me.txtDoor5Speed.Focus()
                        Case 20
                            Me.txtDoor6Speed.Focus()
                        Case 21
                            Me.txtWheelsSpeed.Focus()
                        Case 22
                            Me.txtDoor1Delay.Focus()
                        Case 23
                            Me.txtDoor2Delay.Focus()
                        Case 24
                            Me.txtDoor3Delay.Focus()
                        Case 25
                            Me.txtDoor4Delay.Focus()
                        Case 26
                            Me.txtDoor5Delay.Focus()
                        Case 27
                            Me.txtDoor6Delay.Focus()
                        Case 28
                            Me.txtWheelsDelay.Focus()
                        Case 29
                            Me.txtSetPoint.Focus()
                        Case 30
                            Me.cbOperatingMode.Focus()
                        Case 31
                            Me.cbWheelsSwitch.Focus()

                    End Select


                End If

            End If

        Catch ex As Exception
            ' Catches an empty reply array or a failure while re-enabling or refocusing controls;
            ' it only warns.
            MsgBox("No response from Landing Gear Controller" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation, "Comm Error")

        End Try

    End Sub

    ''' <summary>
    ''' On close, the serial port is released first. When SaveOnExit is set, settings are then saved
    ''' through the File Save menu handler, called with Nothing arguments.
    ''' </summary>
    Private Sub CALNERIA_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        With SerialPort
            If .IsOpen Then
                .Close()
            End If

        End With

        If mAppConfig.SaveOnExit Then
            Menu_File_Save_Click(Nothing, Nothing)
        End If

    End Sub

End Class
