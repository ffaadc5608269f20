' Turns a status buffer read from the controller into settings text on a CALNERIAControllerConfig
' and into live state on this object. ParseBuffer walks fixed byte offsets 0 to 54. Along the way,
' 16-bit counts become percentages through ConvertCountsToPercent, using the rate held in Config,
' and single bytes become speeds, tenths-of-a-second delays and enum states.
' ConvertPercentToCounts is the inverse mapping: counts equal to the rate mean 0 percent, and
' twice the rate means 100 percent. The lamp, gear and initial-down setters raise their events on
' every assignment, so a parse raises them whenever the byte maps to a state, whether or not it
' changed.
Option Explicit On

Public Class CALNERIAController
    ''' <summary>
    ''' Holds the text that ParseBuffer writes and the rate its conversions read; swapping it
    ''' through Config also swaps that rate.
    ''' </summary>
    Private mControllerConfig As CALNERIAControllerConfig
    Event PortLLChanged(ByVal LLstate As LampState)
    Event InitialDownChanged(ByVal InitialDown As Boolean)
    Event StbdLLChanged(ByVal LLstate As LampState)
    Event GearStatusChanged(ByVal GearState As CycleState)
    Private mPortLLState As LampState
    Private mStbdLLState As LampState
    Private mGearCycleStatus As CycleState
    Private mInitialDown As Boolean
    Private mCountsPerMillisecond As Integer
    ''' <summary>
    ''' Default rate: at 832, a count of 832 is 0 percent and 1664 is 100 percent.
    ''' </summary>
    Private mDefaultCountsPerMillisecond As Integer = 832
    ''' <summary>
    ''' Stays "None" until a parse gets as far as bytes 52 to 54.
    ''' </summary>
    Private mVersion As String = "None"
    Private mInputChannel As String
    Private mInputReportingIsEnabled As Boolean

    ''' <summary>
    ''' ParseBuffer derives both lamps from a single byte.
    ''' </summary>
    Public Enum LampState
        LampOn = 1
        LampOff = 0
    End Enum
    ''' <summary>
    ''' Numbered to match the values of byte 48 one for one.
    ''' </summary>
    Public Enum CycleState

        CycleNotActive = 0
        GearIsInDownCycle = 1
        GearIsInUpCycle = 2
        GearIsDown = 3
    End Enum

    ''' <summary>
    ''' Sets the local rate to 832 but leaves Config's own rate as CALNERIAControllerConfig sets it,
    ''' and ParseBuffer's conversions read Config's value.
    ''' </summary>
    Public Sub New()
        mControllerConfig = New CALNERIAControllerConfig()
        mCountsPerMillisecond = mDefaultCountsPerMillisecond

    End Sub
    ''' <summary>
    ''' The given rate is not checked; a rate of 0 makes every conversion in ParseBuffer throw.
    ''' </summary>
    Public Sub New(ByVal CountsPerMillisecond As Integer)
        mControllerConfig = New CALNERIAControllerConfig()
        mCountsPerMillisecond = CountsPerMillisecond
        ' The conversions read the rate from Config, so the given rate goes there.
        mControllerConfig.CountsPerMillisecond = CountsPerMillisecond.ToString

    End Sub

    ''' <summary>
    ''' Expects at least 55 bytes. Fields are written in offset order, so if a byte is missing or a
    ''' conversion throws, everything before that point is already updated and the rest keeps its
    ''' old value. The Catch reports the failure in a message box, and nothing reaches the caller.
    ''' </summary>
    Public Sub ParseBuffer(ByVal InBuffer() As Byte)
        Dim Delay As Decimal
        Dim Build As System.Text.StringBuilder
        Dim i As Integer

        ' Capacity 5 is only a starting size; the version text can reach 11 characters, and the
        ' builder grows to fit.
        Build = New System.Text.StringBuilder(5)

        Try
            ' Bytes 0 to 27 hold fourteen 16-bit counts, low byte first: open then closed for
            ' doors 1 to 6, then wheels down and up. For example, bytes 224 and 4 give 224 + 4 *
            ' 256 = 1248, which is 50.0 percent at 832. Each conversion parses
            ' Config.CountsPerMillisecond again, which holds a rate given to the constructor. Text
            ' that does not parse throws into the Catch.
            Config.Door1OpenPosition = ConvertCountsToPercent(InBuffer(0) + InBuffer(1) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door1ClosedPosition = ConvertCountsToPercent(InBuffer(2) + InBuffer(3) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door2OpenPosition = ConvertCountsToPercent(InBuffer(4) + InBuffer(5) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door2ClosedPosition = ConvertCountsToPercent(InBuffer(6) + InBuffer(7) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door3OpenPosition = ConvertCountsToPercent(InBuffer(8) + InBuffer(9) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door3ClosedPosition = ConvertCountsToPercent(InBuffer(10) + InBuffer(11) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door4OpenPosition = ConvertCountsToPercent(InBuffer(12) + InBuffer(13) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door4ClosedPosition = ConvertCountsToPercent(InBuffer(14) + InBuffer(15) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door5OpenPosition = ConvertCountsToPercent(InBuffer(16) + InBuffer(17) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door5ClosedPosition = ConvertCountsToPercent(InBuffer(18) + InBuffer(19) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door6OpenPosition = ConvertCountsToPercent(InBuffer(20) + InBuffer(21) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.Door6ClosedPosition = ConvertCountsToPercent(InBuffer(22) + InBuffer(23) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.WheelsDownPosition = ConvertCountsToPercent(InBuffer(24) + InBuffer(25) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            Config.WheelsUpPosition = ConvertCountsToPercent(InBuffer(26) + InBuffer(27) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            ' Speeds are copied as raw byte values 0 to 255, without scaling.
            Config.Door1Speed = InBuffer(28).ToString()

            Config.Door2Speed = InBuffer(29).ToString()

            Config.Door3Speed = InBuffer(30).ToString()

            Config.Door4Speed = InBuffer(31).ToString()

            Config.Door5Speed = InBuffer(32).ToString()

            Config.Door6Speed = InBuffer(33).ToString()

            Config.WheelsSpeed = InBuffer(34).ToString

            ' The byte divided by 10 gives tenths: 25 becomes 2.5 and 0 becomes 0. Then "#0.#"
            ' writes at most one decimal in the current culture, so 255 is "25.5", or "25,5" where
            ' the culture uses a comma.
            Delay = CDec(InBuffer(35) / 10)

            Config.Door1Delay = Delay.ToString("#0.#")

            Delay = CDec(InBuffer(36) / 10)

            Config.Door2Delay = Delay.ToString("#0.#")

            Delay = CDec(InBuffer(37) / 10)

            Config.Door3Delay = Delay.ToString("#0.#")

            Delay = CDec(InBuffer(38) / 10)

            Config.Door4Delay = Delay.ToString("#0.#")

            Delay = CDec(InBuffer(39) / 10)

            Config.Door5Delay = Delay.ToString("#0.#")

            Delay = CDec(InBuffer(40) / 10)

            Config.Door6Delay = Delay.ToString("#0.#")

            Delay = CDec(InBuffer(41) / 10)

            Config.WheelsDelay = Delay.ToString("#0.#")

            i = InBuffer(42) + InBuffer(43) * 256
            ' Unlike the door positions, the set point is formatted with "##0.#": at most one
            ' decimal, no trailing zero decimal, and the current culture's separator.
            Config.SetPoint = ConvertCountsToPercent(i, Integer.Parse(Config.CountsPerMillisecond)).ToString("##0.#")

            ' Mode is stored one lower than the byte, so 1 gives "0" and 7 gives "6"; any other
            ' byte, including 0, leaves Mode as it was.
            Select Case InBuffer(44)
                Case 1
                    Config.Mode = "0"
                Case 2
                    Config.Mode = "1"
                Case 3
                    Config.Mode = "2"
                Case 4
                    Config.Mode = "3"
                Case 5
                    Config.Mode = "4"
                Case 6
                    Config.Mode = "5"
                Case 7
                    Config.Mode = "6"

            End Select

            ' Only 0 and 1 are taken; any other value keeps the previous WheelsSwitch.
            Select Case InBuffer(45)
                Case 0
                    Config.WheelsSwitch = "0"
                Case 1
                    Config.WheelsSwitch = "1"

            End Select

            ' Assigning through the property makes InitialDownChanged fire; bytes other than 0 or
            ' 1 change nothing and raise nothing.
            Select Case InBuffer(46)
                Case 0
                    InitialDown = False
                Case 1
                    InitialDown = True

            End Select

            ' Bit 0 is the port lamp and bit 1 the starboard lamp, so 2 gives port off and
            ' starboard on. Values above 3 leave both lamps unchanged and raise no event.
            Select Case InBuffer(47)
                Case 0
                    Me.PortLLState = LampState.LampOff
                    Me.StbdLLState = LampState.LampOff
                Case 1
                    Me.PortLLState = LampState.LampOn
                    Me.StbdLLState = LampState.LampOff
                Case 2
                    Me.PortLLState = LampState.LampOff
                    Me.StbdLLState = LampState.LampOn
                Case 3
                    Me.PortLLState = LampState.LampOn
                    Me.StbdLLState = LampState.LampOn
            End Select

            ' Maps directly onto CycleState; for example, 3 sets GearIsDown and raises
            ' GearStatusChanged.
            Select Case InBuffer(48)
                Case 0
                    GearCycleStatus = CycleState.CycleNotActive
                Case 1
                    GearCycleStatus = CycleState.GearIsInDownCycle
                Case 2
                    GearCycleStatus = CycleState.GearIsInUpCycle
                Case 3
                    GearCycleStatus = CycleState.GearIsDown
            End Select

            ' These are plain field setters, so no event follows.
            Select Case InBuffer(49)
                Case 0
                    Me.InputReportingIsEnabled = False
                Case 1
                    Me.InputReportingIsEnabled = True
            End Select

            ' Uses the same count-to-percent conversion as the positions, stored with default
            ' Decimal formatting.
            Me.InputChannel = ConvertCountsToPercent(InBuffer(50) + InBuffer(51) * 256, Integer.Parse(Config.CountsPerMillisecond)).ToString

            ' The version reads as three dotted bytes; for example, 1, 4 and 12 give "1.4.12".
            Build.Append(InBuffer(52).ToString())
            Build.Append(".")
            Build.Append(InBuffer(53).ToString())
            Build.Append(".")
            Build.Append(InBuffer(54).ToString())
            Me.Version = Build.ToString()

        Catch ex As Exception
            MsgBox("Read From LGC Failed.  " & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Expresses the counts above one rate's worth as a percentage of the rate: at 832, a count of
    ''' 832 gives 0, 1664 gives 100 and 0 gives -100.
    ''' </summary>
    Public Function ConvertCountsToPercent(ByVal Counts As Integer, ByVal CountsPerMillisecond As Integer) As Decimal
        Dim tmp As Decimal
        ' Dividing Integers with / yields a Double. A rate of 0 gives a non-finite result, which
        ' Convert.ToDecimal rejects with an OverflowException.
        tmp = System.Convert.ToDecimal((Counts - CountsPerMillisecond) / CountsPerMillisecond) * 100
        ' Decimal.Round keeps one decimal and rounds midpoints to even; for example, 833 at 832 is
        ' about 0.12 and becomes 0.1.
        tmp = Decimal.Round(tmp, 1)
        Return tmp
    End Function

    Public Function ConvertPercentToCounts(ByVal Percent As Decimal, ByVal CountsPerMillisecond As Integer) As Integer
        ' Inverse of ConvertCountsToPercent, rounded to the nearest whole count with ties to even:
        ' 50 at 832 gives 1248, and 0.1 gives 832.832, so 833.
        Return System.Convert.ToInt32((Percent / 100) * CountsPerMillisecond + CountsPerMillisecond)
    End Function

    Public Property Config() As CALNERIAControllerConfig
        Get
            Return mControllerConfig
        End Get

        Set(ByVal value As CALNERIAControllerConfig)
            mControllerConfig = value
        End Set

    End Property
    ''' <summary>
    ''' Raises PortLLChanged on every set, even when the value is unchanged.
    ''' </summary>
    Public Property PortLLState() As LampState
        Get
            Return mPortLLState
        End Get
        Set(ByVal value As LampState)
            mPortLLState = value
            RaiseEvent PortLLChanged(value)
        End Set
    End Property
    ''' <summary>
    ''' Works like PortLLState but raises StbdLLChanged.
    ''' </summary>
    Public Property StbdLLState() As LampState
        Get
            Return mStbdLLState
        End Get
        Set(ByVal value As LampState)
            mStbdLLState = value
            RaiseEvent StbdLLChanged(value)
        End Set
    End Property
    ''' <summary>
    ''' Raises GearStatusChanged on every set, changed or not.
    ''' </summary>
    Public Property GearCycleStatus() As CycleState
        Get
            Return mGearCycleStatus
        End Get
        Set(ByVal value As CycleState)
            mGearCycleStatus = value
            RaiseEvent GearStatusChanged(value)

        End Set
    End Property

    ''' <summary>
    ''' Holds the percent text written by ParseBuffer; setting it raises no event.
    ''' </summary>
    Public Property InputChannel() As String
        Get
            Return mInputChannel

        End Get
        Set(ByVal value As String)
            mInputChannel = value
        End Set
    End Property

    Public Property InputReportingIsEnabled() As Boolean
        Get
            Return mInputReportingIsEnabled
        End Get

        Set(ByVal value As Boolean)
            mInputReportingIsEnabled = value

        End Set
    End Property

    ''' <summary>
    ''' Raises InitialDownChanged on every set, changed or not.
    ''' </summary>
    Public Property InitialDown() As Boolean
        Get
            Return mInitialDown
        End Get

        Set(ByVal value As Boolean)
            mInitialDown = value
            RaiseEvent InitialDownChanged(value)

        End Set
    End Property

    ''' <summary>
    ''' Holds the dotted version text built from the last three buffer bytes.
    ''' </summary>
    Public Property Version() As String
        Get
            Return mVersion
        End Get

        Set(ByVal value As String)
            mVersion = value

        End Set
    End Property
End Class
