''' <summary>
''' Connect, Upload, Restart, Disconnect and the Comm menu, against the controller stand-in.
''' </summary>
Public Class ControllerTests

    ''' <summary>
    ''' A command of three characters, as the program sends it: a letter and a value, low byte first.
    ''' </summary>
    Private Shared Function Command(ByVal Letter As String, ByVal Value As Integer) As String
        ' Builds the command from the letter and the two bytes of Value, low byte first:
        ' Command("A", 1750) gives "A", then Chr(214), then Chr(6), since 1750 = 6 * 256 + 214.
        ' The high part is shifted but not masked, so only values from 0 to 65535 fit in two
        ' bytes.
        Return Letter & Chr(Value And &HFF) & Chr(Value >> 8)
    End Function

    ''' <summary>
    ''' Sets the stand-in's state through the program's own serial class, as a controller set up
    ''' earlier would hold it.
    ''' </summary>
    Private Shared Sub Prime(ByVal ParamArray Commands() As String)
        ' Opens port 1 directly, before any form exists, at 4800 baud and 8 data bits; the port is
        ' closed again at the end so the form can open it later.
        Dim Port As New Rs232 With {.Port = 1, .BaudRate = 4800, .DataBit = 8}
        Port.Open()
        For Each Sent As String In Commands
            Port.Write(Sent)
            ' Reads one byte after each write and requires it to be 109, so each command is
            ' acknowledged before the next is sent and a refused command fails the test at once.
            Port.Read(1)
            Assert.Equal(New Byte() {109}, Port.InputStream)
        Next
        Port.Close()
    End Sub

    <Fact>
    Public Sub ConnectReadsTheControllerAndEnablesTheControls()
        Using Lgc As New StandIn
            Harness.Run(Sub(h)
                            h.Start()
                            h.Connect()
                            Assert.Equal("Connected and synchronized with Landing Gear Controller at Comm 1.", h.Shown(Of MessageForm).lblMessage.Text)
                            Assert.True(h.Form.Connected)
                            Assert.True(h.Form.txtDoor1OpenPosition.Enabled)
                            Assert.True(h.Form.txtDoor1Speed.Enabled)
                            Assert.Equal("50.0", h.Form.txtDoor1OpenPosition.Text)
                            Assert.Equal("10", h.Form.txtWheelsSpeed.Text)
                            Assert.Equal(New String() {"s", "="}, Lgc.Received.ToArray)
                            ' The connection message closes by itself within 7000 ms, and no
                            ' message box may have appeared meanwhile.
                            Assert.True(h.WaitFor(Function() h.Shown(Of MessageForm)() Is Nothing, 7000))
                            Assert.Empty(h.Messages)
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectWithNoDeviceSaysSoAndEnablesNothing()
        Harness.Run(Sub(h)
                        h.Start()
                        ' Clicks the menu directly because Harness.Connect asserts that the
                        ' connection message appears, which never happens here.
                        h.Form.Menu_LGC_Connect.PerformClick()
                        Assert.True(h.WaitFor(Function() h.Said("Can't open serial port Comm 1")))
                        ' Pumps a little longer so any later handling of the failure has run
                        ' before the state is checked.
                        h.Pump(500)
                        Assert.False(h.Form.Connected)
                        Assert.False(h.Form.txtDoor1Speed.Enabled)
                    End Sub)
    End Sub

    <Fact>
    Public Sub UploadFillsTheFormFromTheController()
        Using Lgc As New StandIn(1, 1750)
            ' Priming happens before Harness.Run because Prime opens port 1 itself, and the form
            ' cannot hold it at the same time. The last two commands are sent as written rather
            ' than built by Command.
            Prime(Command("A", 1750), Command("U", 150), Command("e", 35), Command("f", 1200), Command("g", 6),
                  Command("h", 1), Command("i", 0), "o//", "k//")
            Harness.Run(Sub(h)
                            h.Start()
                            ' A read before connecting only brings the not-connected message, and
                            ' an edited setpoint then turns yellow until a value read from the
                            ' controller replaces it.
                            h.Form.Menu_LGC_Read.PerformClick()
                            Assert.True(h.WaitFor(Function() h.Said("You have to connect")))
                            h.Form.txtSetPoint.Text = "33"
                            Assert.Equal(Color.Yellow, h.Form.txtSetPoint.BackColor)

                            h.Connect()
                            ' The read checks Enable, which sends "k"; its acknowledgement comes first.
                            Assert.True(h.WaitFor(Function() Not h.Form.LGCCommandAckTimer.Enabled))
                            ' These boxes get values unlike the primed ones, so the checks below
                            ' prove that the read overwrote them.
                            h.Form.txtDoor1OpenPosition.Text = "1"
                            h.Form.txtWheelsSpeed.Text = "1"
                            h.Form.txtSetPoint.Text = "33"
                            h.Form.Menu_LGC_Read.PerformClick()
                            ' Waiting on one field is enough to know the read has landed; the
                            ' setpoint turning white shows that the read also cleared the pending
                            ' edit.
                            Assert.True(h.WaitFor(Function() h.Form.txtWheelsSpeed.Text = "150"))
                            Assert.Equal(Color.White, h.Form.txtSetPoint.BackColor)
                            Assert.Equal("75.0", h.Form.txtDoor1OpenPosition.Text)
                            Assert.Equal("3.5", h.Form.txtWheelsDelay.Text)
                            Assert.Equal("20", h.Form.txtSetPoint.Text)
                            Assert.Equal(5, h.Form.cbOperatingMode.SelectedIndex)
                            Assert.Equal("Servo 7", h.Form.lblWheelsSpeed.Text)
                            Assert.Equal(1, h.Form.cbWheelsSwitch.SelectedIndex)
                            Assert.True(h.Form.rbGearUpIP.Checked)
                            ' The lamps are taken in the order of the panel's control collection,
                            ' with the first expected on and the second off.
                            Dim Lights = h.Form.pnlManual.Controls.OfType(Of Headlight).ToList
                            Assert.Equal(Headlight.LampState.LampOn, Lights(0).OnState)
                            Assert.Equal(Headlight.LampState.LampOff, Lights(1).OnState)
                            Assert.True(h.Form.cbEnableInputReporting.Checked)
                            Assert.Equal("75.0", h.Form.txtRvcr.Text)
                            Assert.True(h.Form.txtDoor6Delay.Enabled)
                        End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Runs the controller class alone, with no form or port, built with a count rate of 500.
    ''' </summary>
    <Fact>
    Public Sub ParseBufferUsesTheGivenCountRateAndTellsOfStateChanges()
        Dim Lgc As New CALNERIAController(500)
        Dim Changes As New List(Of String)
        ' Each handler appends to one list, so the check below also fixes the order in which the
        ' events fire.
        AddHandler Lgc.InitialDownChanged, Sub(Down) Changes.Add("down " & Down)
        AddHandler Lgc.PortLLChanged, Sub(State) Changes.Add("port " & State.ToString)
        AddHandler Lgc.StbdLLChanged, Sub(State) Changes.Add("stbd " & State.ToString)
        AddHandler Lgc.GearStatusChanged, Sub(State) Changes.Add(State.ToString)
        ' Report(54) makes a 55-byte report, all zero except the five bytes set next.
        Dim Report(54) As Byte
        Report(0) = 238 : Report(1) = 2
        Report(46) = 1 : Report(47) = 1 : Report(48) = 1
        Lgc.ParseBuffer(Report)
        Assert.Equal("50.0", Lgc.Config.Door1OpenPosition)
        Assert.Equal(New String() {"down True", "port LampOn", "stbd LampOff", "GearIsInDownCycle"}, Changes.ToArray)
    End Sub

    ''' <summary>
    ''' The first restart is refused with Cancel and the second accepted with OK; a received list of
    ''' exactly "s", "=", "n" shows that only the accepted one sent anything.
    ''' </summary>
    <Fact>
    Public Sub RestartAsksFirstAndDisconnectClosesThePort()
        Using Lgc As New StandIn
            Harness.Run(Sub(h)
                            h.Start()
                            h.Connect()
                            h.Answers.Enqueue("Cancel")
                            h.Form.Menu_LGC_Restart.PerformClick()
                            h.Answers.Enqueue("OK")
                            h.Form.Menu_LGC_Restart.PerformClick()
                            Assert.True(h.WaitFor(Function() Lgc.Received.Count >= 3))
                            Assert.Equal(New String() {"s", "=", "n"}, Lgc.Received.ToArray)

                            ' This Cancel goes to whichever message box the answerer sees next;
                            ' the disconnect still closes the port, disables the edit boxes and
                            ' leaves Connect available.
                            h.Answers.Enqueue("Cancel")
                            h.Form.Menu_LGC_Disconnect.PerformClick()
                            Assert.True(h.Said("Restarting the controller"))
                            Assert.False(h.Form.Connected)
                            Assert.False(h.Form.txtDoor1Speed.Enabled)
                            Assert.True(h.Form.Menu_LGC_Connect.Enabled)
                            h.Form.Menu_LGC_Read.PerformClick()
                            Assert.True(h.WaitFor(Function() h.Said("You have to connect")))
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SetCommIsKeptAndUsedByTheNextConnect()
        Using Lgc1 As New StandIn(1), Lgc3 As New StandIn(3)
            Harness.Run(Sub(h)
                            h.Start()
                            h.Connect()
                            ' Closing the first connection message lets Shown find the second one
                            ' later.
                            h.Shown(Of MessageForm).btnOK.PerformClick()
                            h.Form.Menu_CommPort_Comm3.PerformClick()
                            ' Exactly one Comm item may be checked, and it must be the chosen Comm
                            ' 3.
                            Dim Checked = {h.Form.Menu_CommPort_Comm1, h.Form.Menu_CommPort_Comm2, h.Form.Menu_CommPort_Comm3, h.Form.Menu_CommPort_Comm4,
                                           h.Form.Menu_CommPort_Comm5, h.Form.Menu_CommPort_Comm6, h.Form.Menu_CommPort_Comm7, h.Form.Menu_CommPort_Comm8}.Where(Function(m) m.Checked)
                            Assert.Equal(New MenuItem() {h.Form.Menu_CommPort_Comm3}, Checked.ToArray)
                            ' The change closed the port; Connect must stay there to open the new one.
                            Assert.True(h.Form.Menu_LGC_Connect.Enabled)
                            h.Connect()
                            Assert.Equal("Connected and synchronized with Landing Gear Controller at Comm 3.", h.Shown(Of MessageForm).lblMessage.Text)
                            Assert.Equal(New String() {"s", "="}, Lgc3.Received.ToArray)
                            ' Saving writes the chosen port into the settings file, where it
                            ' appears as a value of 3.
                            h.Form.Menu_File_Save.PerformClick()
                            Assert.Contains("<Value>3</Value>", File.ReadAllText(Harness.ConfigFile))
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CheckForPortsReportsThePortsThatOpen()
        Using Lgc1 As New StandIn(1), Lgc2 As New StandIn(2)
            Harness.Run(Sub(h)
                            h.Start()
                            h.Form.Menu_CommPort_CheckForPorts.PerformClick()
                            Dim Report As CommReport = h.Shown(Of CommReport)()
                            ' Ports 1 and 2 are reported as open, and at first only the first
                            ' entry is marked in use.
                            Assert.Equal(New Integer() {0, 1}, Report.clbPortList.CheckedIndices.Cast(Of Integer).ToArray)
                            Assert.Equal(New Integer() {0}, Report.clbInUse.CheckedIndices.Cast(Of Integer).ToArray)
                            ' Selecting another entry moves the in-use mark to that entry alone
                            ' and checks the matching Comm menu item, which the next connect then
                            ' uses.
                            Report.clbInUse.SelectedIndex = 1
                            Assert.Equal(New Integer() {1}, Report.clbInUse.CheckedIndices.Cast(Of Integer).ToArray)
                            Assert.True(h.Form.Menu_CommPort_Comm2.Checked)
                            h.Connect()
                            Assert.Equal("Connected and synchronized with Landing Gear Controller at Comm 2.", h.Shown(Of MessageForm).lblMessage.Text)
                        End Sub)
        End Using
    End Sub

End Class
