Imports System.IO.Ports

''' <summary>
''' The serial link to the controller. Port n opens the device "COM" &amp; n, and the line settings
''' apply on Open. Every failure of the port throws, and the callers catch it.
''' </summary>
Public Class Rs232

    Public Enum DataParity
        Parity_None = System.IO.Ports.Parity.None
    End Enum

    Public Enum DataStopBit
        StopBit_1 = StopBits.One
    End Enum

    ''' <summary>
    ''' Reads and writes always wait here, so only the non-overlapped mode is offered.
    ''' </summary>
    Public Enum Mode
        NonOverlapped
    End Enum

    ''' <summary>
    ''' How long Read waits for the bytes it asks for.
    ''' </summary>
    Private Const ReadTimeout As Integer = 500

    Private mPort As SerialPort
    Private mInputStream() As Byte

    Public Property Port As Integer
    Public Property BaudRate As Integer
    Public Property Parity As DataParity
    Public Property StopBit As DataStopBit
    Public Property DataBit As Integer
    Public Property WorkingMode As Mode
    ''' <summary>
    ''' The port's read buffer. The port keeps at least its own default size, so a small one never
    ''' cuts a reply short.
    ''' </summary>
    Public Property BufferSize As Integer

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return mPort IsNot Nothing AndAlso mPort.IsOpen
        End Get
    End Property

    ''' <summary>
    ''' The bytes the last Read got: as many as asked for, or fewer, or none when nothing came.
    ''' </summary>
    Public ReadOnly Property InputStream As Byte()
        Get
            Return mInputStream
        End Get
    End Property

    Public Sub Open()
        Close()
        mPort = New SerialPort("COM" & Port.ToString, BaudRate, CType(Parity, System.IO.Ports.Parity), DataBit, CType(StopBit, StopBits))
        mPort.ReadTimeout = ReadTimeout
        If BufferSize > 0 Then mPort.ReadBufferSize = BufferSize
        Try
            mPort.Open()
        Catch
            mPort.Dispose()
            mPort = Nothing
            Throw
        End Try
    End Sub

    Public Sub Close()
        If mPort IsNot Nothing Then
            If mPort.IsOpen Then mPort.Close()
            mPort.Dispose()
            mPort = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Sends each character as the byte that Chr made it from. Input nobody read is dropped first,
    ''' so the next Read gets the answer to this command.
    ''' </summary>
    Public Sub Write(ByVal Data As String)
        Dim Bytes(Data.Length - 1) As Byte
        Dim i As Integer
        For i = 0 To Data.Length - 1
            Bytes(i) = CByte(Asc(Data(i)) And &HFF)
        Next
        mPort.DiscardInBuffer()
        mPort.Write(Bytes, 0, Bytes.Length)
    End Sub

    ''' <summary>
    ''' Waits a short time for Count bytes and leaves what came in InputStream.
    ''' </summary>
    Public Sub Read(ByVal Count As Integer)
        Dim Buffer(Count - 1) As Byte
        Dim Received As Integer = 0
        Try
            Do While Received < Count
                Dim Got As Integer = mPort.Read(Buffer, Received, Count - Received)
                ' Nothing read without a time-out means the device has gone from the port.
                If Got = 0 Then Throw New System.IO.IOException("The port was closed by the device.")
                Received += Got
            Loop
        Catch ex As TimeoutException
            ' Fewer bytes than asked for: InputStream holds those that came.
        End Try
        ReDim Preserve Buffer(Received - 1)
        mInputStream = Buffer
    End Sub

End Class
