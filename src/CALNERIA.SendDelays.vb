Option Explicit On 
Imports System

Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Sends "U" followed by the clamped whole-number speed as two characters, low byte first. The
    ''' blank and length checks run even while mInitializing is set.
    ''' </summary>
    Private Sub SendWheelsSpeed()
        If txtWheelsSpeed.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        ElseIf txtWheelsSpeed.Text.Length > 3 Then
            MsgBox("Entry format is limited to three digits", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        End If

        If mInitializing = False Then
            ' Clamps to the speed limits and drops decimals, for example "1.6" becomes "2". If
            ' SpeedLimits can't parse the text it returns Nothing, the box empties, and the parse
            ' below fails before anything is sent.
            txtWheelsSpeed.Text = SpeedLimits(txtWheelsSpeed.Text, mAppConfig.HighSpeedLimit, mAppConfig.LowSpeedLimit)
            ' Config takes the clamped text here, so it is already updated even if the parse below
            ' fails.
            LGC.Config.WheelsSpeed = txtWheelsSpeed.Text

            Dim wheelsSpeed As Short
            Try
                ' Int16.Parse rejects anything above 32767. The Catch below handles that and
                ' nothing is sent.
                wheelsSpeed = Int16.Parse(txtWheelsSpeed.Text)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
                Exit Sub
            End Try

            ' We should 
            ' A) save these settings to the LGC's (Config) data
            ' B) Send the controller the new values
            ' C) recalculate any parameter that depends on these values

            Dim strValue As String
            ' For example 150 gives Chr(150) then Chr(0).
            strValue = PositionTo2Chars(wheelsSpeed)
            Send("U" + strValue)
            DisableLgcControls()

            WheelsSpeedIsDirty = False
            LGC.Config.WheelsSpeed = txtWheelsSpeed.Text

            ' start the time out period
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Delays go out in tenths. The four-character limit counts the decimal point, so "12.5" passes
    ''' and "12.55" does not.
    ''' </summary>
    Private Sub SendDoor1Delay()
        If txtDoor1Delay.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        ElseIf txtDoor1Delay.Text.Length > 4 Then
            MsgBox("Entry format is limited to XX.X", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        End If

        If mInitializing = False Then
            ' save the string
            LGC.Config.Door1Delay = txtDoor1Delay.Text

            Dim door1delay As Decimal
            Try
                ' Config already holds the raw text. If this parse fails, that text stays in
                ' Config and nothing is sent.
                door1delay = Decimal.Parse(LGC.Config.Door1Delay)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
                Exit Sub
            End Try

            ' If LowDelayLimit is above HighDelayLimit, the low limit wins because it is applied
            ' second.
            door1delay = DelayLimits(door1delay, mAppConfig.HighDelayLimit, mAppConfig.LowDelayLimit)

            ' change the # displayed to what will go out
            Me.txtDoor1Delay.Text = door1delay.ToString
            ' Converts to tenths, for example 2.5 becomes 25.
            door1delay *= 10

            ' We should 
            ' A) save these settings to the LGC's (Config) data
            ' B) Send the controller the new values
            ' C) recalculate any parameter that depends on these values

            Dim intDoor1Delay As Short
            ' CType rounds halves to even, so 22.5 becomes 22. The value must fit Int16 (at most
            ' 3276.7 before scaling), and this line is outside the Try.
            intDoor1Delay = CType(door1delay, Int16)

            Dim strDoor1delay As String
            strDoor1delay = PositionTo2Chars(intDoor1Delay)
            ' The command letter comes first, then the low and high bytes. For example 2.0 gives
            ' 20, sent as "V", Chr(20), Chr(0).
            Send("V" + strDoor1delay)
            DisableLgcControls()

            Door1DelayIsDirty = False
            ' Config ends up with the clamped text shown in the box, not the raw entry saved
            ' above.
            LGC.Config.Door1Delay = txtDoor1Delay.Text

            ' start the time out period
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as SendDoor1Delay, with command letter "W".
    ''' </summary>
    Private Sub SendDoor2Delay()
        If txtDoor2Delay.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        ElseIf txtDoor2Delay.Text.Length > 4 Then
            MsgBox("Entry format is limited to XX.X", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        End If

        If mInitializing = False Then
            ' save the string
            LGC.Config.Door2Delay = txtDoor2Delay.Text

            Dim door2delay As Decimal
            Try
                door2delay = Decimal.Parse(LGC.Config.Door2Delay)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
                Exit Sub
            End Try

            door2delay = DelayLimits(door2delay, mAppConfig.HighDelayLimit, mAppConfig.LowDelayLimit)

            ' change the # displayed to what will go out
            Me.txtDoor2Delay.Text = door2delay.ToString
            door2delay *= 10

            ' We should 
            ' A) save these settings to the LGC's (Config) data
            ' B) Send the controller the new values
            ' C) recalculate any parameter that depends on these values

            Dim intDoor2delay As Int16
            intDoor2delay = CType(door2delay, Int16)

            Dim strDoor2delay As String
            strDoor2delay = PositionTo2Chars(intDoor2delay)
            Send("W" + strDoor2delay)
            DisableLgcControls()

            Door2DelayIsDirty = False
            LGC.Config.Door2Delay = txtDoor2Delay.Text

            ' start the time out period
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as SendDoor1Delay, with command letter "X".
    ''' </summary>
    Private Sub SendDoor3Delay()
        If txtDoor3Delay.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        ElseIf txtDoor3Delay.Text.Length > 4 Then
            MsgBox("Entry format is limited to XX.X", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        End If

        If mInitializing = False Then
            ' save the string
            LGC.Config.Door3Delay = txtDoor3Delay.Text

            Dim door3delay As Decimal
            Try
                door3delay = Decimal.Parse(LGC.Config.Door3Delay)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
                Exit Sub
            End Try

            door3delay = DelayLimits(door3delay, mAppConfig.HighDelayLimit, mAppConfig.LowDelayLimit)

            ' change the # displayed to what will go out
            Me.txtDoor3Delay.Text = door3delay.ToString
            door3delay *= 10

            ' We should 
            ' A) save these settings to the LGC's (Config) data
            ' B) Send the controller the new values
            ' C) recalculate any parameter that depends on these values

            Dim intDoor3Delay As Int16
            intDoor3Delay = CType(door3delay, Int16)

            Dim strDoor3delay As String
            strDoor3delay = PositionTo2Chars(intDoor3Delay)
            Send("X" + strDoor3delay)
            DisableLgcControls()

            Door3DelayIsDirty = False
            LGC.Config.Door3Delay = txtDoor3Delay.Text

            ' start the time out period
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as SendDoor1Delay, with command letter "Y".
    ''' </summary>
    Private Sub SendDoor4Delay()
        If txtDoor4Delay.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        ElseIf txtDoor4Delay.Text.Length > 4 Then
            MsgBox("Entry format is limited to XX.X", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        End If

        If mInitializing = False Then
            ' save the string
            LGC.Config.Door4Delay = txtDoor4Delay.Text

            Dim door4delay As Decimal
            Try
                door4delay = Decimal.Parse(LGC.Config.Door4Delay)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
                Exit Sub
            End Try

            door4delay = DelayLimits(door4delay, mAppConfig.HighDelayLimit, mAppConfig.LowDelayLimit)

            ' change the # displayed to what will go out
            Me.txtDoor4Delay.Text = door4delay.ToString
            door4delay *= 10

            ' We should 
            ' A) save these settings to the LGC's (Config) data
            ' B) Send the controller the new values
            ' C) recalculate any parameter that depends on these values

            Dim intDoor4Delay As Int16
            intDoor4Delay = CType(door4delay, Int16)

            Dim strDoor4delay As String
            strDoor4delay = PositionTo2Chars(intDoor4Delay)
            Send("Y" + strDoor4delay)
            DisableLgcControls()

            Door4DelayIsDirty = False
            LGC.Config.Door4Delay = txtDoor4Delay.Text

            ' start the time out period
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as SendDoor1Delay, with command letter "Z".
    ''' </summary>
    Private Sub SendDoor5Delay()
        If txtDoor5Delay.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        ElseIf txtDoor5Delay.Text.Length > 4 Then
            MsgBox("Entry format is limited to XX.X", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        End If

        If mInitializing = False Then
            ' save the string
            LGC.Config.Door5Delay = txtDoor5Delay.Text

            Dim door5delay As Decimal
            Try
                door5delay = Decimal.Parse(LGC.Config.Door5Delay)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
                Exit Sub
            End Try

            door5delay = DelayLimits(door5delay, mAppConfig.HighDelayLimit, mAppConfig.LowDelayLimit)

            ' change the # displayed to what will go out
            Me.txtDoor5Delay.Text = door5delay.ToString
            door5delay *= 10

            ' We should 
            ' A) save these settings to the LGC's (Config) data
            ' B) Send the controller the new values
            ' C) recalculate any parameter that depends on these values

            Dim intDoor5Delay As Int16
            intDoor5Delay = CType(door5delay, Int16)

            Dim strDoor5delay As String
            strDoor5delay = PositionTo2Chars(intDoor5Delay)
            Send("Z" + strDoor5delay)
            DisableLgcControls()

            Door5DelayIsDirty = False
            LGC.Config.Door5Delay = txtDoor5Delay.Text

            ' start the time out period
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as SendDoor1Delay, with command letter "d".
    ''' </summary>
    Private Sub SendDoor6Delay()
        If txtDoor6Delay.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        ElseIf txtDoor6Delay.Text.Length > 4 Then
            MsgBox("Entry format is limited to XX.X", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        End If

        If mInitializing = False Then
            ' save the string
            LGC.Config.Door6Delay = txtDoor6Delay.Text

            Dim door6delay As Decimal
            Try
                door6delay = Decimal.Parse(LGC.Config.Door6Delay)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
                Exit Sub
            End Try

            door6delay = DelayLimits(door6delay, mAppConfig.HighDelayLimit, mAppConfig.LowDelayLimit)

            ' change the # displayed to what will go out
            Me.txtDoor6Delay.Text = door6delay.ToString
            door6delay *= 10

            ' We should 
            ' A) save these settings to the LGC's (Config) data
            ' B) Send the controller the new values
            ' C) recalculate any parameter that depends on these values

            Dim intDoor6Delay As Int16
            intDoor6Delay = CType(door6delay, Int16)

            Dim strDoor6delay As String
            strDoor6delay = PositionTo2Chars(intDoor6Delay)
            Send("d" + strDoor6delay)
            DisableLgcControls()

            Door6DelayIsDirty = False
            LGC.Config.Door6Delay = txtDoor6Delay.Text

            ' start the time out period
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as SendDoor1Delay, with command letter "e".
    ''' </summary>
    Private Sub SendWheelsDelay()
        If txtWheelsDelay.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        ElseIf txtWheelsDelay.Text.Length > 4 Then
            MsgBox("Entry format is limited to XX.X", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        End If

        If mInitializing = False Then
            ' save the string
            LGC.Config.WheelsDelay = txtWheelsDelay.Text

            Dim wheelsdelay As Decimal
            Try
                wheelsdelay = Decimal.Parse(LGC.Config.WheelsDelay)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
                Exit Sub
            End Try

            wheelsdelay = DelayLimits(wheelsdelay, mAppConfig.HighDelayLimit, mAppConfig.LowDelayLimit)

            ' change the # displayed to what will go out
            Me.txtWheelsDelay.Text = wheelsdelay.ToString
            wheelsdelay *= 10

            ' We should 
            ' A) save these settings to the LGC's (Config) data
            ' B) Send the controller the new values
            ' C) recalculate any parameter that depends on these values

            Dim intWheelsDelay As Int16
            intWheelsDelay = CType(wheelsdelay, Int16)

            Dim strWheelsdelay As String
            strWheelsdelay = PositionTo2Chars(intWheelsDelay)
            Send("e" + strWheelsdelay)
            DisableLgcControls()

            WheelsDelayIsDirty = False
            LGC.Config.WheelsDelay = txtWheelsDelay.Text

            ' start the time out period
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other send routines, this one has no blank or length check and no mInitializing
    ''' check. It always sends when the entry parses.
    ''' </summary>
    Private Sub SendSetPoint()
        Dim setpoint As Decimal
        Try
            setpoint = Decimal.Parse(txtSetPoint.Text)
            ' The percentage is clamped to the fixed range 10 to 90, not to mAppConfig's position
            ' limits. A failed parse leaves the box text unchanged.
            setpoint = PositionLimits(setpoint, 90, 10)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Sub
        End Try
        Me.txtSetPoint.Text = setpoint.ToString

        ' convert this percentage into a countable value
        Dim intStartPosition As Integer
        ' This parses the text just written back from the clamped value. CountsPerMillisecond is
        ' parsed as a whole number outside the Try, so a non-integer value throws here.
        intStartPosition = LGC.ConvertPercentToCounts(Decimal.Parse(txtSetPoint.Text), Integer.Parse(LGC.Config.CountsPerMillisecond))

        'now, convert it into two bytes
        Dim strValue As String
        ' Only the low 16 bits of the count reach the controller.
        strValue = PositionTo2Chars(intStartPosition)
        Send("f" + strValue)
        DisableLgcControls()

        SetPointIsDirty = False
        LGC.Config.SetPoint = txtSetPoint.Text

        ' start the time out period
        LGCCommandAckTimer.Start()
    End Sub

    Private Sub UncheckCommPorts()
        'Set all of the comm ports to unchecked
        Menu_CommPort_Comm1.Checked = False
        Menu_CommPort_Comm2.Checked = False
        Menu_CommPort_Comm3.Checked = False
        Menu_CommPort_Comm4.Checked = False
        Menu_CommPort_Comm5.Checked = False
        Menu_CommPort_Comm6.Checked = False
        Menu_CommPort_Comm7.Checked = False
        Menu_CommPort_Comm8.Checked = False
    End Sub

    ''' <summary>
    ''' Packs the low 16 bits as two characters, low byte first. For example 300 gives lo 44 and hi
    ''' 1. Bits above 15 are dropped, and -1 gives 255, 255.
    ''' </summary>
    Private Function PositionTo2Chars(ByVal InputValue As Int32) As String
        Dim lo As Integer = 0
        Dim hi As Integer = 0
        Dim Value As New Text.StringBuilder

        Try
            lo = (InputValue And &HFF)
            ' The masked value is a multiple of 256, so the division is exact. For example &H0100
            ' / 256 = 1.
            hi = Convert.ToInt32((InputValue And &HFF00) / 256)

            Value.Append(Chr(lo))
            Value.Append(Chr(hi))
            PositionTo2Chars = Value.ToString
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Same byte order as PositionTo2Chars. Dim value(1) allocates indexes 0 and 1, so the returned
    ''' array has the two bytes.
    ''' </summary>
    Private Function PositionTo2bytes(ByVal InputValue As Int32) As Byte()
        Dim lo As Integer = 0
        Dim hi As Integer = 0
        Dim value(1) As Byte

        Try
            lo = (InputValue And &HFF)
            hi = Convert.ToInt32((InputValue And &HFF00) / 256)

            value(0) = Convert.ToByte(lo)
            value(1) = Convert.ToByte(hi)

        Catch ex As Exception
        End Try

        PositionTo2bytes = value

    End Function

    ''' <summary>
    ''' Shows a message and returns Nothing when Speed won't parse. Otherwise it returns the clamped
    ''' value rounded to a whole number, for example "149.6" becomes "150".
    ''' </summary>
    Public Function SpeedLimits(ByVal Speed As String, ByVal HighLimit As Decimal, ByVal LowLimit As Decimal) As String
        Dim value As Decimal
        Try
            value = Decimal.Parse(Speed)
        Catch ex As Exception
            MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
            Exit Function
        End Try
        ' The high limit is applied first, so if LowLimit is above HighLimit the result is
        ' LowLimit.
        If value > HighLimit Then value = HighLimit
        If value < LowLimit Then value = LowLimit
        'Strip off any decimal places
        SpeedLimits = value.ToString("#0")
    End Function

    ''' <summary>
    ''' Same ordering as SpeedLimits: the low limit wins when the limits overlap.
    ''' </summary>
    Public Function DelayLimits(ByVal Delay As Decimal, ByVal HighLimit As Decimal, ByVal LowLimit As Decimal) As Decimal
        If Delay > HighLimit Then Delay = HighLimit
        If Delay < LowLimit Then Delay = LowLimit

        DelayLimits = Delay
    End Function

    ''' <summary>
    ''' Same ordering as SpeedLimits: the low limit wins when the limits overlap.
    ''' </summary>
    Public Function PositionLimits(ByVal Position As Decimal, ByVal HighLimit As Decimal, ByVal LowLimit As Decimal) As Decimal
        If Position > HighLimit Then Position = HighLimit
        If Position < LowLimit Then Position = LowLimit

        PositionLimits = Position
    End Function

    Private Sub ShowParameterInputForm()
        ParameterInput.Show()
    End Sub

    Private Sub ShowNewProjectForm()
        NewProjectForm.Show()
    End Sub

    ''' <summary>
    ''' Mode is 1-based, so Mode 1 selects operating-mode index 0.
    ''' </summary>
    Private Sub NewProjectForm_OKd(ByVal Mode As Integer) Handles NewProjectForm.OKd
        Me.Text = "Landing Gear Controller Manager  (New Project)"

        ' Set first so that filling in the boxes below can't trigger the speed and delay sends.
        mInitializing = True

        Me.cbOperatingMode.SelectedIndex = (Mode - 1)

        ' set all of the default positions
        Me.txtDoor1OpenPosition.Text = "50"
        Me.txtDoor2OpenPosition.Text = "50"
        Me.txtDoor3OpenPosition.Text = "50"
        Me.txtDoor4OpenPosition.Text = "50"
        Me.txtDoor5OpenPosition.Text = "50"
        Me.txtDoor6OpenPosition.Text = "50"
        Me.txtWheelsDownPosition.Text = "50"

        Me.txtDoor1ClosedPosition.Text = "50"
        Me.txtDoor2ClosedPosition.Text = "50"
        Me.txtDoor3ClosedPosition.Text = "50"
        Me.txtDoor4ClosedPosition.Text = "50"
        Me.txtDoor5ClosedPosition.Text = "50"
        Me.txtDoor6ClosedPosition.Text = "50"
        Me.txtWheelsUpPosition.Text = "50"

        'set default speed values
        Me.txtDoor1Speed.Text = "15"
        Me.txtDoor2Speed.Text = "15"
        Me.txtDoor3Speed.Text = "15"
        Me.txtDoor4Speed.Text = "15"
        Me.txtDoor5Speed.Text = "15"
        Me.txtDoor6Speed.Text = "15"
        Me.txtWheelsSpeed.Text = "15"

        'set default Delay values
        Me.txtDoor1Delay.Text = "0"
        Me.txtDoor2Delay.Text = "0"
        Me.txtDoor3Delay.Text = "0"
        Me.txtDoor4Delay.Text = "0"
        Me.txtDoor5Delay.Text = "0"
        Me.txtDoor6Delay.Text = "0"
        Me.txtWheelsDelay.Text = "0"


        ' operating mode specific position defaults
        Select Case Mode
            ' for the following operating modes, set a default for
            ' the speeds and delays which are used
            Case 1, 3
                ' Modes 1 and 3 override only the wheels speed and delay. Modes outside 1 to 4
                ' keep 15 and 0 everywhere.
                Me.txtWheelsSpeed.Text = "150"
                Me.txtWheelsDelay.Text = "2.0"

            ' Modes 2 and 4 also override doors 5 and 6.
            Case 2, 4
                Me.txtDoor5Speed.Text = "150"
                Me.txtDoor6Speed.Text = "150"
                Me.txtWheelsSpeed.Text = "150"

                Me.txtDoor5Delay.Text = "2.0"
                Me.txtDoor6Delay.Text = "2.0"
                Me.txtWheelsDelay.Text = "2.0"

        End Select
        'Hide the new project form
        NewProjectForm.Hide()

        'Ask the user if he wants to send the info to the LGC
        Dim result As MsgBoxResult
        ' Cancel and No both leave without sending.
        result = MsgBox("Do you want to download the new project to the controller?", MsgBoxStyle.YesNoCancel, "Download")
        Select Case result
            Case MsgBoxResult.Cancel
            Case MsgBoxResult.No
            Case MsgBoxResult.Yes
                ' Menu_LGC_Send_Click runs while mInitializing is still True.
                Menu_LGC_Send_Click(Nothing, Nothing)
        End Select
        mInitializing = False
    End Sub

    Private Sub NewProjectForm_Canceled(ByVal Mode As Integer) Handles NewProjectForm.Canceled
        'Hide the new project form
        NewProjectForm.Hide()
    End Sub

    ''' <summary>
    ''' An unknown Purpose changes nothing. If a parse fails, the previous limit is kept and the
    ''' form is still hidden. No case sets LowSpeedLimit or LowDelayLimit.
    ''' </summary>
    Private Sub NewParameter_OKd(ByVal Purpose As String) Handles ParameterInput.OKd
        Try
            Select Case Purpose
                ' CountsPerMillisecond is stored as entered text without parsing; frmParameter lets
                ' only whole numbers through. SendSetPoint later parses it with Integer.Parse.
                Case "CountsPerMillisecond"
                    ' moved the block transfer into the main program and make it generally available
                    LGC.Config.CountsPerMillisecond = ParameterInput.txtEntry1.Text

                Case "PositionLowLimit"
                    mAppConfig.LowPositionLimit = Decimal.Parse(ParameterInput.txtEntry1.Text)

                Case "PositionHighLimit"
                    mAppConfig.HighPositionLimit = Decimal.Parse(ParameterInput.txtEntry1.Text)

                Case "SpeedHighLimit"
                    mAppConfig.HighSpeedLimit = Decimal.Parse(ParameterInput.txtEntry1.Text)

                Case "DelayHighLimit"
                    mAppConfig.HighDelayLimit = Decimal.Parse(ParameterInput.txtEntry1.Text)

            End Select
        Catch ex As Exception
            MsgBox("Can't convert the entry to a number." & ControlChars.NewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Entry Error")
        End Try
        'Hide the parameter input form
        ParameterInput.Hide()
    End Sub

    Private Sub NewParameter_Canceled(ByVal Purpose As String) Handles ParameterInput.Canceled
        'Hide the parameter input form
        ParameterInput.Hide()
    End Sub


    ''' <summary>
    ''' Any open connection is closed first, and the port is left closed and set to ComPort
    ''' afterwards, even if it was open before. Any exception while opening gives False.
    ''' </summary>
    Private Function IsPortAvailable(ByVal ComPort As Integer) As Boolean
        'Check to see if the port is available.
        Try
            If SerialPort.IsOpen Then
                SerialPort.Close()
            End If
            SerialPort.Port = ComPort
            SerialPort.Open()
            SerialPort.Close()
            IsPortAvailable = True
        Catch
            IsPortAvailable = False
        End Try
    End Function

End Class
