Imports System.IO
Imports System.Threading

Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

#Region "::Timer Tick Event Handlers"

    ' Most of the important activities begin as a result of an action in
    ' one of the below event handlers.  Many of these timer events are 
    ' started in event handlers in the LGC class object so that they are
    ' triggered as a result of an interrogation of the LGC's data. 
    ' Following are the primary responses to a a LGC class event.

#Region ":: Reading Events"

    Private Sub LGCParamReadTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LGCParamReadTimer.Tick

        ' *********************  Read Parameters Sub  **********************
        ' This event timer is started when the parameters are requested
        ' from the controller with the LGC Read menu.

        ' Stops the timer so it won't go into a loop
        LGCParamReadTimer.Stop()

        ' Declared with an upper bound of 55, so 56 elements; the assignment from InputStream
        ' below replaces this array.
        Dim lBuffer(55) As Byte

        ' Replies are handled only when the last command sent was the read request; any other
        ' pending command leaves this tick doing nothing.
        If (SentCmdString = "=//") Then

            Try
                ' Read the port
                SerialPort.Read(55)

                lBuffer = SerialPort.InputStream
            Catch ex As Exception
                MsgBox("Could not read from Landing Gear Controller" + vbCrLf + _
                "Check connections and power", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Comm Error")
                Me.DisableLgcControls()
                ' On a read failure the controls stay disabled and Updating keeps its current
                ' value, so the next good read still decides whether to show the connection
                ' message.
                Exit Sub
            End Try

            ' The serial buffer can't read while we are processing
            ' but we'll run a test just in case.
            If lBuffer Is Nothing Then
                MsgBox("No answer from Landing Gear Controller" + vbCrLf + _
                       "Check connections and power", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Comm Error")

            Else

                ' Send the parameters to the controller to be parsed
                LGC.ParseBuffer(lBuffer)

                ' Load the new parameters into the controls 
                Me.LoadControlValues()

                ' Set the status labels
                Me.SetLabels()

                'Enable all the lgc controls
                Me.EnableLgcControls()

                '((((((((((((((((((((((((( CYCLE CONFIRMATION )))))))))))))))))))))))))))))
                ' Set the up and down boxes according to the gear cycle state
                Select Case LGC.GearCycleStatus

                    ' The gear cycle state decides which boxes may start a new cycle. While
                    ' the gear moves one way, only the opposite boxes stay usable.
                    Case CALNERIAController.CycleState.CycleNotActive
                        ' Re-enable the up and down boxes so they can initiate another cycle
                        Me.EnableUpBoxes()
                        Me.EnableDownBoxes()

                    Case CALNERIAController.CycleState.GearIsInDownCycle
                        ' Disable the Up Boxes
                        Me.DisableUpBoxes()

                    Case CALNERIAController.CycleState.GearIsInUpCycle
                        ' Disable the Down Boxes
                        Me.DisableDownBoxes()

                    ' Gear down changes nothing, so the boxes keep the state set by the last
                    ' tick.
                    Case CALNERIAController.CycleState.GearIsDown
                End Select

                ' Set the Initial Position
                Select Case LGC.InitialDown
                    ' The two radio buttons are always set as a pair, so exactly one initial
                    ' position is checked.
                    Case False
                        Me.rbGearDownIP.Checked = False
                        Me.rbGearUpIP.Checked = True
                    Case True
                        Me.rbGearDownIP.Checked = True
                        Me.rbGearUpIP.Checked = False
                End Select


                ' Set the Lamp Radio Buttons on the landing gear boxes
                Select Case LGC.PortLLState
                    ' The controller lamp state is mapped case by case onto the headlight
                    ' control's own enum. Any other value leaves the lamp as it was.
                    Case CALNERIAController.LampState.LampOn
                        Me.PortLandingLight.OnState = Headlight.LampState.LampOn
                    Case CALNERIAController.LampState.LampOff
                        Me.PortLandingLight.OnState = Headlight.LampState.LampOff
                End Select

                Select Case LGC.StbdLLState
                    Case CALNERIAController.LampState.LampOn
                        Me.StbdLandingLight.OnState = Headlight.LampState.LampOn
                    Case CALNERIAController.LampState.LampOff
                        Me.StbdLandingLight.OnState = Headlight.LampState.LampOff
                End Select

                ' Set the Input reporting properties
                Me.cbEnableInputReporting.Checked = LGC.InputReportingIsEnabled
                ' The channel is shown only while input reporting is on; otherwise the box
                ' reads "na".
                If LGC.InputReportingIsEnabled Then
                    Me.txtRvcr.Text = LGC.InputChannel
                Else
                    Me.txtRvcr.Text = "na"
                End If

                ' Let's show we've connected to the LGC and started it's system.
                mMessageForm = New MessageForm()
                mMessageForm.Tag = "Connecting"
                mMessageForm.Text = "LGC Information"
                mMessageForm.lblMessage.Text = "Connected and synchronized with Landing Gear Controller at Comm " & CommPort.ToString & "."
                mMessageForm.StartPosition = FormStartPosition.CenterParent

                ' We're not updating any more it we were
                ' If we are updating flag as initialized so edits can happen.
                If Updating = False Then
                    ' Only give this message if we loaded from the Controller
                    mMessageForm.Show()
                    MessageTimer.Tag = mMessageForm
                    MessageTimer.Start()
                    Me.Text = "Landing Gear Controller Manager  (Uploaded From Landing Gear Controller)"
                End If

                ' Cleared on every good read, so only the first read after an update skips the
                ' connection message.
                Updating = False

            End If

        End If

    End Sub

#End Region ':: Reading End Events

#Region ":: Gear Cycle Events"

    ' The cycle acknowledgement timer hands the work over to the
    ' command acknowledgement handler.

    Private Sub LGCCycleAckTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LGCCycleAckTimer.Tick

        ' The timer stops itself first so the command acknowledgement runs once per start. The
        ' handler is called directly with no sender or event args.
        LGCCycleAckTimer.Stop()
        LGCCommandAckTimer_Tick(Nothing, Nothing)

    End Sub

#End Region

#Region ":: Message Events"

    Private Sub MessageTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MessageTimer.Tick

        MessageTimer.Stop()
        ' This closes the form that started this timer, even when mMessageForm holds a newer one.
        CType(MessageTimer.Tag, Form).Close()

    End Sub

#End Region

#End Region ':: End Timer Tick

#Region ":: Menu Events"

    ' All the menu events are listed here.  Many trigger the 
    ' activities of dialog boxes and timers for tick events which
    ' in turn execute the appropriate code.

#Region ":: File Menu"

    Private Sub Menu_File_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_New.Click

        ' Both branches show the same form; being connected only changes the file name label
        ' first.
        If Connected Then
            Me.lblFileName.Text = "New CALNERIA Project"
            ShowNewProjectForm()
        Else
            ShowNewProjectForm()
        End If

    End Sub

    Private Sub Menu_File_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_Save.Click

        ' The current control values are copied into Config first, so both files below hold
        ' what is on screen.
        WriteSettingsToConfig()

        ' Write the new settings to the config file
        Try
            Dim fi As FileInfo = New FileInfo(mAppConfig.ConfigFileName)

            ' An existing file is deleted before the write, so the file ends up holding only
            ' the new content.
            If fi.Exists Then
                ' Delete exiting file to refresh the config file
                fi.Delete()
            End If
            ' The schema is written with the data so File Open can rebuild the tables with
            ' XmlReadMode.ReadSchema.
            Config.WriteXml(mAppConfig.ConfigFileName, XmlWriteMode.WriteSchema)
            Me.Text = "Landing Gear Controller Manager  (" + FullToFileName(mAppConfig.ConfigFileName) + ")"
            ActiveProjectName = FullToFileName(mAppConfig.ConfigFileName)
        Catch ex As Exception
            MsgBox("Can't save config file " + vbCrLf + ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "File Error")
        End Try

        ' Write the system settings to the system config file
        Try
            ' The same Config DataSet also goes to the system config file in the config
            ' folder. Each write has its own Try, so a failure in one still lets the other
            ' run.
            Dim sdi As FileInfo = New FileInfo(mConfigPath + mSystemConfigFileName)

            If sdi.Exists Then
                ' Delete exiting file to refresh the config file
                sdi.Delete()
            End If
            Config.WriteXml(mConfigPath + mSystemConfigFileName, XmlWriteMode.WriteSchema)
        Catch ex As Exception
            MsgBox("Can't save config file " + vbCrLf + ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "File Error")
        End Try

    End Sub

    Private Sub Menu_File_SaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_SaveAs.Click

        WriteSettingsToConfig()

        ' Write the parameters to a non-default file
        Try
            ' Start the dialog in the user folder if the file is in the config folder
            If FullToDirName(mAppConfig.ConfigFileName) = mConfigPath Then
                SaveFileDialog1.InitialDirectory = mUserPath
            Else
                SaveFileDialog1.FileName = mAppConfig.ConfigFileName
            End If
            SaveFileDialog1.DefaultExt = "xml"
            SaveFileDialog1.Filter = "XML Files(*.xml)|*.xml|All Files(*.*)|*.*"
            SaveFileDialog1.Title = "Save LGC Settings"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            ' Save project name for end of program routine                
            mAppConfig.ConfigFileName = SaveFileDialog1.FileName

            Dim fi As FileInfo = New FileInfo(SaveFileDialog1.FileName)

            If fi.Exists Then
                ' Delete exiting file to refresh the config file
                fi.Delete()
            End If
            Config.WriteXml(SaveFileDialog1.FileName, XmlWriteMode.WriteSchema)
            Me.Text = "Landing Gear Controller Manager  (" + FullToFileName(SaveFileDialog1.FileName) + ")"
            ActiveProjectName = FullToFileName(mAppConfig.ConfigFileName)
        Catch ex As Exception
            MsgBox("Can't save config file " + vbCrLf + ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "File Error")
        End Try

        ' Write just the system settings to the system config file on File Save As
        Try
            ' Both save commands refresh the system config file from the full Config DataSet.
            Dim sdi As FileInfo = New FileInfo(mConfigPath + mSystemConfigFileName)

            If sdi.Exists Then
                ' Delete exiting file to refresh the config file
                sdi.Delete()
            End If
            Config.WriteXml(mConfigPath + mSystemConfigFileName, XmlWriteMode.WriteSchema)
        Catch ex As Exception
            MsgBox("Can't save config file " + vbCrLf + ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "File Error")
        End Try


    End Sub

    Private Sub Menu_File_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_Open.Click

        ' Set mInitializing to prevent all Change events while Files are Open
        mInitializing = True

        OpenFileDialog1.DefaultExt = "xml"
        OpenFileDialog1.FileName = mAppConfig.ConfigFileName
        OpenFileDialog1.Filter = "XML Files(*.xml)|*.xml|All Files(*.*)|*.*"
        OpenFileDialog1.Title = "Open LGC Settings File"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
            mInitializing = False
            Exit Sub
        End If

        'Put filename in txt, read the config file and open the property screen
        ' The file is read aside first, so one that can't be read leaves the project as it was.
        Dim Opened As New DataSet("Config")
        Try
            Opened.ReadXml(OpenFileDialog1.FileName, XmlReadMode.ReadSchema)
        Catch ex As Exception
            MsgBox("Can't open config file " + vbCrLf + ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "File Error")
            mInitializing = False
            Exit Sub
        End Try
        Config = Opened
        mAppConfig.ConfigTable = Config.Tables.Item("AppSettings")
        LGC.Config.ConfigTable = Config.Tables.Item("ControllerSettings")
        Me.InitializeForm()
        ' Loading a file disables nothing on its own, so a live connection gets its controls
        ' enabled again here.
        If Connected Then Me.EnableLgcControls()

        ' Reset mInitializing to permit all Change events after Files are Open
        mInitializing = False
        Me.Text = "Landing Gear Controller Manager  (" + FullToFileName(OpenFileDialog1.FileName) + ")"
        ActiveProjectName = FullToFileName(OpenFileDialog1.FileName)

    End Sub

    Private Sub Menu_File_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_File_Exit.Click

        Me.Close()

    End Sub

#End Region ':: File Menu End

#Region ":: Comm Menu"

    Private Sub Menu_CommPort_CheckForPorts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CommPort_CheckForPorts.Click

        Dim iTempCommPort As Integer

        ' Save current comm port
        iTempCommPort = CommPort

        ' Create the comm report form if needed
        If frmCommReport Is Nothing Then frmCommReport = New CommReport

        ' Set up a message form
        mMessageForm = New MessageForm()
        mMessageForm.Text = "Checking Comm Ports"
        mMessageForm.StartPosition = FormStartPosition.CenterParent
        mMessageForm.Height = 100
        mMessageForm.ControlBox = False
        mMessageForm.btnOK.Visible = False
        mMessageForm.btnOK.Text = "OK"
        mMessageForm.Show()

        ' Run the Comm Tests and show the result.
        Dim i As Integer
        ' Ports 1 to 8 map to list items 0 to 7, hence i - 1.
        For i = 1 To 8
            Select Case i
                ' The selected port is marked in use without testing it.
                Case CommPort
                    ' we alreay know the preferred comm port is
                    ' available and can make this assumption
                    frmCommReport.clbInUse.SetItemChecked(i - 1, True)
                Case Else
                    frmCommReport.clbInUse.SetItemChecked(i - 1, False)
            End Select
            mMessageForm.lblMessage.Text = "Testing COMM " & i.ToString
            ' Refresh repaints the label at once, because the loop keeps the UI thread busy
            ' until every port is tested.
            mMessageForm.lblMessage.Refresh()
            If IsPortAvailable(i) Then
                frmCommReport.clbPortList.SetItemChecked(i - 1, True)
            Else
                frmCommReport.clbPortList.SetItemChecked(i - 1, False)
            End If
        Next

        ' Return to original settings
        CommPort = iTempCommPort

        mMessageForm.Close()
        frmCommReport.Show()
    End Sub

    Private Sub Menu_CommPort_Comm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CommPort_Comm1.Click

        ' Each port item first clears all the checkmarks, so only one port shows as selected.
        UncheckCommPorts()
        Menu_CommPort_Comm1.Checked = True
        CommPort = 1

    End Sub

    Private Sub Menu_CommPort_Comm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CommPort_Comm2.Click

        UncheckCommPorts()
        Menu_CommPort_Comm2.Checked = True
        CommPort = 2

    End Sub

    Private Sub Menu_CommPort_Comm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CommPort_Comm3.Click

        UncheckCommPorts()
        Menu_CommPort_Comm3.Checked = True
        CommPort = 3

    End Sub

    Private Sub Menu_CommPort_Comm4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CommPort_Comm4.Click

        UncheckCommPorts()
        Menu_CommPort_Comm4.Checked = True
        CommPort = 4

    End Sub

    Private Sub Menu_CommPort_Comm5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CommPort_Comm5.Click

        UncheckCommPorts()
        Menu_CommPort_Comm5.Checked = True
        CommPort = 5

    End Sub

    Private Sub Menu_CommPort_Comm6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CommPort_Comm6.Click

        UncheckCommPorts()
        Menu_CommPort_Comm6.Checked = True
        CommPort = 6

    End Sub

    Private Sub Menu_CommPort_Comm7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CommPort_Comm7.Click

        UncheckCommPorts()
        Menu_CommPort_Comm7.Checked = True
        CommPort = 7

    End Sub

    Private Sub Menu_CommPort_Comm8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_CommPort_Comm8.Click

        UncheckCommPorts()
        Menu_CommPort_Comm8.Checked = True
        CommPort = 8

    End Sub
#End Region ':: End Comm menu

#Region ":: LGC Menu"

    Private Sub Menu_LGC_Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_LGC_Connect.Click

        ' This menu item makes sure the serial port is open and
        ' then sends an s message to the landing gear controller
        ' and starts the connection timer.

        If Not SerialPort.IsOpen Then
            Try
                SerialPort.Open()
            Catch ex As Exception
                MsgBox("Can't open serial port Comm " + CommPort.ToString() + vbCrLf + ex.Message, _
                   MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "Comm Error")
            End Try

        End If

        If SerialPort.IsOpen Then
            Send("s")
            ' The counter is reset before the timer starts, so each connect attempt counts its
            ' ticks from zero.
            mConnectionCounter = 0
            ConnectionTimer.Start()
        End If

    End Sub

    Private Sub Menu_LGC_Disconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_LGC_Disconnect.Click

        ' The restart prompt appears first and may be cancelled; the port is closed and
        ' Connected is cleared either way.
        If SerialPort.IsOpen Then
            ' Stop program on LGC.
            Menu_LGC_Restart_Click(Nothing, Nothing)

            ' Now disconnect...
            SerialPort.Close()
            Connected = False

        End If

    End Sub

    Private Sub Menu_LGC_Read_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_LGC_Read.Click

        ' Set Initializing to get rid of change events
        mInitializing = True
        With SerialPort
            If .IsOpen Then
                ' "=" asks for the parameters; LGCParamReadTimer then reads the reply.
                Send("=")
                LGCParamReadTimer.Start()
            Else
                MsgBox("You have to connect to the LGC before you can read the parameters." + vbCrLf + _
                       "Click on LGC in the main menu to connect.", _
                        MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Comm Error")
                mInitializing = False
            End If
        End With

    End Sub

    Private Sub Menu_LGC_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_LGC_Send.Click

        ' All this does is ask for confirmation, then call the Download steps and settings
        If MsgBox("Downloading to the LGC will cause motion in all servos!" + vbCrLf + _
                  "Are you sure you want to continue the download?", _
                  MsgBoxStyle.YesNo, "Servo Motion Warning") = MsgBoxResult.Yes Then

            ' Initialize variables
            DownloadIndex = 0
            ' DownloadIndex 0 starts the download from its first step. mDownloading stays True
            ' until the message form's Cancel clears it.
            mDownloading = True

            ' Save old settings which may get changed
            mOldDoor1Speed = txtDoor1Speed.Text
            mOldDoor2Speed = txtDoor2Speed.Text
            mOldDoor3Speed = txtDoor3Speed.Text
            mOldDoor4Speed = txtDoor4Speed.Text
            mOldDoor5Speed = txtDoor5Speed.Text
            mOldDoor6Speed = txtDoor6Speed.Text
            mOldWheelsSpeed = txtWheelsSpeed.Text
            mOldOperatingMode = cbOperatingMode.SelectedIndex

            ' Force settings to prevent motion from settings that may be very low
            txtDoor1Speed.Text = "200"
            txtDoor2Speed.Text = "200"
            txtDoor3Speed.Text = "200"
            txtDoor4Speed.Text = "200"
            txtDoor5Speed.Text = "200"
            txtDoor6Speed.Text = "200"
            txtWheelsSpeed.Text = "200"
            cbOperatingMode.SelectedIndex = 6

            ' Force the textboxes to refresh
            txtDoor1Speed.Refresh()
            txtDoor2Speed.Refresh()
            txtDoor3Speed.Refresh()
            txtDoor4Speed.Refresh()
            txtDoor5Speed.Refresh()
            txtDoor6Speed.Refresh()
            txtWheelsSpeed.Refresh()

            ' Let's show we're downloading to the LGC
            mMessageForm = New MessageForm()
            ' The "Downloading" tag makes the Cancel button set mInterruptDownload in
            ' mMessageForm_OKd.
            mMessageForm.Tag = "Downloading"
            mMessageForm.Text = "Downloading to LGC"
            mMessageForm.StartPosition = FormStartPosition.CenterParent
            mMessageForm.btnOK.Visible = True
            mMessageForm.btnOK.Text = "Cancel"
            mMessageForm.ControlBox = False
            mMessageForm.Height = 150
            mMessageForm.Show()

            ' The first download step runs right away with no sender or event args.
            DownloadTimer_Tick(Nothing, Nothing)

        End If

    End Sub

    Private Sub Menu_LGC_Restart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_LGC_Restart.Click

        With SerialPort
            If .IsOpen Then
                ' "n" is sent only after the user confirms with OK.
                If MsgBox("Restarting the controller may cause servo motion." + vbCrLf + "Click on OK to continue.", _
                          MsgBoxStyle.OKCancel, "Servo Motion Warning") = MsgBoxResult.OK Then
                    ' Send the restart command
                    Send("n")
                End If

            Else
                MsgBox("You have to connect to the LGC before you can restart." + vbCrLf + _
                       "Click on LGC in the main menu to connect.", _
                        MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Comm Error")
            End If
        End With

        ' Controls are disabled in every case, even when nothing was sent or the port was
        ' closed.
        Me.DisableLgcControls()

    End Sub
#End Region ':: End LGC menu 

#Region ":: Options Menu"

    Private Sub Menu_Options_CountsPerMillisecond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Options_CountsPerMillisecond.Click

        ' Every option menu shares the same OK and Cancel handlers, so Purpose is what tells
        ' them which setting this entry is for.
        ParameterInput.Purpose = "CountsPerMillisecond"
        ParameterInput.lblTitle.Text = "Controller Counts" + vbCrLf + "Per Millisecond"
        ParameterInput.lblOldValueLable.Text = "Old Value"
        ParameterInput.lblUnits.Text = "Counts"
        ParameterInput.lblOldValue.Text = LGC.Config.CountsPerMillisecond
        ParameterInput.lblEntryBox.Text = "Enter New Value"
        ParameterInput.lblEntryFormat.Text = "####"
        ' Counts per millisecond must lie from 500 to 2000 and is entered as a whole number.
        ParameterInput.txtMaxValue.Text = "2000"
        ParameterInput.txtMinValue.Text = "500"
        ParameterInput.txtEntry1.Text = LGC.Config.CountsPerMillisecond
        ShowParameterInputForm()

    End Sub

    Private Sub Menu_Options_PositionLowLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Options_PositionLowLimit.Click

        ParameterInput.Purpose = "PositionLowLimit"
        ParameterInput.lblTitle.Text = "Low Position Limit"
        ParameterInput.lblOldValueLable.Text = "Old Value"
        ParameterInput.lblUnits.Text = "% of full travel"
        ' "##0.#" always shows at least one integer digit and at most one decimal, for example
        ' -12.5 or 0.
        ParameterInput.lblOldValue.Text = mAppConfig.LowPositionLimit.ToString("##0.#")
        ParameterInput.lblEntryBox.Text = "Enter New Value"
        ParameterInput.lblEntryFormat.Text = "###.#"
        ' The low limit is a negative percentage of full travel, from -99 up to 0.
        ParameterInput.txtMaxValue.Text = "0"
        ParameterInput.txtMinValue.Text = "-99"
        ParameterInput.txtEntry1.Text = mAppConfig.LowPositionLimit.ToString("##0.#")
        ShowParameterInputForm()

    End Sub

    Private Sub Menu_Options_PositionHighLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Options_PositionHighLimit.Click

        ParameterInput.Purpose = "PositionHighLimit"
        ParameterInput.lblTitle.Text = "High Position Limit"
        ParameterInput.lblOldValueLable.Text = "Old Value"
        ParameterInput.lblUnits.Text = "% of full travel"
        ParameterInput.lblOldValue.Text = mAppConfig.HighPositionLimit.ToString("##0.#")
        ParameterInput.lblEntryBox.Text = "Enter New Value"
        ParameterInput.lblEntryFormat.Text = "###.#"
        ' The high limit runs from 0 to 200 percent of full travel.
        ParameterInput.txtMaxValue.Text = "200"
        ParameterInput.txtMinValue.Text = "0"
        ParameterInput.txtEntry1.Text = mAppConfig.HighPositionLimit.ToString("##0.#")
        ShowParameterInputForm()

    End Sub

    Private Sub Menu_Options_SpeedHighLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Options_SpeedHighLimit.Click

        ParameterInput.Purpose = "SpeedHighLimit"
        ParameterInput.lblTitle.Text = "Speed Limit"
        ParameterInput.lblOldValueLable.Text = "Old Value"
        ParameterInput.lblUnits.Text = "This unitless value " + vbCrLf + "depends on the " + vbCrLf + "speed of your servo."
        ParameterInput.lblOldValue.Text = mAppConfig.HighSpeedLimit.ToString("##")
        ParameterInput.lblEntryBox.Text = "Enter New Value"
        ParameterInput.lblEntryFormat.Text = "###"
        ' Speed runs from 1 to 255, so it fits in one byte.
        ParameterInput.txtMaxValue.Text = "255"
        ParameterInput.txtMinValue.Text = "1"
        ParameterInput.txtEntry1.Text = mAppConfig.HighSpeedLimit.ToString("##")
        ShowParameterInputForm()


    End Sub

    Private Sub Menu_Options_DelayHighLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Options_DelayHighLimit.Click

        ParameterInput.Purpose = "DelayHighLimit"
        ParameterInput.lblTitle.Text = "Delay Limit"
        ParameterInput.lblOldValueLable.Text = "Old Value"
        ParameterInput.lblUnits.Text = "Seconds"
        ParameterInput.lblOldValue.Text = mAppConfig.HighDelayLimit.ToString("#0.#")
        ParameterInput.lblEntryBox.Text = "Enter New Value"
        ParameterInput.lblEntryFormat.Text = "##.#"
        ' With one decimal, 0.0 to 25.5 seconds is 256 steps of 0.1 s, the same count as 0 to
        ' 255.
        ParameterInput.txtMaxValue.Text = "25.5"
        ParameterInput.txtMinValue.Text = "0.0"
        ParameterInput.txtEntry1.Text = mAppConfig.HighDelayLimit.ToString("#0.#")
        ShowParameterInputForm()

    End Sub

    Private Sub Menu_Options_SaveOnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Options_SaveOnExit.Click

        ' Toggles the config setting for saving on exit, and writes toe config file.
        If mAppConfig.SaveOnExit Then

            ' Set the checkmark and AppConfig value to false
            Menu_Options_SaveOnExit.Checked = False
            mAppConfig.SaveOnExit = False

            ' load the config file and change the setting to false
            Dim fi As FileInfo = New FileInfo(mAppConfig.ConfigFileName)
            ' The system config file is left out here because it is handled separately below.
            If fi.Exists AndAlso (FullToFileName(mAppConfig.ConfigFileName) <> mSystemConfigFileName) Then
                Dim ds As DataSet = New DataSet("TempConfig")
                ds.ReadXml(fi.FullName, XmlReadMode.ReadSchema)
                ' Row index 1 of AppSettings is taken to be the save-on-exit setting, so the
                ' row order in the file matters. Only that value is rewritten; the rest of the
                ' file is read and written back as it was.
                ds.Tables("AppSettings").Rows(1).Item("Value") = "False"
                ds.WriteXml(fi.FullName, XmlWriteMode.WriteSchema)
            End If

            ' Repeat this for the system config file
            Dim sfi As FileInfo = New FileInfo(mConfigPath + mSystemConfigFileName)
            If sfi.Exists Then
                Dim sds As DataSet = New DataSet("TempConfig")
                sds.ReadXml(sfi.FullName, XmlReadMode.ReadSchema)
                sds.Tables("AppSettings").Rows(1).Item("Value") = "False"
                sds.WriteXml(sfi.FullName, XmlWriteMode.WriteSchema)
            End If

        Else
            ' Set the checkmark and AppConfig value to true
            Menu_Options_SaveOnExit.Checked = True
            mAppConfig.SaveOnExit = True

        End If

    End Sub

#End Region ':: End Options Menu

#Region ":: Help Menu"
    Private Sub Menu_Help_CALNERIA_Manager_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help_CALNERIA_Manager_Help.Click

        Help.ShowHelp(Me, mHelpPath + mSystemHelpFileName)

    End Sub

    Private Sub Menu_Help_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help_About.Click

        Dim aboutBox As Splash
        aboutBox = New Splash()
        aboutBox.Version = AppVersion
        aboutBox.LGCVersion = LGC.Version
        aboutBox.Show()

    End Sub

    Private Sub Menu_Help_Website_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu_Help_Website.Click

        Try
            System.Diagnostics.Process.Start("http://www.minerex-automation.example/")
        Catch ex As System.ComponentModel.Win32Exception
            ' Where the system cannot open the address itself (Mono on Linux), its URL handler does.
            System.Diagnostics.Process.Start("xdg-open", "http://www.minerex-automation.example/")
        End Try

    End Sub

#End Region ':: End Help Menu

#Region ":: Message Form Click"

    Private Sub mMessageForm_OKd(ByVal Tag As String) Handles mMessageForm.OKd

        ' If this message is to end a download session, 
        ' provide asyncronous function to stop the download.
        If Tag = "Downloading" Then
            ' Force download to stop
            mInterruptDownload = True
            ' Change the Downloading
            mDownloading = False
        ElseIf Tag = "Connecting" Then
            mMessageForm.Close()
        End If

    End Sub

#End Region ':: End Message Form Click

#Region ":: Gear Position Value Changed Events"

    ''' <summary>
    ''' These handlers fire on every text change, including values loaded by code, and each sets
    ''' the dirty flag for its field. None of them clears a flag.
    ''' </summary>
    Private Sub txtDoor1OpenPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor1OpenPosition.TextChanged

        Door1OpenPositionIsDirty = True

    End Sub

    Private Sub txtDoor1ClosedPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor1ClosedPosition.TextChanged

        Door1ClosedPositionIsDirty = True

    End Sub

    Private Sub txtDoor2OpenPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor2OpenPosition.TextChanged

        Door2OpenPositionIsDirty = True

    End Sub

    Private Sub txtDoor2ClosedPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor2ClosedPosition.TextChanged

        Door2ClosedPositionIsDirty = True

    End Sub

    Private Sub txtDoor3OpenPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor3OpenPosition.TextChanged

        Door3OpenPositionIsDirty = True

    End Sub

    Private Sub txtDoor3ClosedPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor3ClosedPosition.TextChanged

        Door3ClosedPositionIsDirty = True

    End Sub

    Private Sub txtDoor4OpenPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor4OpenPosition.TextChanged

        Door4OpenPositionIsDirty = True

    End Sub

    Private Sub txtDoor4ClosedPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor4ClosedPosition.TextChanged

        Door4ClosedPositionIsDirty = True

    End Sub

    Private Sub txtDoor5OpenPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor5OpenPosition.TextChanged

        Door5OpenPositionIsDirty = True

    End Sub

    Private Sub txtDoor5ClosedPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor5ClosedPosition.TextChanged

        Door5ClosedPositionIsDirty = True

    End Sub

    Private Sub txtDoor6OpenPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor6OpenPosition.TextChanged

        Door6OpenPositionIsDirty = True

    End Sub

    Private Sub txtDoor6ClosedPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor6ClosedPosition.TextChanged

        Door6ClosedPositionIsDirty = True

    End Sub

    Private Sub txtWheelsDownPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWheelsDownPosition.TextChanged

        WheelsDownPositionIsDirty = True

    End Sub

    Private Sub txtWheelsUpPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWheelsUpPosition.TextChanged

        WheelsUpPositionIsDirty = True

    End Sub

#End Region ':: End Gear Position Value Changed Events }

#Region ":: Gear Speed Value Changed Events"

    ''' <summary>
    ''' When the download forces the speeds to "200", these handlers also mark the speeds dirty.
    ''' </summary>
    Private Sub txtDoor1Speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor1Speed.TextChanged

        Door1SpeedIsDirty = True

    End Sub

    Private Sub txtDoor2Speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor2Speed.TextChanged

        Door2SpeedIsDirty = True

    End Sub

    Private Sub txtDoor3Speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor3Speed.TextChanged

        Door3SpeedIsDirty = True

    End Sub

    Private Sub txtDoor4Speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor4Speed.TextChanged

        Door4SpeedIsDirty = True

    End Sub

    Private Sub txtDoor5Speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor5Speed.TextChanged

        Door5SpeedIsDirty = True

    End Sub

    Private Sub txtDoor6Speed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor6Speed.TextChanged

        Door6SpeedIsDirty = True

    End Sub

    Private Sub txtWheelsSpeed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWheelsSpeed.TextChanged

        WheelsSpeedIsDirty = True

    End Sub

#End Region ':: End Gear Speed Value Changed Events }

#Region ":: Gear Delay Value Changed Events"

    Private Sub txtDoor1Delay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor1Delay.TextChanged

        Door1DelayIsDirty = True

    End Sub

    Private Sub txtDoor2Delay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor2Delay.TextChanged

        Door2DelayIsDirty = True

    End Sub

    Private Sub txtDoor3Delay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor3Delay.TextChanged

        Door3DelayIsDirty = True

    End Sub

    Private Sub txtDoor4Delay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor4Delay.TextChanged

        Door4DelayIsDirty = True

    End Sub

    Private Sub txtDoor5Delay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor5Delay.TextChanged

        Door5DelayIsDirty = True

    End Sub

    Private Sub txtDoor6Delay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoor6Delay.TextChanged

        Door6DelayIsDirty = True

    End Sub

    Private Sub txtWheelsDelay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWheelsDelay.TextChanged

        WheelsDelayIsDirty = True

    End Sub

#End Region ':: End Delay Value Changed Events

#Region ":: Set Point Value Changed Events"

    Private Sub txtSetPoint_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSetPoint.TextChanged

        SetPointIsDirty = True

    End Sub

#End Region ':: End Set Point Value Changed Events

#End Region ':: Control Events

End Class
