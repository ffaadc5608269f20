' Wires the controller form's controls to the actions they trigger. Enter or a double-click in any
' value box hands off to that box's matching Send routine, so what goes out is whatever text the
' box holds at that moment. Toolbar buttons dispatch by their Tag string to the menu and button
' handlers, passing Nothing for sender and arguments. Servo name boxes move between three stored
' locations by their line count. A one-shot timer sets the landing lamps from the gear cycle
' state. The gear initial-position radio button and the input-reporting check box send short
' commands and then start LGCCommandAckTimer.
Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decides both landing lamps together from LGC.GearCycleStatus at the moment the tick fires.
    ''' The lamps come on only in the down cycle. The up cycle and every other cycle state turn both
    ''' lamps off, so port and starboard always end up in the same state.
    ''' </summary>
    Private Sub tmrLandingLights_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLandingLights.Tick
        ' Stopping first makes each Start of tmrLandingLights give exactly one tick. Without it
        ' the lamps would be rewritten on every interval until something else stopped the timer.
        tmrLandingLights.Stop()

        ' Example: a tick arriving while GearCycleStatus is GearIsInDownCycle lights both lamps. A
        ' tick with any other value falls through to one of the off branches below.
        If (LGC.GearCycleStatus = CALNERIAController.CycleState.GearIsInDownCycle) Then
            PortLandingLight.OnState = Headlight.LampState.LampOn
            StbdLandingLight.OnState = Headlight.LampState.LampOn
        ElseIf (LGC.GearCycleStatus = CALNERIAController.CycleState.GearIsInUpCycle) Then
            PortLandingLight.OnState = Headlight.LampState.LampOff
            StbdLandingLight.OnState = Headlight.LampState.LampOff
        Else
            PortLandingLight.OnState = Headlight.LampState.LampOff
            StbdLandingLight.OnState = Headlight.LampState.LampOff
        End If

    End Sub

    ''' <summary>
    ''' Only Enter, ControlChars.Cr, sends this field to the controller. Every other key goes on to
    ''' the text box, since e.Handled is never set. All position, speed and delay boxes follow this
    ''' pattern, and a double-click on the same box sends the same value.
    ''' </summary>
    Private Sub txtDoor1OpenPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor1OpenPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor1OpenPosition()
        End If
    End Sub
    Private Sub txtDoor1ClosedPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor1ClosedPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor1ClosedPosition()
        End If
    End Sub
    Private Sub txtDoor2OpenPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor2OpenPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor2OpenPosition()
        End If
    End Sub
    Private Sub txtDoor2ClosedPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor2ClosedPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor2ClosedPosition()
        End If
    End Sub
    Private Sub txtDoor3OpenPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor3OpenPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor3OpenPosition()
        End If
    End Sub
    Private Sub txtDoor3ClosedPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor3ClosedPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor3ClosedPosition()
        End If
    End Sub
    Private Sub txtDoor4OpenPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor4OpenPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor4OpenPosition()
        End If
    End Sub
    Private Sub txtDoor4ClosedPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor4ClosedPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor4ClosedPosition()
        End If
    End Sub
    Private Sub txtDoor5OpenPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor5OpenPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor5OpenPosition()
        End If
    End Sub
    Private Sub txtDoor5ClosedPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor5ClosedPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor5ClosedPosition()
        End If
    End Sub
    Private Sub txtDoor6OpenPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor6OpenPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor6OpenPosition()
        End If
    End Sub
    Private Sub txtDoor6ClosedPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor6ClosedPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor6ClosedPosition()
        End If
    End Sub

    ''' <summary>
    ''' The wheel position boxes follow the same Enter-only rule, each sending through its own wheel
    ''' routine rather than a door routine.
    ''' </summary>
    Private Sub txtWheelsDownPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWheelsDownPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendWheelsDownPosition()
        End If
    End Sub
    Private Sub txtWheelsUpPosition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWheelsUpPosition.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendWheelsUpPosition()
        End If
    End Sub

    ''' <summary>
    ''' Speed boxes for doors 1 to 6 and the wheels each map one-to-one to their own Send routine.
    ''' Pointing a handler at the wrong routine would send one channel's value for another.
    ''' </summary>
    Private Sub txtDoor1Speed_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor1Speed.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor1Speed()
        End If
    End Sub
    Private Sub txtDoor2Speed_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor2Speed.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor2Speed()
        End If
    End Sub
    Private Sub txtDoor3Speed_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor3Speed.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor3Speed()
        End If
    End Sub
    Private Sub txtDoor4Speed_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor4Speed.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor4Speed()
        End If
    End Sub
    Private Sub txtDoor5Speed_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor5Speed.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor5Speed()
        End If
    End Sub
    Private Sub txtDoor6Speed_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor6Speed.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor6Speed()
        End If
    End Sub
    Private Sub txtWheelsSpeed_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWheelsSpeed.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendWheelsSpeed()
        End If
    End Sub
    ''' <summary>
    ''' Delay boxes use the same Enter rule, one handler per door plus one for the wheels.
    ''' </summary>
    Private Sub txtDoor1Delay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor1Delay.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor1Delay()
        End If
    End Sub

    Private Sub txtDoor2Delay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor2Delay.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor2Delay()
        End If
    End Sub

    Private Sub txtDoor3Delay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor3Delay.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor3Delay()
        End If
    End Sub

    Private Sub txtDoor4Delay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor4Delay.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor4Delay()
        End If
    End Sub

    Private Sub txtDoor5Delay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor5Delay.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor5Delay()
        End If
    End Sub

    Private Sub txtDoor6Delay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoor6Delay.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendDoor6Delay()
        End If
    End Sub

    Private Sub txtWheelsDelay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWheelsDelay.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendWheelsDelay()
        End If
    End Sub
    ''' <summary>
    ''' The set point box is outside the position, speed and delay groups but uses the same rule:
    ''' Enter sends through SendSetPoint, and a double-click below does the same.
    ''' </summary>
    Private Sub txtSetPoint_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSetPoint.KeyPress
        If e.KeyChar = ControlChars.Cr Then 'The Done/Enter key was pressed
            SendSetPoint()
        End If
    End Sub


    ''' <summary>
    ''' Picks the box location from the number of entries in Lines, so taller names sit at a
    ''' different stored position. Example: text "Left" followed by a line break and "Main" gives 2
    ''' lines, so the box moves to mServoName2LineLocation. Empty text gives 0 lines, which takes
    ''' the first branch and uses the one-line location.
    ''' </summary>
    Private Sub txtServo1Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServo1Name.TextChanged
        If txtServo1Name.Lines.GetLength(0) <= 1 Then
            txtServo1Name.Location = mServoName1LineLocation
        ElseIf txtServo1Name.Lines.GetLength(0) = 2 Then
            txtServo1Name.Location = mServoName2LineLocation
        ElseIf txtServo1Name.Lines.GetLength(0) = 3 Then
            txtServo1Name.Location = mServoName3LineLocation
        ElseIf txtServo1Name.Lines.GetLength(0) > 3 Then
            ' Over three lines the box is neither moved nor trimmed, so it keeps the three-line
            ' location it had. The warning comes back on every further edit while the text stays
            ' over the limit.
            MsgBox("Servo Channel names can be a maximum of 3 lines", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "CALNERIA Manager")
        End If
    End Sub

    ''' <summary>
    ''' Same line-count placement as servo 1, applied to the servo 2 name box, sharing the same
    ''' three stored locations.
    ''' </summary>
    Private Sub txtServo2Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServo2Name.TextChanged
        If txtServo2Name.Lines.GetLength(0) <= 1 Then
            txtServo2Name.Location = mServoName1LineLocation
        ElseIf txtServo2Name.Lines.GetLength(0) = 2 Then
            txtServo2Name.Location = mServoName2LineLocation
        ElseIf txtServo2Name.Lines.GetLength(0) = 3 Then
            txtServo2Name.Location = mServoName3LineLocation
        ElseIf txtServo2Name.Lines.GetLength(0) > 3 Then
            MsgBox("Servo Channel names can be a maximum of 3 lines", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "CALNERIA Manager")
        End If
    End Sub

    ''' <summary>
    ''' Same line-count placement and warning as servo 1, for the servo 3 name box.
    ''' </summary>
    Private Sub txtServo3Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServo3Name.TextChanged
        If txtServo3Name.Lines.GetLength(0) <= 1 Then
            txtServo3Name.Location = mServoName1LineLocation
        ElseIf txtServo3Name.Lines.GetLength(0) = 2 Then
            txtServo3Name.Location = mServoName2LineLocation
        ElseIf txtServo3Name.Lines.GetLength(0) = 3 Then
            txtServo3Name.Location = mServoName3LineLocation
        ElseIf txtServo3Name.Lines.GetLength(0) > 3 Then
            MsgBox("Servo Channel names can be a maximum of 3 lines", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "CALNERIA Manager")
        End If
    End Sub

    ''' <summary>
    ''' Same line-count placement and warning as servo 1, for the servo 4 name box.
    ''' </summary>
    Private Sub txtServo4Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServo4Name.TextChanged
        If txtServo4Name.Lines.GetLength(0) <= 1 Then
            txtServo4Name.Location = mServoName1LineLocation
        ElseIf txtServo4Name.Lines.GetLength(0) = 2 Then
            txtServo4Name.Location = mServoName2LineLocation
        ElseIf txtServo4Name.Lines.GetLength(0) = 3 Then
            txtServo4Name.Location = mServoName3LineLocation
        ElseIf txtServo4Name.Lines.GetLength(0) > 3 Then
            MsgBox("Servo Channel names can be a maximum of 3 lines", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "CALNERIA Manager")
        End If
    End Sub

    ''' <summary>
    ''' Same line-count placement and warning as servo 1, for the servo 5 name box.
    ''' </summary>
    Private Sub txtServo5Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServo5Name.TextChanged
        If txtServo5Name.Lines.GetLength(0) <= 1 Then
            txtServo5Name.Location = mServoName1LineLocation
        ElseIf txtServo5Name.Lines.GetLength(0) = 2 Then
            txtServo5Name.Location = mServoName2LineLocation
        ElseIf txtServo5Name.Lines.GetLength(0) = 3 Then
            txtServo5Name.Location = mServoName3LineLocation
        ElseIf txtServo5Name.Lines.GetLength(0) > 3 Then
            MsgBox("Servo Channel names can be a maximum of 3 lines", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "CALNERIA Manager")
        End If
    End Sub

    ''' <summary>
    ''' Same line-count placement and warning as servo 1, for the servo 6 name box.
    ''' </summary>
    Private Sub txtServo6Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServo6Name.TextChanged
        If txtServo6Name.Lines.GetLength(0) <= 1 Then
            txtServo6Name.Location = mServoName1LineLocation
        ElseIf txtServo6Name.Lines.GetLength(0) = 2 Then
            txtServo6Name.Location = mServoName2LineLocation
        ElseIf txtServo6Name.Lines.GetLength(0) = 3 Then
            txtServo6Name.Location = mServoName3LineLocation
        ElseIf txtServo6Name.Lines.GetLength(0) > 3 Then
            MsgBox("Servo Channel names can be a maximum of 3 lines", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "CALNERIA Manager")
        End If
    End Sub

    ''' <summary>
    ''' Same line-count placement and warning as servo 1, for the servo 7 name box.
    ''' </summary>
    Private Sub txtServo7Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServo7Name.TextChanged
        If txtServo7Name.Lines.GetLength(0) <= 1 Then
            txtServo7Name.Location = mServoName1LineLocation
        ElseIf txtServo7Name.Lines.GetLength(0) = 2 Then
            txtServo7Name.Location = mServoName2LineLocation
        ElseIf txtServo7Name.Lines.GetLength(0) = 3 Then
            txtServo7Name.Location = mServoName3LineLocation
        ElseIf txtServo7Name.Lines.GetLength(0) > 3 Then
            MsgBox("Servo Channel names can be a maximum of 3 lines", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "CALNERIA Manager")
        End If
    End Sub

    ''' <summary>
    ''' Routes each toolbar click through its button's Tag text, so the Tag strings set on the
    ''' buttons must match these Case labels exactly, including letter case. A tag that matches no
    ''' label does nothing. Each button needs a Tag, because ToString is called on it directly.
    ''' </summary>
    Private Sub tbMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMain.ButtonClick

        Select Case e.Button.Tag.ToString
            Case "New"
                ' Every target here is called with Nothing for sender and arguments, so none of
                ' these handlers may read either parameter without a null check.
                Menu_File_New_Click(Nothing, Nothing)
            Case "Open"
                Menu_File_Open_Click(Nothing, Nothing)
            Case "Save"
                Menu_File_Save_Click(Nothing, Nothing)
            Case "Connect"
                Menu_LGC_Connect_Click(Nothing, Nothing)
            ' The tag names and handler names differ here: "Upload" runs the Read menu handler and
            ' "Download" runs the Send menu handler. Check this table before renaming either side.
            Case "Upload"
                Menu_LGC_Read_Click(Nothing, Nothing)
            Case "Download"
                Menu_LGC_Send_Click(Nothing, Nothing)
            Case "Restart"
                Menu_LGC_Restart_Click(Nothing, Nothing)
            Case "Disconnect"
                Menu_LGC_Disconnect_Click(Nothing, Nothing)
            ' The Up and Down toolbar buttons reuse the on-form gear button handlers, so both
            ' paths share one code path for moving the gear.
            Case "Up"
                btnGearUp_Click(Nothing, Nothing)
            Case "Down"
                btnGearDown_Click(Nothing, Nothing)
            ' The "EndOps" tag runs btnSettings_Click, not a menu handler.
            Case "EndOps"
                btnSettings_Click(Nothing, Nothing)
            Case "Help"
                Menu_Help_CALNERIA_Manager_Help_Click(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Each double-click handler calls the same Send routine as the Enter handler for the same box.
    ''' Either gesture therefore sends the box's current text without any extra confirmation.
    ''' </summary>
    Private Sub txtDoor1OpenPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor1OpenPosition.DoubleClick
        SendDoor1OpenPosition()
    End Sub
    Private Sub txtDoor2OpenPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor2OpenPosition.DoubleClick
        SendDoor2OpenPosition()
    End Sub
    Private Sub txtDoor3OpenPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor3OpenPosition.DoubleClick
        SendDoor3OpenPosition()
    End Sub
    Private Sub txtDoor4OpenPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor4OpenPosition.DoubleClick
        SendDoor4OpenPosition()
    End Sub
    Private Sub txtDoor5OpenPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor5OpenPosition.DoubleClick
        SendDoor5OpenPosition()
    End Sub
    Private Sub txtDoor6OpenPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor6OpenPosition.DoubleClick
        SendDoor6OpenPosition()
    End Sub
    Private Sub txtWheelsDownPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWheelsDownPosition.DoubleClick
        SendWheelsDownPosition()
    End Sub
    Private Sub txtDoor1ClosedPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor1ClosedPosition.DoubleClick
        SendDoor1ClosedPosition()
    End Sub
    Private Sub txtDoor2ClosedPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor2ClosedPosition.DoubleClick
        SendDoor2ClosedPosition()
    End Sub
    Private Sub txtDoor3ClosedPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor3ClosedPosition.DoubleClick
        SendDoor3ClosedPosition()
    End Sub
    Private Sub txtDoor4ClosedPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor4ClosedPosition.DoubleClick
        SendDoor4ClosedPosition()
    End Sub
    Private Sub txtDoor5ClosedPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor5ClosedPosition.DoubleClick
        SendDoor5ClosedPosition()
    End Sub
    Private Sub txtDoor6ClosedPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor6ClosedPosition.DoubleClick
        SendDoor6ClosedPosition()
    End Sub
    Private Sub txtWheelsUpPosition_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWheelsUpPosition.DoubleClick
        SendWheelsUpPosition()
    End Sub

    Private Sub txtDoor1Speed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor1Speed.DoubleClick
        SendDoor1Speed()
    End Sub
    Private Sub txtDoor2Speed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor2Speed.DoubleClick
        SendDoor2Speed()
    End Sub
    Private Sub txtDoor3Speed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor3Speed.DoubleClick
        SendDoor3Speed()
    End Sub
    Private Sub txtDoor4Speed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor4Speed.DoubleClick
        SendDoor4Speed()
    End Sub
    Private Sub txtDoor5Speed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor5Speed.DoubleClick
        SendDoor5Speed()
    End Sub
    Private Sub txtDoor6Speed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor6Speed.DoubleClick
        SendDoor6Speed()
    End Sub
    Private Sub txtWheelsSpeed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWheelsSpeed.DoubleClick
        SendWheelsSpeed()
    End Sub

    Private Sub txtDoor1Delay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor1Delay.DoubleClick
        SendDoor1Delay()
    End Sub


    Private Sub txtDoor2Delay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor2Delay.DoubleClick
        SendDoor2Delay()
    End Sub

    Private Sub txtDoor3Delay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor3Delay.DoubleClick
        SendDoor3Delay()
    End Sub

    Private Sub txtDoor4Delay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor4Delay.DoubleClick
        SendDoor4Delay()
    End Sub

    Private Sub txtDoor5Delay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor5Delay.DoubleClick
        SendDoor5Delay()
    End Sub

    Private Sub txtDoor6Delay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoor6Delay.DoubleClick
        SendDoor6Delay()
    End Sub

    Private Sub txtWheelsDelay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWheelsDelay.DoubleClick
        SendWheelsDelay()
    End Sub

    ''' <summary>
    ''' The set point box sends on double-click through the same SendSetPoint used by its Enter
    ''' handler.
    ''' </summary>
    Private Sub txtSetPoint_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSetPoint.DoubleClick
        SendSetPoint()
    End Sub

    ''' <summary>
    ''' Runs only for rbGearUpIP. It takes the value from rbGearDownIP's Checked state, not from the
    ''' button that raised the event. mInitializing suppresses the send, so setting the buttons
    ''' while the form fills in does not transmit anything. Otherwise the command is "i" followed by
    ''' PositionTo2Chars(1) when rbGearDownIP is checked, or PositionTo2Chars(0) when it is not.
    ''' </summary>
    Private Sub rbGearUpIP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGearUpIP.CheckedChanged
        Dim sMsg As String

        If Not mInitializing Then
            If rbGearDownIP.Checked = True Then
                sMsg = PositionTo2Chars(1)
                Send("i" & sMsg)
                ' InitialDown is stored as the text "True" or "False", not as a Boolean. Code
                ' reading LGC.Config.InitialDown has to compare against these exact strings.
                LGC.Config.InitialDown = "True"
            Else
                sMsg = PositionTo2Chars(0)
                Send("i" & sMsg)
                LGC.Config.InitialDown = "False"
            End If
            ' The acknowledgement timer starts only after the command has been passed to Send,
            ' matching the order used in the input-reporting handler below.
            LGCCommandAckTimer.Start()
        End If

    End Sub

    ''' <summary>
    ''' Each change of the box sends a one-character command: "k" when checked, "l" when cleared.
    ''' LGC.InputReportingIsEnabled is set to match. There is no mInitializing check here, so
    ''' setting Checked from code also sends.
    ''' </summary>
    Private Sub cbEnableInputReporting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEnableInputReporting.CheckedChanged
        If cbEnableInputReporting.Checked Then
            Send("k")
            LGC.InputReportingIsEnabled = True
        Else
            Send("l")
            LGC.InputReportingIsEnabled = False
            ' Clearing the box disables btnUpdate and shows "na" in txtRvcr. Checking it again
            ' does not re-enable btnUpdate in this handler.
            btnUpdate.Enabled = False
            txtRvcr.Text = "na"
        End If
        ' Started in both branches, so every toggle starts the acknowledgement timer once.
        LGCCommandAckTimer.Start()

    End Sub

    ''' <summary>
    ''' Sets Updating to True and then runs the same read used by the Read menu item and the
    ''' "Upload" toolbar button. The flag is not cleared in this handler.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Updating = True
        Menu_LGC_Read_Click(Nothing, Nothing)
    End Sub
End Class
