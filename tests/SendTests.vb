''' <summary>
''' Every way the main window sends a setting or a command, against the controller stand-in.
''' </summary>
Public Class SendTests

    Private Shared Function Took(ByVal h As Harness, ByVal Lgc As StandIn, ByVal Command As String) As Boolean
        Return h.WaitFor(Function() Lgc.Received.Contains(Command))
    End Function

    <Fact>
    Public Sub PositionIsSentInCountsAndAcknowledged()
        Harness.RunConnected(Sub(h, Lgc)
                      h.Enter(h.Form.txtDoor1OpenPosition, "75")
                      ' Positions are expected as 1000 plus ten times the entry, so 75 gives 1000
                      ' + 750 = 1750 after the "A" command letter.
                      Assert.True(Took(h, Lgc, "A 1750"))
                      Assert.Equal(Color.White, h.Form.txtDoor1OpenPosition.BackColor)
                      ' The box stays disabled until the controller acknowledges the command, and
                      ' the next wait sees it enabled again.
                      Assert.False(h.Form.txtDoor1OpenPosition.Enabled)
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1OpenPosition.Enabled))

                      ' Setting Text directly, rather than entering it, only marks the box yellow
                      ' as pending; nothing is sent until the double-click.
                      h.Form.txtWheelsUpPosition.Text = "-12.34"
                      Assert.Equal(Color.Yellow, h.Form.txtWheelsUpPosition.BackColor)
                      h.DoubleClick(h.Form.txtWheelsUpPosition)
                      ' The entry is cut to one decimal before encoding: -12.34 becomes -12.3, and
                      ' 1000 + (-123) = 877.
                      Assert.True(Took(h, Lgc, "N 877"))
                      Assert.Equal("-12.3", h.Form.txtWheelsUpPosition.Text)
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1OpenPosition.Enabled))
                  End Sub)
    End Sub

    <Fact>
    Public Sub SpeedDelayAndSwitchingPointAreSent()
        Harness.RunConnected(Sub(h, Lgc)
                      h.Enter(h.Form.txtDoor3Speed, "150")
                      ' Speeds are sent as entered, without the position scaling.
                      Assert.True(Took(h, Lgc, "Q 150"))
                      Assert.True(h.WaitFor(Function() h.Form.txtWheelsDelay.Enabled))
                      h.Enter(h.Form.txtWheelsDelay, "2.5")
                      ' Delays are sent in tenths, so 2.5 becomes 25.
                      Assert.True(Took(h, Lgc, "e 25"))
                      Assert.True(h.WaitFor(Function() h.Form.txtSetPoint.Enabled))
                      h.Form.txtSetPoint.Text = "60"
                      h.DoubleClick(h.Form.txtSetPoint)
                      ' The switching point uses the position encoding: 1000 + 60 × 10 = 1600.
                      Assert.True(Took(h, Lgc, "f 1600"))
                      Assert.Equal(Color.White, h.Form.txtSetPoint.BackColor)
                      Assert.True(h.WaitFor(Function() h.Form.txtSetPoint.Enabled))
                  End Sub)
    End Sub

    <Fact>
    Public Sub EntriesAreClampedToTheirLimits()
        Harness.RunConnected(Sub(h, Lgc)
                      h.Enter(h.Form.txtDoor2ClosedPosition, "150")
                      ' 150 is above the limit for this box, so it is clamped to 140, which is
                      ' sent as 1000 + 1400 = 2400 and written back into the box.
                      Assert.True(Took(h, Lgc, "D 2400"))
                      Assert.Equal("140", h.Form.txtDoor2ClosedPosition.Text)
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1Speed.Enabled))
                      h.Enter(h.Form.txtDoor1Speed, "999")
                      ' Speed 999 is clamped to the upper limit of 200.
                      Assert.True(Took(h, Lgc, "O 200"))
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1Speed.Enabled))
                      h.Enter(h.Form.txtWheelsSpeed, "0")
                      ' Speed 0 is raised to the lower limit of 1.
                      Assert.True(Took(h, Lgc, "U 1"))
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1Delay.Enabled))
                      h.Enter(h.Form.txtDoor1Delay, "25")
                      Assert.True(Took(h, Lgc, "V 200"))
                      ' A delay of 25 is clamped to 20.0 and sent in tenths as 200.
                      Assert.Equal("20.0", h.Form.txtDoor1Delay.Text)
                      Assert.True(h.WaitFor(Function() h.Form.txtSetPoint.Enabled))
                      h.Enter(h.Form.txtSetPoint, "5")
                      Assert.True(Took(h, Lgc, "f 1100"))
                      ' A switching point of 5 is raised to 10, so 1000 + 100 = 1100 is sent.
                      Assert.Equal("10", h.Form.txtSetPoint.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub BadEntriesAreRefusedAndNothingIsSent()
        Harness.RunConnected(Sub(h, Lgc)
                      h.Enter(h.Form.txtDoor1OpenPosition, "abc")
                      h.Enter(h.Form.txtDoor1Speed, "")
                      h.Enter(h.Form.txtDoor2Speed, "1000")
                      h.Enter(h.Form.txtDoor1Delay, "")
                      h.Enter(h.Form.txtWheelsDelay, "12.55")
                      ' Gives the form time to send anything it might have queued, so the check on
                      ' received commands below is meaningful.
                      h.Pump(300)
                      ' Only the first line of each message, up to the first carriage return, is
                      ' compared; the texts show blank, non-numeric, more-than-three-digit and
                      ' more-than-one-decimal entries each being refused.
                      Assert.Equal(New String() {
                          "Entry Error: Can't convert the input to a number",
                          "Entry Error: Can't convert a blank entry to a number",
                          "Entry Error: Entry format is limited to three digits",
                          "Entry Error: Can't convert a blank entry to a number",
                          "Entry Error: Entry format is limited to XX.X"}, h.Messages.Select(Function(m) m.Split(ControlChars.Cr)(0)).ToArray)
                      Assert.Equal(New String() {"s", "="}, Lgc.Received.ToArray)
                      ' A refused entry does not disable its box the way a sent one does.
                      Assert.True(h.Form.txtDoor1Speed.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ModeAndWheelsSwitchAreSentFromTheirBoxes()
        Harness.RunConnected(Sub(h, Lgc)
                      ' In the default mode the second door delay box is unused and disabled.
                      Assert.False(h.Form.txtDoor2Delay.Enabled)
                      h.Form.cbOperatingMode.SelectedIndex = 5
                      ' The mode is sent as the list index plus one, so index 5 gives "g 6".
                      Assert.True(Took(h, Lgc, "g 6"))
                      ' Choosing this mode relabels the delay box and enables it once the command
                      ' is acknowledged.
                      Assert.Equal("Servo 2", h.Form.lblDoor2Delay.Text)
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor2Delay.Enabled))
                      h.Form.cbWheelsSwitch.SelectedIndex = 1
                      Assert.True(Took(h, Lgc, "h 1"))
                      ' Keeps the form running after the last command so that its acknowledgement
                      ' is handled before the test ends.
                      h.Pump(2500)
                  End Sub)
    End Sub

    <Fact>
    Public Sub StartingPositionIsSent()
        Harness.RunConnected(Sub(h, Lgc)
                      h.Form.rbGearUpIP.Checked = True
                      ' Gear-up as the starting position is sent as 0 and gear-down as 1.
                      Assert.True(Took(h, Lgc, "i 0"))
                      h.Pump(2500)
                      h.Form.rbGearDownIP.Checked = True
                      Assert.True(Took(h, Lgc, "i 1"))
                      h.Pump(2500)
                  End Sub)
    End Sub

    <Fact>
    Public Sub InputReportingIsSwitchedAndUpdated()
        Using Lgc As New StandIn(1, 1250)
            Harness.Run(Sub(h)
                            h.Start()
                            h.Connect()
                            ' With input reporting off the display shows "na" and the update
                            ' button stays disabled.
                            Assert.Equal("na", h.Form.txtRvcr.Text)
                            h.Form.cbEnableInputReporting.Checked = True
                            Assert.True(h.WaitFor(Function() h.Form.btnUpdate.Enabled))
                            h.Form.btnUpdate.PerformClick()
                            Assert.True(h.WaitFor(Function() h.Form.txtRvcr.Text = "25.0"))
                            h.Form.cbEnableInputReporting.Checked = False
                            ' Turning reporting off resets the display to "na" at once, without
                            ' waiting for the controller.
                            Assert.Equal("na", h.Form.txtRvcr.Text)
                            Assert.False(h.Form.btnUpdate.Enabled)
                            Assert.True(h.WaitFor(Function() Lgc.Received.Count >= 5))
                            ' The expected order is the handshake, then "k" when reporting is
                            ' switched on, "=" from the update button and "l" when it is switched
                            ' off.
                            Assert.Equal(New String() {"s", "=", "k", "=", "l"}, Lgc.Received.ToArray)
                            h.Pump(2500)
                            Assert.True(h.Form.Connected)
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadSendsEverySettingAndRestoresTheSpeeds()
        Harness.RunConnected(Sub(h, Lgc)
                      ' Shortens the pause between download steps so the whole sequence finishes
                      ' within the wait below.
                      h.Form.DownloadTimer.Interval = 100
                      h.Form.txtDoor1OpenPosition.Text = "60"
                      h.Form.txtDoor4Speed.Text = "42"
                      h.Answers.Enqueue("No")
                      h.Form.Menu_LGC_Send.PerformClick()
                      Assert.True(h.Said("Servo Motion Warning"))
                      ' Answering No to the motion warning sends nothing beyond the two handshake
                      ' commands.
                      Assert.Equal(2, Lgc.Received.Count)

                      h.Answers.Enqueue("Yes")
                      h.Form.Menu_LGC_Send.PerformClick()
                      ' The download is finished once its message window has closed and the boxes
                      ' are enabled again; it is given up to 15000.
                      Assert.True(h.WaitFor(Function() h.Shown(Of MessageForm)() Is Nothing AndAlso h.Form.txtDoor1Speed.Enabled, 15000))
                      ' Skips the handshake and drops every "l" so that the order of the setting
                      ' commands can be compared.
                      Dim Sent = Lgc.Received.Skip(2).Where(Function(c) c <> "l").ToList
                      ' The download first sends mode 7 twice and every speed at 200, then the
                      ' positions: 50 gives "B 1500", and the edited 60 gives "A 1600".
                      Assert.Equal(New String() {"g 7", "g 7", "O 200", "P 200", "Q 200", "R 200", "S 200", "T 200", "U 200", "B 1500", "A 1600"}, Sent.Take(11).ToArray)
                      ' It ends by restoring each speed from its box, including the edited 42 in
                      ' the fourth, and then sends mode 1 twice.
                      Assert.Equal(New String() {"O 10", "P 10", "Q 10", "R 42", "S 10", "T 10", "U 10", "g 1", "g 1"}, Sent.Skip(Sent.Count - 9).ToArray)
                      Assert.Contains("V 1", Sent)
                      Assert.Contains("f 1500", Sent)
                      Assert.Contains("h 0", Sent)
                      ' Restoring the speeds leaves the edited box text unchanged.
                      Assert.Equal("42", h.Form.txtDoor4Speed.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub CancelStopsTheDownload()
        Harness.RunConnected(Sub(h, Lgc)
                      h.Answers.Enqueue("Yes")
                      h.Form.Menu_LGC_Send.PerformClick()
                      ' The connection message's timer runs out during the download and leaves its window.
                      Assert.True(h.WaitFor(Function() Not h.Form.MessageTimer.Enabled))
                      ' Pressing OK on the message shown during the download is what cancels it.
                      h.Shown(Of MessageForm).btnOK.PerformClick()
                      Assert.True(h.WaitFor(Function() h.Shown(Of MessageForm)() Is Nothing AndAlso h.Form.txtDoor1Speed.Enabled))
                      Dim Count As Integer = Lgc.Received.Count
                      h.Pump(2500)
                      Assert.Equal(Count, Lgc.Received.Count)
                      ' The default first door position, 1000 + 500 = 1500, is never reached, so
                      ' the download stopped before sending the positions.
                      Assert.DoesNotContain("A 1500", Lgc.Received)
                  End Sub)
    End Sub

    <Fact>
    Public Sub GearCycleButtonsSetColoursBoxesAndLights()
        Harness.RunConnected(Sub(h, Lgc)
                      ' The panel holds the two landing lights; the order of its controls decides
                      ' which is port and which is starboard here.
                      Dim Lights = h.Form.pnlManual.Controls.OfType(Of Headlight).ToList
                      h.Form.btnGearUp.PerformClick()
                      Assert.True(Took(h, Lgc, "a"))
                      ' Gear-up turns its button red, enables only the closed-position boxes and
                      ' disables the landing light buttons.
                      Assert.Equal(Color.Red, h.Form.btnGearUp.BackColor)
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1ClosedPosition.Enabled))
                      Assert.False(h.Form.txtDoor1OpenPosition.Enabled)
                      Assert.False(h.Form.btnPortLL.Enabled)

                      h.Form.btnGearDown.PerformClick()
                      Assert.True(Took(h, Lgc, "b"))
                      Assert.Equal(Color.Green, h.Form.btnGearDown.BackColor)
                      ' Gear-down turns its button green and must switch every landing light on
                      ' within 3000.
                      Assert.True(h.WaitFor(Function() Lights.All(Function(l) l.OnState = Headlight.LampState.LampOn), 3000))
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1OpenPosition.Enabled))
                      Assert.False(h.Form.txtDoor1ClosedPosition.Enabled)

                      h.Form.btnSettings.PerformClick()
                      Assert.True(Took(h, Lgc, "c"))
                      ' The settings command enables both the open and the closed position boxes
                      ' and the landing light buttons again.
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1ClosedPosition.Enabled AndAlso h.Form.txtDoor1OpenPosition.Enabled))
                      Assert.True(h.Form.btnPortLL.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub LandingLightButtonsToggleTheirLamps()
        Harness.RunConnected(Sub(h, Lgc)
                      Dim Lights = h.Form.pnlManual.Controls.OfType(Of Headlight).ToList
                      h.Form.btnPortLL.PerformClick()
                      ' Each button toggles its own lamp locally at once, before any
                      ' acknowledgement.
                      Assert.Equal(Headlight.LampState.LampOn, Lights(0).OnState)
                      h.Form.btnStbdLL.PerformClick()
                      Assert.Equal(Headlight.LampState.LampOn, Lights(1).OnState)
                      h.Form.btnPortLL.PerformClick()
                      Assert.Equal(Headlight.LampState.LampOff, Lights(0).OnState)
                      h.Pump(2500)
                      Assert.True(h.WaitFor(Function() Lgc.Received.Count >= 5))
                      ' The commands are port on "o", starboard on "q" and port off "p", in click
                      ' order.
                      Assert.Equal(New String() {"s", "=", "o", "q", "p"}, Lgc.Received.ToArray)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ToolbarButtonsRunTheirMenuItems()
        Using Lgc As New StandIn
            Harness.Run(Sub(h)
                            h.Start()
                            ' ToolBarButton has no PerformClick, so the toolbar's protected
                            ' OnButtonClick is invoked through reflection with a click event for
                            ' the given button.
                            Dim Click = Sub(b As ToolBarButton) GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(h.Form.tbMain, New Object() {New ToolBarButtonClickEventArgs(b)})
                            Click(h.Form.tbConnect)
                            Assert.True(h.WaitFor(Function() h.Form.Connected AndAlso Lgc.Received.Contains("=")))
                            Click(h.Form.tbUp)
                            Click(h.Form.tbDown)
                            Click(h.Form.tbEndOps)
                            Click(h.Form.tbUpLoad)
                            h.Pump(500)
                            ' Each queued answer is taken by the next dialog the form shows, so
                            ' the answers must be queued in the order the buttons raise dialogs.
                            h.Answers.Enqueue("No")
                            Click(h.Form.tbDownLoad)
                            h.Answers.Enqueue("OK")
                            Click(h.Form.tbRestart)
                            h.Answers.Enqueue("Cancel")
                            Click(h.Form.tbDisconnect)
                            Assert.True(h.WaitFor(Function() Lgc.Received.Count >= 7))
                            ' Declining the download adds nothing, and the full command order
                            ' after the handshake is fixed by this list.
                            Assert.Equal(New String() {"s", "=", "a", "b", "c", "=", "n"}, Lgc.Received.ToArray)
                            Assert.False(h.Form.Connected)
                            Click(h.Form.tbSave)
                            ' Saving works while disconnected and writes the harness config file.
                            Assert.True(File.Exists(Harness.ConfigFile))
                            Click(h.Form.tbNew)
                            ' The new-project button opens its dialog, which the harness can find
                            ' as a shown form.
                            Assert.NotNull(h.Shown(Of frmNewProject))
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub NoAcknowledgementDisconnects()
        Dim Lgc As New StandIn
        Harness.Run(Sub(h)
                        h.Start()
                        h.Connect()
                        Lgc.Dispose()
                        ' This entry is sent to a controller that can no longer reply.
                        h.Enter(h.Form.txtDoor1OpenPosition, "70")
                        ' The missing acknowledgement must make the form disconnect by itself
                        ' within 5000.
                        Assert.True(h.WaitFor(Function() Not h.Form.Connected, 5000))
                        Assert.True(h.Said("No response from Landing Gear Controller"))
                        ' Disconnecting disables the setting boxes again and re-enables the
                        ' connect menu item.
                        Assert.False(h.Form.txtDoor1OpenPosition.Enabled)
                        Assert.True(h.Form.Menu_LGC_Connect.Enabled)
                    End Sub)
    End Sub

End Class
