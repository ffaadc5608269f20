' Keeps the settings for the controllers in one in-memory DataTable of 33 rows, each with an id, a
' Name and a Value column, and gives each setting a fixed row index. The constructor first builds
' the empty rows with MakeConfigTable and then fills in names and default values with
' SetConfigToDefault, and every property depends on that order. Each typed property reads or
' writes the Value cell of its own row as text. Most setters then raise a matching event that
' carries the new string. Properties find their row by position, not by the Name cell, so the row
' order written in SetConfigToDefault is the layout every accessor depends on.
Imports System.Windows.Forms
Imports System
Imports System.Data
Imports System.IO

''' <summary>
''' One instance owns one table at a time. Because ConfigTable can swap that table, any replacement
''' must keep the same 33-row layout, or the properties below read the wrong setting or throw.
''' </summary>
Public Class CALNERIAControllerConfig

    ' this class stores the configurations for each of the CALNERIA controllers (Manager1,2,3
    ' magic numbers should only be stored here, they should not be stored PORTCOMM it is bad juju

    Private mSaveOnExit As Boolean = False
    Private mCommPort As Integer = 1

    ''' <summary>
    ''' Backing store for every setting. It is replaced as a whole through ConfigTable, and nothing
    ''' checks the new table's row count or column names.
    ''' </summary>
    Private mConfigTable As DataTable
    Private mCountsPerMillisecond As Integer
    ''' <summary>
    ''' Holds 1000, the same figure SetConfigToDefault writes as the text "1000" into row 31. The
    ''' CountsPerMillisecond property reads the table, not this field.
    ''' </summary>
    Private mDefaultCountsPerMillisecond As Integer = 1000

    ''' <summary>
    ''' Each event hands listeners the new value exactly as the caller passed it, as a string. It is
    ''' raised only after the table cell has been written, so a handler that reads the property back
    ''' sees the new value.
    ''' </summary>
    Public Delegate Sub WheelsSpeedChangedEventHandler(ByVal Speed As String)
    Public Event WheelsSpeedChanged As WheelsSpeedChangedEventHandler

    Public Delegate Sub Door1DelayChangedEventHandler(ByVal Delay As String)
    Public Event Door1DelayChanged As Door1DelayChangedEventHandler

    Public Delegate Sub Door2DelayChangedEventHandler(ByVal Delay As String)
    Public Event Door2DelayChanged As Door2DelayChangedEventHandler

    Public Delegate Sub Door3DelayChangedEventHandler(ByVal Delay As String)
    Public Event Door3DelayChanged As Door3DelayChangedEventHandler

    Public Delegate Sub Door4DelayChangedEventHandler(ByVal Delay As String)
    Public Event Door4DelayChanged As Door4DelayChangedEventHandler

    Public Delegate Sub Door5DelayChangedEventHandler(ByVal Delay As String)
    Public Event Door5DelayChanged As Door5DelayChangedEventHandler

    Public Delegate Sub Door6DelayChangedEventHandler(ByVal Delay As String)
    Public Event Door6DelayChanged As Door6DelayChangedEventHandler

    Public Delegate Sub WheelsDelayChangedEventHandler(ByVal Delay As String)
    Public Event WheelsDelayChanged As WheelsDelayChangedEventHandler

    Public Delegate Sub ModeChangedEventHandler(ByVal Mode As String)
    Public Event ModeChanged As ModeChangedEventHandler

    Public Delegate Sub Door1OpenPositionChangedEventHandler(ByVal Position As String)
    Public Event Door1OpenPositionChanged As Door1OpenPositionChangedEventHandler

    Public Delegate Sub WheelsSwitchChangedEventHandler(ByVal WheelsSwitch As String)
    Public Event WheelsSwitchChanged As WheelsSwitchChangedEventHandler

    Public Delegate Sub SetPointChangedEventHandler(ByVal SetPoint As String)
    Public Event SetPointChanged As SetPointChangedEventHandler

    Public Delegate Sub InitialPositionChangedEventHandler(ByVal InitialPositionDown As String)
    Public Event InitialPositionChanged As InitialPositionChangedEventHandler

    Public Delegate Sub Door6SpeedChangedEventHandler(ByVal Speed As String)
    Public Event Door6SpeedChanged As Door6SpeedChangedEventHandler

    Public Delegate Sub Door5SpeedChangedEventHandler(ByVal Speed As String)
    Public Event Door5SpeedChanged As Door5SpeedChangedEventHandler

    Public Delegate Sub Door1ClosedPositionChangedEventHandler(ByVal Position As String)
    Public Event Door1ClosedPositionChanged As Door1ClosedPositionChangedEventHandler

    Public Delegate Sub Door4SpeedChangedEventHandler(ByVal Speed As String)
    Public Event Door4SpeedChanged As Door4SpeedChangedEventHandler

    Public Delegate Sub Door3SpeedChangedEventHandler(ByVal Speed As String)
    Public Event Door3SpeedChanged As Door3SpeedChangedEventHandler

    Public Delegate Sub Door2SpeedChangedEventHandler(ByVal Speed As String)
    Public Event Door2SpeedChanged As Door2SpeedChangedEventHandler

    Public Delegate Sub Door1SpeedChangedEventHandler(ByVal Speed As String)
    Public Event Door1SpeedChanged As Door1SpeedChangedEventHandler

    Public Delegate Sub WheelsUpPositionChangedEventHandler(ByVal Position As String)
    Public Event WheelsUpPositionChanged As WheelsUpPositionChangedEventHandler

    Public Delegate Sub WheelsDownPositionChangedEventHandler(ByVal Position As String)
    Public Event WheelsDownPositionChanged As WheelsDownPositionChangedEventHandler

    Public Delegate Sub Door2OpenPositionChangedEventHandler(ByVal Position As String)
    Public Event Door2OpenPositionChanged As Door2OpenPositionChangedEventHandler

    Public Delegate Sub Door6ClosedPositionChangedEventHandler(ByVal Position As String)
    Public Event Door6ClosedPositionChanged As Door6ClosedPositionChangedEventHandler

    Public Delegate Sub Door6OpenPositionChangedEventHandler(ByVal Position As String)
    Public Event Door6OpenPositionChanged As Door6OpenPositionChangedEventHandler

    Public Delegate Sub Door2ClosedPositionChangedEventHandler(ByVal Position As String)
    Public Event Door2ClosedPositionChanged As Door2ClosedPositionChangedEventHandler

    Public Delegate Sub Door5ClosedPositionChangedEventHandler(ByVal Position As String)
    Public Event Door5ClosedPositionChanged As Door5ClosedPositionChangedEventHandler

    Public Delegate Sub Door5OpenPositionChangedEventHandler(ByVal Position As String)
    Public Event Door5OpenPositionChanged As Door5OpenPositionChangedEventHandler

    Public Delegate Sub Door3OpenPositionChangedEventHandler(ByVal Position As String)
    Public Event Door3OpenPositionChanged As Door3OpenPositionChangedEventHandler

    Public Delegate Sub Door4ClosedPositionChangedEventHandler(ByVal Position As String)
    Public Event Door4ClosedPositionChanged As Door4ClosedPositionChangedEventHandler

    Public Delegate Sub Door3ClosedPositionChangedEventHandler(ByVal Position As String)
    Public Event Door3ClosedPositionChanged As Door3ClosedPositionChangedEventHandler

    Public Delegate Sub Door4OpenPositionChangedEventHandler(ByVal Position As String)
    Public Event Door4OpenPositionChanged As Door4OpenPositionChangedEventHandler

    Sub New()
        ' Must run before SetConfigToDefault, which indexes rows 0 to 32. Those rows exist only
        ' once this call has added them.
        mConfigTable = MakeConfigTable()
        ' SetConfigToDefault fills in and returns the very table it was given, so this assignment
        ' keeps the same object. A new instance therefore always starts out holding the default
        ' values.
        mConfigTable = SetConfigToDefault(mConfigTable)
    End Sub

    Sub Save()
    End Sub


    ''' <summary>
    ''' Builds a new table named ControllerSettings with 33 rows whose id equals the row position (0
    ''' to 32). Name and Value stay DBNull until SetConfigToDefault fills them, so a property read
    ''' before that returns an empty string, since DBNull converts to empty text.
    ''' </summary>
    Public Function MakeConfigTable() As DataTable
        Dim Column As DataColumn
        Dim Row As DataRow
        Dim Table As New Data.DataTable("ControllerSettings")
        Dim i As Integer

        Column = New Data.DataColumn()
        ' Type.GetType with the full name "System.Int32" resolves to the Int32 type. The id column
        ' is not unique and no accessor uses it, so lookups depend on row position alone.
        Column.DataType = System.Type.GetType("System.Int32")
        Column.ColumnName = "id"
        Column.ReadOnly = False
        Column.Unique = False
        ' Add the Column to the DataColumnCollection.
        Table.Columns.Add(Column)

        Column = New Data.DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Name"
        Column.AutoIncrement = False
        Column.Caption = "Name"
        Column.ReadOnly = False
        Column.Unique = False
        ' Add the column to the table.
        Table.Columns.Add(Column)

        Column = New Data.DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        ' Every setting, whether numeric, decimal or boolean, is stored as text in this column,
        ' and this class never parses it. Type checking falls to whoever reads the properties.
        Column.ColumnName = "Value"
        Column.AutoIncrement = False
        Column.Caption = "Value"
        Column.ReadOnly = False
        Column.Unique = False
        ' Add the column to the table.
        Table.Columns.Add(Column)

        ' The bounds are inclusive, so the loop adds 33 rows, one for each index that
        ' SetConfigToDefault and the properties use. With fewer rows, the higher indexes would
        ' throw an index-out-of-range error.
        For i = 0 To 32
            Row = Table.NewRow()
            Row("id") = i
            Table.Rows.Add(Row)
        Next i

        Return Table
    End Function

    ' set default values and strings
    Public Function SetConfigToDefault(ByVal Table As DataTable) As DataTable
        ' Needs at least 33 rows, and it overwrites whatever each row held. Calling it on a filled
        ' table therefore resets every setting. The layout is: rows 0 to 11 are open/closed pairs
        ' for doors 1 to 6, 12 and 13 are the wheels positions, 14 to 20 the speeds, 21 to 27 the
        ' delays, and 28 to 32 single settings. Moving a line here without changing the matching
        ' property's index makes that property read a different setting.
        Table.Rows(0)("Name") = "Door1OpenPosition"
        Table.Rows(0)("Value") = "50"

        Table.Rows(1)("Name") = "Door1ClosedPosition"
        Table.Rows(1)("Value") = "50"

        Table.Rows(2)("Name") = "Door2OpenPosition"
        Table.Rows(2)("Value") = "50"

        Table.Rows(3)("Name") = "Door2ClosedPosition"
        Table.Rows(3)("Value") = "50"

        Table.Rows(4)("Name") = "Door3OpenPosition"
        Table.Rows(4)("Value") = "50"

        Table.Rows(5)("Name") = "Door3ClosedPosition"
        Table.Rows(5)("Value") = "50"

        Table.Rows(6)("Name") = "Door4OpenPosition"
        Table.Rows(6)("Value") = "50"

        Table.Rows(7)("Name") = "Door4ClosedPosition"
        Table.Rows(7)("Value") = "50"

        Table.Rows(8)("Name") = "Door5OpenPosition"
        Table.Rows(8)("Value") = "50"

        Table.Rows(9)("Name") = "Door5ClosedPosition"
        Table.Rows(9)("Value") = "50"

        Table.Rows(10)("Name") = "Door6OpenPosition"
        Table.Rows(10)("Value") = "50"

        Table.Rows(11)("Name") = "Door6ClosedPosition"
        Table.Rows(11)("Value") = "50"

        ' The wheels down/up pair follows the door pairs, so door N's open row is 2*(N-1) and its
        ' closed row is 2*(N-1)+1. For example, door 4 uses rows 6 and 7.
        Table.Rows(12)("Name") = "WheelsDownPosition"
        Table.Rows(12)("Value") = "50"

        Table.Rows(13)("Name") = "WheelsUpPosition"
        Table.Rows(13)("Value") = "50"

        ' Speeds take rows 14 to 19 for doors 1 to 6, which is 13+N for door N. All default to
        ' "10", while WheelsSpeed in row 20 defaults to "25".
        Table.Rows(14)("Name") = "Door1Speed"
        Table.Rows(14)("Value") = "10"

        Table.Rows(15)("Name") = "Door2Speed"
        Table.Rows(15)("Value") = "10"

        Table.Rows(16)("Name") = "Door3Speed"
        Table.Rows(16)("Value") = "10"

        Table.Rows(17)("Name") = "Door4Speed"
        Table.Rows(17)("Value") = "10"

        Table.Rows(18)("Name") = "Door5Speed"
        Table.Rows(18)("Value") = "10"

        Table.Rows(19)("Name") = "Door6Speed"
        Table.Rows(19)("Value") = "10"

        Table.Rows(20)("Name") = "WheelsSpeed"
        Table.Rows(20)("Value") = "25"

        ' Delays take rows 21 to 26 for doors 1 to 6, which is 20+N. They are stored as the text
        ' "0.1", so the decimal point stays as written whatever the current culture.
        Table.Rows(21)("Name") = "Door1Delay"
        Table.Rows(21)("Value") = "0.1"

        Table.Rows(22)("Name") = "Door2Delay"
        Table.Rows(22)("Value") = "0.1"

        Table.Rows(23)("Name") = "Door3Delay"
        Table.Rows(23)("Value") = "0.1"

        Table.Rows(24)("Name") = "Door4Delay"
        Table.Rows(24)("Value") = "0.1"

        Table.Rows(25)("Name") = "Door5Delay"
        Table.Rows(25)("Value") = "0.1"

        Table.Rows(26)("Name") = "Door6Delay"
        Table.Rows(26)("Value") = "0.1"

        Table.Rows(27)("Name") = "WheelsDelay"
        Table.Rows(27)("Value") = "2.5"

        ' From here on, each row holds one setting with no door number.
        Table.Rows(28)("Name") = "SetPoint"
        Table.Rows(28)("Value") = "50"

        Table.Rows(29)("Name") = "Mode"
        Table.Rows(29)("Value") = "1"

        Table.Rows(30)("Name") = "WheelsSwitch"
        Table.Rows(30)("Value") = "0"

        Table.Rows(31)("Name") = "CountsPerMillisecond"
        ' The text "1000" matches the number held in mDefaultCountsPerMillisecond.
        Table.Rows(31)("Value") = "1000"

        Table.Rows(32)("Name") = "InitialPositionDown"
        ' Stored as "True", the same casing Boolean.ToString produces.
        Table.Rows(32)("Value") = "True"

        Return Table

    End Function

    ''' <summary>
    ''' Set stores the caller's table reference as it is. From then on, every property reads and
    ''' writes that table, and rows 0 to 32 and the Value column must exist in it.
    ''' </summary>
    Public Property ConfigTable() As DataTable
        Get
            ConfigTable = mConfigTable
        End Get
        Set(ByVal Value As DataTable)
            mConfigTable = Value
        End Set
    End Property

    ''' <summary>
    ''' Door1OpenPosition is the only property that wraps its accessors in Try. A failure in reading
    ''' or writing row 0, such as a missing row or column after ConfigTable was replaced, reaches
    ''' the caller as a new Exception carrying a corrupt-config message. The original exception is
    ''' not attached as its inner exception.
    ''' </summary>
    Public Property Door1OpenPosition() As String
        Get

            Try
                ' Row 0 is door 1's open position and defaults to "50".
                Door1OpenPosition = ConfigTable.Rows(0)("Value").ToString()
            Catch ex As Exception
                Door1OpenPosition = DefaultServoPosition
                Throw New Exception("Config file is corrupt. Using default center position for door 1.")
            End Try
        End Get
        Set(ByVal Value As String)
            Try
                ConfigTable.Rows(0)("Value") = Value
                ' This raise sits inside the Try, so the event fires only when the write
                ' succeeded. An exception thrown by a handler is also caught and reported as the
                ' same corrupt-config message.
                RaiseEvent Door1OpenPositionChanged(Value)
            Catch ex As Exception
                Throw New Exception("Config file is corrupt. Cannot set door 1 position.")
            End Try
        End Set
    End Property

    ''' <summary>
    ''' From here to the end, the properties follow the same pattern without Try. An out-of-range
    ''' row or a missing column throws straight to the caller.
    ''' </summary>
    Public Property Door1ClosedPosition() As String
        Get
            Door1ClosedPosition = ConfigTable.Rows(1)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ' Passing Nothing fails at Value.ToString() before the write, so the cell is left
            ' unchanged and no event is raised.
            ConfigTable.Rows(1)("Value") = Value.ToString()
            RaiseEvent Door1ClosedPositionChanged(Value)
        End Set
    End Property

    Public Property Door2OpenPosition() As String
        Get
            Door2OpenPosition = ConfigTable.Rows(2)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ' Row 2 holds door 2's open position, which fits the 2*(N-1) rule for N = 2.
            ConfigTable.Rows(2)("Value") = Value.ToString()
            RaiseEvent Door2OpenPositionChanged(Value)
        End Set
    End Property

    Public Property Door2ClosedPosition() As String
        Get
            Door2ClosedPosition = ConfigTable.Rows(3)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(3)("Value") = Value.ToString()
            RaiseEvent Door2ClosedPositionChanged(Value)
        End Set
    End Property

    Public Property Door3OpenPosition() As String
        Get
            Door3OpenPosition = ConfigTable.Rows(4)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(4)("Value") = Value.ToString()
            RaiseEvent Door3OpenPositionChanged(Value)
        End Set
    End Property

    Public Property Door3ClosedPosition() As String
        Get
            Door3ClosedPosition = ConfigTable.Rows(5)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(5)("Value") = Value.ToString()
            RaiseEvent Door3ClosedPositionChanged(Value)
        End Set
    End Property

    Public Property Door4OpenPosition() As String
        Get
            Door4OpenPosition = ConfigTable.Rows(6)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(6)("Value") = Value.ToString()
            RaiseEvent Door4OpenPositionChanged(Value)
        End Set
    End Property

    Public Property Door4ClosedPosition() As String
        Get
            Door4ClosedPosition = ConfigTable.Rows(7)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(7)("Value") = Value.ToString()
            RaiseEvent Door4ClosedPositionChanged(Value)
        End Set
    End Property

    Public Property Door5OpenPosition() As String
        Get
            Door5OpenPosition = ConfigTable.Rows(8)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ' Row 8 is 2*(5-1), the open position for door 5, and its closed position follows in
            ' row 9.
            ConfigTable.Rows(8)("Value") = Value.ToString()
            RaiseEvent Door5OpenPositionChanged(Value)
        End Set
    End Property

    Public Property Door5ClosedPosition() As String
        Get
            Door5ClosedPosition = ConfigTable.Rows(9)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(9)("Value") = Value.ToString()
            RaiseEvent Door5ClosedPositionChanged(Value)
        End Set
    End Property

    Public Property Door6OpenPosition() As String
        Get
            Door6OpenPosition = ConfigTable.Rows(10)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(10)("Value") = Value.ToString()
            RaiseEvent Door6OpenPositionChanged(Value)
        End Set
    End Property

    Public Property Door6ClosedPosition() As String
        Get
            Door6ClosedPosition = ConfigTable.Rows(11)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(11)("Value") = Value.ToString()
            RaiseEvent Door6ClosedPositionChanged(Value)
        End Set
    End Property

    ''' <summary>
    ''' Row 12 comes directly after door 6's closed position in row 11.
    ''' </summary>
    Public Property WheelsDownPosition() As String
        Get
            WheelsDownPosition = ConfigTable.Rows(12)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(12)("Value") = Value.ToString()
            RaiseEvent WheelsDownPositionChanged(Value)
        End Set
    End Property

    Public Property WheelsUpPosition() As String
        Get
            WheelsUpPosition = ConfigTable.Rows(13)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(13)("Value") = Value.ToString()
            RaiseEvent WheelsUpPositionChanged(Value)
        End Set
    End Property

    Public Property Door1Speed() As String
        Get
            ' Row 14 is 13+1, door 1's speed. Reading it returns text such as "10", not a number.
            Door1Speed = ConfigTable.Rows(14)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(14)("Value") = Value.ToString()
            RaiseEvent Door1SpeedChanged(Value)
        End Set
    End Property

    Public Property Door2Speed() As String
        Get
            Door2Speed = ConfigTable.Rows(15)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(15)("Value") = Value.ToString()
            RaiseEvent Door2SpeedChanged(Value)
        End Set
    End Property

    Public Property Door3Speed() As String
        Get
            Door3Speed = ConfigTable.Rows(16)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(16)("Value") = Value.ToString()
            RaiseEvent Door3SpeedChanged(Value)
        End Set
    End Property

    Public Property Door4Speed() As String
        Get
            Door4Speed = ConfigTable.Rows(17)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(17)("Value") = Value.ToString()
            RaiseEvent Door4SpeedChanged(Value)
        End Set
    End Property

    Public Property Door5Speed() As String
        Get
            Door5Speed = ConfigTable.Rows(18)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(18)("Value") = Value.ToString()
            RaiseEvent Door5SpeedChanged(Value)
        End Set
    End Property

    Public Property Door6Speed() As String
        Get
            Door6Speed = ConfigTable.Rows(19)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(19)("Value") = Value.ToString()
            RaiseEvent Door6SpeedChanged(Value)
        End Set
    End Property

    Public Property WheelsSpeed() As String
        Get
            ' Row 20 holds the wheels speed, which defaults to "25" rather than the doors' "10".
            WheelsSpeed = ConfigTable.Rows(20)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(20)("Value") = Value.ToString()
            RaiseEvent WheelsSpeedChanged(Value)
        End Set
    End Property

    Public Property Door1Delay() As String
        Get
            ' Row 21 is 20+1, door 1's delay. The value is text such as "0.1".
            Door1Delay = ConfigTable.Rows(21)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(21)("Value") = Value.ToString()
            RaiseEvent Door1DelayChanged(Value)
        End Set
    End Property

    Public Property Door2Delay() As String
        Get
            Door2Delay = ConfigTable.Rows(22)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(22)("Value") = Value.ToString()
            RaiseEvent Door2DelayChanged(Value)
        End Set
    End Property

    Public Property Door3Delay() As String
        Get
            Door3Delay = ConfigTable.Rows(23)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(23)("Value") = Value.ToString()
            RaiseEvent Door3DelayChanged(Value)
        End Set
    End Property

    Public Property Door4Delay() As String
        Get
            Door4Delay = ConfigTable.Rows(24)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(24)("Value") = Value.ToString()
            RaiseEvent Door4DelayChanged(Value)
        End Set
    End Property

    Public Property Door5Delay() As String
        Get
            Door5Delay = ConfigTable.Rows(25)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(25)("Value") = Value.ToString()
            RaiseEvent Door5DelayChanged(Value)
        End Set
    End Property

    Public Property Door6Delay() As String
        Get
            Door6Delay = ConfigTable.Rows(26)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(26)("Value") = Value.ToString()
            RaiseEvent Door6DelayChanged(Value)
        End Set
    End Property

    Public Property WheelsDelay() As String
        Get
            ' Row 27 holds the wheels delay, which defaults to "2.5".
            WheelsDelay = ConfigTable.Rows(27)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(27)("Value") = Value.ToString()
            RaiseEvent WheelsDelayChanged(Value)
        End Set
    End Property

    Public Property SetPoint() As String
        Get
            SetPoint = ConfigTable.Rows(28)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(28)("Value") = Value.ToString()
            RaiseEvent SetPointChanged(Value)
        End Set
    End Property

    Public Property Mode() As String
        Get
            ' Row 29 holds the mode, which defaults to "1". Any string is accepted here without
            ' checking.
            Mode = ConfigTable.Rows(29)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(29)("Value") = Value.ToString()
            RaiseEvent ModeChanged(Value)
        End Set
    End Property

    Public Property WheelsSwitch() As String
        Get
            ' Row 30 defaults to "0".
            WheelsSwitch = ConfigTable.Rows(30)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(30)("Value") = Value.ToString()
            RaiseEvent WheelsSwitchChanged(Value)
        End Set
    End Property

    ''' <summary>
    ''' This is the one setter that raises no event, so listeners are not told when this value
    ''' changes.
    ''' </summary>
    Public Property CountsPerMillisecond() As String
        Get
            CountsPerMillisecond = ConfigTable.Rows(31)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(31)("Value") = Value.ToString()
        End Set
    End Property

    ''' <summary>
    ''' Row 32, named InitialPositionDown in the table, with a default of "True". Setting it raises
    ''' InitialPositionChanged.
    ''' </summary>
    Public Property InitialDown() As String
        Get
            ' Reads row 32, whose Name cell is InitialPositionDown, not the property's own name.
            ' Callers get text such as "True" and must parse it themselves.
            InitialDown = ConfigTable.Rows(32)("Value").ToString()
        End Get
        Set(ByVal Value As String)
            ConfigTable.Rows(32)("Value") = Value.ToString()
            RaiseEvent InitialPositionChanged(Value)
        End Set
    End Property

    ''' <summary>
    ''' Returns the constant "50", the same text SetConfigToDefault uses for rows 0 to 13. It is
    ''' computed on each read and never written to the table.
    ''' </summary>
    Public ReadOnly Property DefaultServoPosition() As String
        Get
            DefaultServoPosition = "50"
        End Get
    End Property

End Class
