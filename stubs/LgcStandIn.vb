' Stand-in for the landing gear controller (LGC), the device that the program sets up over a
' serial port. It is not the controller: it keeps the controller's settings and state in memory
' and answers the program's commands from them, through its standard input and output, which
' socat joins to a pseudo-terminal named like a comm port (see start.sh). Each command it takes
' is written to standard error. Its one argument is the control input, the receiver pulse the
' controller measures, in counts.
Imports System.IO

Module LgcStandIn

    Private Const PositionCommands As String = "ABCDEFGHIJKLMN"
    Private Const SpeedCommands As String = "OPQRSTU"
    Private Const DelayCommands As String = "VWXYZde"
    Private Const Acknowledge As Byte = 109

    ' Door 1 open, door 1 closed, ... door 6 closed, wheels down, wheels up, in counts.
    Private Positions(13) As Integer
    Private Speeds(6) As Byte
    ' Tenths of a second.
    Private Delays(6) As Byte
    Private SwitchingPoint As Integer = 1500
    Private Mode As Byte = 1
    Private WheelsSwitch As Byte
    ' 1 is gear down.
    Private StartingPosition As Byte = 1
    ' Bit 0 is the port lamp, bit 1 the starboard lamp.
    Private Lamps As Byte
    ' 0 no cycle, 1 down cycle, 2 up cycle, 3 down.
    Private GearCycle As Byte
    Private InputReporting As Byte
    Private ControlInput As Integer = 1500
    Private ReadOnly Version() As Byte = {1, 4, 0}

    Private Input As Stream
    Private Output As Stream

    Sub Main(ByVal Args() As String)
        Dim i As Integer
        If Args.Length > 0 Then ControlInput = Integer.Parse(Args(0))
        For i = 0 To 13
            Positions(i) = 1500
        Next
        For i = 0 To 6
            Speeds(i) = 10
            Delays(i) = 1
        Next

        Input = Console.OpenStandardInput()
        Output = Console.OpenStandardOutput()
        Dim Command As Integer = Input.ReadByte()
        Do While Command >= 0
            ' Commands are padded to three characters with "/".
            If Command <> AscW("/"c) Then Take(ChrW(Command))
            Command = Input.ReadByte()
        Loop
    End Sub

    Private Sub Take(ByVal Letter As Char)
        Dim Value As Integer
        If (PositionCommands & SpeedCommands & DelayCommands & "fghi").IndexOf(Letter) >= 0 Then
            ' Two value bytes follow, low byte first.
            Value = Input.ReadByte()
            Value += Input.ReadByte() * 256
            Console.Error.WriteLine(Letter & " " & Value.ToString)
        Else
            Console.Error.WriteLine(Letter)
        End If

        Select Case Letter
            Case "s"c
                Answer(AscW("s"c))
            Case "="c
                Output.Write(ParameterBlock, 0, 55)
                Output.Flush()
            Case "A"c To "N"c
                Positions(PositionCommands.IndexOf(Letter)) = Value
                Answer(Acknowledge)
            Case "O"c To "U"c
                Speeds(SpeedCommands.IndexOf(Letter)) = CByte(Value And &HFF)
                Answer(Acknowledge)
            Case "V"c To "Z"c, "d"c, "e"c
                Delays(DelayCommands.IndexOf(Letter)) = CByte(Value And &HFF)
                Answer(Acknowledge)
            Case "f"c
                SwitchingPoint = Value
                Answer(Acknowledge)
            Case "g"c
                Mode = CByte(Value And &HFF)
                Answer(Acknowledge)
            Case "h"c
                WheelsSwitch = CByte(Value And &HFF)
                Answer(Acknowledge)
            Case "i"c
                StartingPosition = CByte(Value And &HFF)
                Answer(Acknowledge)
            Case "a"c
                ' The landing lights go off in an up cycle and on in a down cycle.
                GearCycle = 2
                Lamps = 0
                Answer(Acknowledge)
            Case "b"c
                GearCycle = 1
                Lamps = 3
                Answer(Acknowledge)
            Case "c"c
                GearCycle = 0
                Answer(Acknowledge)
            Case "o"c
                Lamps = Lamps Or CByte(1)
                Answer(Acknowledge)
            Case "p"c
                Lamps = Lamps And CByte(2)
                Answer(Acknowledge)
            Case "q"c
                Lamps = Lamps Or CByte(2)
                Answer(Acknowledge)
            Case "r"c
                Lamps = Lamps And CByte(1)
                Answer(Acknowledge)
            Case "k"c
                InputReporting = 1
                Answer(Acknowledge)
            Case "l"c
                InputReporting = 0
                Answer(Acknowledge)
            Case "n"c
                ' A restart ends any gear cycle and answers nothing.
                GearCycle = 0
        End Select
    End Sub

    Private Sub Answer(ByVal Reply As Integer)
        Output.WriteByte(CByte(Reply))
        Output.Flush()
    End Sub

    ''' <summary>
    ''' The 55 bytes that "=" answers with; 16-bit values go low byte first.
    ''' </summary>
    Private Function ParameterBlock() As Byte()
        Dim Block(54) As Byte
        Dim i As Integer
        For i = 0 To 13
            Block(2 * i) = CByte(Positions(i) And &HFF)
            Block(2 * i + 1) = CByte((Positions(i) >> 8) And &HFF)
        Next
        Array.Copy(Speeds, 0, Block, 28, 7)
        Array.Copy(Delays, 0, Block, 35, 7)
        Block(42) = CByte(SwitchingPoint And &HFF)
        Block(43) = CByte((SwitchingPoint >> 8) And &HFF)
        Block(44) = Mode
        Block(45) = WheelsSwitch
        Block(46) = StartingPosition
        Block(47) = Lamps
        Block(48) = GearCycle
        Block(49) = InputReporting
        Block(50) = CByte(ControlInput And &HFF)
        Block(51) = CByte((ControlInput >> 8) And &HFF)
        Array.Copy(Version, 0, Block, 52, 3)
        Return Block
    End Function

End Module
