Imports System.Text

Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes Cmd exactly as given, with none of the slash padding that Send adds. An empty Cmd
    ''' sends nothing.
    ''' </summary>
    Private Sub SendSingle(ByVal Cmd As String)
        '---------------------------------------------
        ' special send that does NOT append /'s 
        '---------------------------------------------
        If Cmd = "" Then Exit Sub

        Try
            With SerialPort
                If .IsOpen Then
                    SerialPort.Write(Cmd)
                    ' SentCmdString is set only after Write returns without throwing, so it holds
                    ' the last string actually handed to the port.
                    SentCmdString = Cmd
                Else
                    Try
                        .Open()
                    Catch ex As Exception
                        MsgBox("Could not open serial port at Comm " & CommPort.ToString & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Comm Error")
                        Exit Sub
                    End Try
                    SerialPort.Write(Cmd)
                    SentCmdString = Cmd
                End If
            End With
        Catch ex As Exception
            ' Any exception from a write ends up here. It is shown as a send error and is not
            ' rethrown, so the caller cannot tell that the send failed.
            MsgBox("Could not send with comm " & CommPort.ToString & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Comm Error")
        End Try

    End Sub

    ''' <summary>
    ''' Every command that leaves here is exactly three characters: "A" becomes "A//", "AB" becomes
    ''' "AB/", and "ABC" goes out unchanged.
    ''' </summary>
    Private Sub Send(ByVal Cmd As String)
        '----------------------------
        ' all 1 and 2 letter commands
        ' from GUI need slashes at end, no slash if three letters
        '----------------------------
        Dim myString As New StringBuilder(Cmd)
        ' Without this check, an empty Cmd would pass every length test below and an empty string
        ' would be written.
        If Cmd = "" Then Exit Sub
        If myString.Length = 1 Then
            myString.Append("//")
        ElseIf myString.Length = 2 Then
            myString.Append("/")
        ElseIf myString.Length > 3 Then
            Exit Sub
        End If
        Try
            With SerialPort
                If .IsOpen Then
                    SerialPort.Write(myString.ToString)
                    SentCmdString = myString.ToString
                Else
                    ' Here the write sits in the same Try as Open, so a failed open skips the
                    ' write and SentCmdString keeps its previous value.
                    Try
                        .Open()
                        SerialPort.Write(myString.ToString)
                        SentCmdString = myString.ToString
                    Catch ex As Exception
                        MsgBox("Could not open serial port at Comm " & CommPort.ToString & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Comm Error")
                    End Try
                End If
            End With
        Catch ex As Exception
            MsgBox("Could not send with comm " & CommPort.ToString & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Comm Error")
        End Try
    End Sub

#Region " Send Individual settings from GUI "

    ''' <summary>
    ''' Sends door 1's open position as command "A". Door commands A to L alternate open and closed
    ''' for doors 1 to 6, and M and N are wheels down and wheels up.
    ''' </summary>
    Private Sub SendDoor1OpenPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            ' A parse failure, a bad CountsPerMillisecond or an exception from PositionLimits all
            ' end in the same entry error, and nothing is sent.
            temp = Decimal.Parse(txtDoor1OpenPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            ' The value is shown with at most one decimal place: 45.67 becomes "45.7", 45 becomes
            ' "45" and 0.5 becomes "0.5". The box is rewritten before CountsPerMillisecond is
            ' parsed, so if that parse fails the clamped value still stays on screen.
            txtDoor1OpenPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        ' Counts are computed from temp at full precision, not from the one-decimal text written
        ' back to the box.
        sendStr = PositionTo2Chars(counts)
        ' One letter plus two characters makes three, so Send adds no slash.
        Send("A" + sendStr)
        DisableLgcControls()
        ' Send reports problems only by message box and returns nothing, so the dirty flag and
        ' stored config are updated whether or not the write took place.
        Door1OpenPositionIsDirty = False
        ' The config keeps the formatted text, so a later read gets the clamped, rounded value
        ' rather than what was typed.
        LGC.Config.Door1OpenPosition = txtDoor1OpenPosition.Text
        ' Nothing in this method enables the controls again. LGCCommandAckTimer is started last,
        ' after Send has returned.
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 1 closed position, command "B". The steps and rules are the same as in
    ''' SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor1ClosedPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor1ClosedPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor1ClosedPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("B" + sendStr)
        DisableLgcControls()
        Door1ClosedPositionIsDirty = False
        LGC.Config.Door1ClosedPosition = txtDoor1ClosedPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 2 open position, command "C". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor2OpenPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor2OpenPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor2OpenPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("C" + sendStr)
        DisableLgcControls()
        Door2OpenPositionIsDirty = False
        LGC.Config.Door2OpenPosition = txtDoor2OpenPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 2 closed position, command "D". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor2ClosedPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor2ClosedPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor2ClosedPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("D" + sendStr)
        DisableLgcControls()
        Door2ClosedPositionIsDirty = False
        LGC.Config.Door2ClosedPosition = txtDoor2ClosedPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 3 open position, command "E". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor3OpenPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor3OpenPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor3OpenPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("E" + sendStr)
        DisableLgcControls()
        Door3OpenPositionIsDirty = False
        LGC.Config.Door3OpenPosition = txtDoor3OpenPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 3 closed position, command "F". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor3ClosedPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor3ClosedPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor3ClosedPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("F" + sendStr)
        DisableLgcControls()
        Door3ClosedPositionIsDirty = False
        LGC.Config.Door3ClosedPosition = txtDoor3ClosedPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 4 open position, command "G". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor4OpenPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor4OpenPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor4OpenPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("G" + sendStr)
        DisableLgcControls()
        Door4OpenPositionIsDirty = False
        LGC.Config.Door4OpenPosition = txtDoor4OpenPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 4 closed position, command "H". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor4ClosedPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor4ClosedPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor4ClosedPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("H" + sendStr)
        DisableLgcControls()
        Door4ClosedPositionIsDirty = False
        LGC.Config.Door4ClosedPosition = txtDoor4ClosedPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 5 open position, command "I". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor5OpenPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor5OpenPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor5OpenPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("I" + sendStr)
        DisableLgcControls()
        Door5OpenPositionIsDirty = False
        LGC.Config.Door5OpenPosition = txtDoor5OpenPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 5 closed position, command "J". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor5ClosedPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor5ClosedPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor5ClosedPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("J" + sendStr)
        DisableLgcControls()
        Door5ClosedPositionIsDirty = False
        LGC.Config.Door5ClosedPosition = txtDoor5ClosedPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 6 open position, command "K". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor6OpenPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor6OpenPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor6OpenPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("K" + sendStr)
        DisableLgcControls()
        Door6OpenPositionIsDirty = False
        LGC.Config.Door6OpenPosition = txtDoor6OpenPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Door 6 closed position, command "L". The steps are the same as in SendDoor1OpenPosition.
    ''' </summary>
    Private Sub SendDoor6ClosedPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtDoor6ClosedPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtDoor6ClosedPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("L" + sendStr)
        DisableLgcControls()
        Door6ClosedPositionIsDirty = False
        LGC.Config.Door6ClosedPosition = txtDoor6ClosedPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Wheels down position, command "M". It uses the same position limits and counts conversion as
    ''' the doors.
    ''' </summary>
    Private Sub SendWheelsDownPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtWheelsDownPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtWheelsDownPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("M" + sendStr)
        DisableLgcControls()
        WheelsDownPositionIsDirty = False
        LGC.Config.WheelsDownPosition = txtWheelsDownPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Wheels up position, command "N". It uses the same position limits and counts conversion as
    ''' the doors.
    ''' </summary>
    Private Sub SendWheelsUpPosition()
        Dim temp As Decimal
        Dim counts, cpmS As Integer
        Dim sendStr As String
        Try
            temp = Decimal.Parse(txtWheelsUpPosition.Text)
            ' limits need to be checked - controller cannot allow this to be over it's own limits
            temp = PositionLimits(temp, mAppConfig.HighPositionLimit, mAppConfig.LowPositionLimit)
            txtWheelsUpPosition.Text = temp.ToString("##0.#")  ' value read from text box then changed
            cpmS = Integer.Parse(LGC.Config.CountsPerMillisecond)
        Catch ex As Exception
            MsgBox("Can't convert the input to a number" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End Try
        ' convert to counts and send to system controller
        counts = LGC.ConvertPercentToCounts(temp, cpmS)
        sendStr = PositionTo2Chars(counts)
        Send("N" + sendStr)
        DisableLgcControls()
        WheelsUpPositionIsDirty = False
        LGC.Config.WheelsUpPosition = txtWheelsUpPosition.Text
        LGCCommandAckTimer.Start()
    End Sub

    ''' <summary>
    ''' Sends door 1's speed as command "O", and speeds O to T go to doors 1 to 6. Unlike a
    ''' position, the clamped speed is sent as the number itself, with no conversion to counts.
    ''' </summary>
    Private Sub SendDoor1Speed()
        ' limits need to be checked - controller cannot allow this to be over it"s own limits
        If txtDoor1Speed.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        ' Length is checked on the raw text before clamping. "100" passes, but "1000" is rejected,
        ' as is any entry with a fourth character such as a trailing space.
        If txtDoor1Speed.Text.Length > 3 Then
            MsgBox("Entry format is limited to three digits", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        ' While mInitializing is set, nothing is clamped, stored or sent. The blank and length
        ' checks above still run, though, and can show their messages.
        If mInitializing = False Then
            txtDoor1Speed.Text = SpeedLimits(txtDoor1Speed.Text, mAppConfig.HighSpeedLimit, mAppConfig.LowSpeedLimit)  ' value read from text box then changed
            ' The clamped text is stored here before Short.Parse runs, so if parsing fails the
            ' config already holds text that was never sent.
            LGC.Config.Door1Speed = txtDoor1Speed.Text
            Dim num As Short
            Dim sendStr As String
            Try
                ' Short.Parse rejects anything outside the Short range or not a plain integer. A
                ' decimal entry such as "12.5" therefore stops here.
                num = Short.Parse(txtDoor1Speed.Text)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
                Exit Sub
            End Try
            sendStr = PositionTo2Chars(num)
            Send("O" + sendStr)
            DisableLgcControls()
            Door1SpeedIsDirty = False
            ' This stores the same text already saved above, now after the send.
            LGC.Config.Door1Speed = txtDoor1Speed.Text
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Door 2 speed, command "P". The checks and order are the same as in SendDoor1Speed.
    ''' </summary>
    Private Sub SendDoor2Speed()
        ' limits need to be checked - controller cannot allow this to be over it"s own limits
        If txtDoor2Speed.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If txtDoor2Speed.Text.Length > 3 Then
            MsgBox("Entry format is limited to three digits", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If mInitializing = False Then
            txtDoor2Speed.Text = SpeedLimits(txtDoor2Speed.Text, mAppConfig.HighSpeedLimit, mAppConfig.LowSpeedLimit)  ' value read from text box then changed
            LGC.Config.Door2Speed = txtDoor2Speed.Text
            Dim num As Short
            Dim sendStr As String
            Try
                num = Short.Parse(txtDoor2Speed.Text)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
                Exit Sub
            End Try
            sendStr = PositionTo2Chars(num)
            Send("P" + sendStr)
            DisableLgcControls()
            Door2SpeedIsDirty = False
            LGC.Config.Door2Speed = txtDoor2Speed.Text
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Door 3 speed, command "Q". The checks and order are the same as in SendDoor1Speed.
    ''' </summary>
    Private Sub SendDoor3Speed()
        ' limits need to be checked - controller cannot allow this to be over it"s own limits
        If txtDoor3Speed.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If txtDoor3Speed.Text.Length > 3 Then
            MsgBox("Entry format is limited to three digits", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If mInitializing = False Then
            txtDoor3Speed.Text = SpeedLimits(txtDoor3Speed.Text, mAppConfig.HighSpeedLimit, mAppConfig.LowSpeedLimit)  ' value read from text box then changed
            LGC.Config.Door3Speed = txtDoor3Speed.Text
            Dim num As Short
            Dim sendStr As String
            Try
                num = Short.Parse(txtDoor3Speed.Text)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
                Exit Sub
            End Try
            sendStr = PositionTo2Chars(num)
            Send("Q" + sendStr)
            DisableLgcControls()
            Door3SpeedIsDirty = False
            LGC.Config.Door3Speed = txtDoor3Speed.Text
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Door 4 speed, command "R". The checks and order are the same as in SendDoor1Speed.
    ''' </summary>
    Private Sub SendDoor4Speed()
        ' limits need to be checked - controller cannot allow this to be over it"s own limits
        If txtDoor4Speed.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If txtDoor4Speed.Text.Length > 3 Then
            MsgBox("Entry format is limited to three digits", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If mInitializing = False Then
            txtDoor4Speed.Text = SpeedLimits(txtDoor4Speed.Text, mAppConfig.HighSpeedLimit, mAppConfig.LowSpeedLimit)  ' value read from text box then changed
            LGC.Config.Door4Speed = txtDoor4Speed.Text
            Dim num As Short
            Dim sendStr As String
            Try
                num = Short.Parse(txtDoor4Speed.Text)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
                Exit Sub
            End Try
            sendStr = PositionTo2Chars(num)
            Send("R" + sendStr)
            DisableLgcControls()
            Door4SpeedIsDirty = False
            LGC.Config.Door4Speed = txtDoor4Speed.Text
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Door 5 speed, command "S". The checks and order are the same as in SendDoor1Speed.
    ''' </summary>
    Private Sub SendDoor5Speed()
        ' limits need to be checked - controller cannot allow this to be over it"s own limits
        If txtDoor5Speed.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If txtDoor5Speed.Text.Length > 3 Then
            MsgBox("Entry format is limited to three digits", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If mInitializing = False Then
            txtDoor5Speed.Text = SpeedLimits(txtDoor5Speed.Text, mAppConfig.HighSpeedLimit, mAppConfig.LowSpeedLimit)  ' value read from text box then changed
            LGC.Config.Door5Speed = txtDoor5Speed.Text
            Dim num As Short
            Dim sendStr As String
            Try
                num = Short.Parse(txtDoor5Speed.Text)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
                Exit Sub
            End Try
            sendStr = PositionTo2Chars(num)
            Send("S" + sendStr)
            DisableLgcControls()
            Door5SpeedIsDirty = False
            LGC.Config.Door5Speed = txtDoor5Speed.Text
            LGCCommandAckTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Door 6 speed, command "T". The checks and order are the same as in SendDoor1Speed.
    ''' </summary>
    Private Sub SendDoor6Speed()
        ' limits need to be checked - controller cannot allow this to be over it"s own limits
        If txtDoor6Speed.Text = "" Then
            MsgBox("Can't convert a blank entry to a number", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If txtDoor6Speed.Text.Length > 3 Then
            MsgBox("Entry format is limited to three digits", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
            Exit Sub
        End If
        If mInitializing = False Then
            txtDoor6Speed.Text = SpeedLimits(txtDoor6Speed.Text, mAppConfig.HighSpeedLimit, mAppConfig.LowSpeedLimit)  ' value read from text box then changed
            LGC.Config.Door6Speed = txtDoor6Speed.Text
            Dim num As Short
            Dim sendStr As String
            Try
                num = Short.Parse(txtDoor6Speed.Text)
            Catch ex As Exception
                MsgBox("Can't convert the entry to a number." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Entry Error")
                Exit Sub
            End Try
            sendStr = PositionTo2Chars(num)
            Send("T" + sendStr)
            Door6SpeedIsDirty = False
            DisableLgcControls()
            LGC.Config.Door6Speed = txtDoor6Speed.Text
            LGCCommandAckTimer.Start()
        End If
    End Sub


#End Region ' Send Individual settings from GUI

End Class
