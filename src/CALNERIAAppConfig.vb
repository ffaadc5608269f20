' Keeps the application's settings as text in a 16-row name/value DataTable and exposes them as
' typed properties. The constructor builds the empty table and then fills it with defaults. Each
' property reads or writes the Value cell of a fixed row index, so the row order set by
' SetConfigToDefault is what ties a property to its setting; the Name column is never consulted.
' Boolean and Decimal properties parse the stored text on every read, so text that does not parse
' makes the getter throw. A table assigned through ConfigTable must keep the same row order and at
' least 16 rows.
Option Strict On
Option Explicit On
Imports System.Xml.Serialization
Imports System.Xml
Imports System.io


Public Class CALNERIAAppConfig


    Private mConfigFileName As String
    Private mSaveOnExit As Boolean
    Private mCommPort As Int16
    ''' <summary>
    ''' Backing store for every setting property; it is replaced as a whole when ConfigTable is set.
    ''' </summary>
    Private mConfigTable As DataTable


    'Limits on config setting
    Private mLowSpeedLimit As Decimal
    Private mHighSpeedLimit As Decimal
    Private mLowDelayLimit As Decimal
    Private mHighDelayLimit As Decimal
    Private mLowPositionLimit As Decimal
    Private mHighPositionLimit As Decimal

    ''' <summary>
    ''' Order matters: SetConfigToDefault indexes rows 0 to 15, so it can only run after
    ''' MakeConfigTable has added them.
    ''' </summary>
    Public Sub New()
        'Create Config table with Column headers
        mConfigTable = MakeConfigTable()

        ' SetConfigToDefault edits the table it is given and returns that same table, so this
        ' assignment leaves the reference unchanged.
        mConfigTable = SetConfigToDefault(mConfigTable)

    End Sub

    ''' <summary>
    ''' Builds the schema and rows only: id holds each row's index, while Name and Value stay DBNull
    ''' until SetConfigToDefault or a caller fills them. A DBNull Value reads back as an empty
    ''' string through ToString, which the String properties return as is but Boolean.Parse and
    ''' Decimal.Parse reject.
    ''' </summary>
    Public Function MakeConfigTable() As DataTable


        Dim Table As New DataTable("AppSettings")
        'Create ID column
        Dim myDataColumn As DataColumn
        myDataColumn = New DataColumn
        myDataColumn.DataType = System.Type.GetType("System.Int32")
        myDataColumn.ColumnName = "id"
        myDataColumn.AutoIncrement = False
        myDataColumn.ReadOnly = False
        ' Unique is off, so nothing stops two rows sharing an id; the properties never look rows
        ' up by id anyway.
        myDataColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        Table.Columns.Add(myDataColumn)


        myDataColumn = New DataColumn
        myDataColumn.DataType = System.Type.GetType("System.String")
        myDataColumn.ColumnName = "Name"
        myDataColumn.AutoIncrement = False
        myDataColumn.Caption = "Name"
        myDataColumn.ReadOnly = False
        myDataColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        Table.Columns.Add(myDataColumn)


        myDataColumn = New DataColumn
        myDataColumn.DataType = System.Type.GetType("System.String")
        myDataColumn.ColumnName = "Value"
        myDataColumn.AutoIncrement = False
        myDataColumn.Caption = "Value"
        myDataColumn.ReadOnly = False
        myDataColumn.Unique = False
        ' Add the Column to the DataColumnCollection.
        Table.Columns.Add(myDataColumn)

        Dim i As Integer
        ' The 16 rows cover indexes 0 to 15 used by the properties; with fewer rows, the
        ' higher-numbered properties would throw on access.
        For i = 0 To 15
            'Make 16 rows for a 16 servo mixer
            Dim row As Data.DataRow = Table.NewRow
            row("id") = i
            ' Insert the row into the table.
            Table.Rows.Add(row)
        Next

        Return Table

    End Function

    ''' <summary>
    ''' Overwrites rows 0 to 15 with the stock names and values and returns the table it was given.
    ''' The Name text is only a label, because a row's setting is fixed by its position, so
    ''' reordering these assignments would rebind the properties.
    ''' </summary>
    Public Function SetConfigToDefault(ByVal Table As DataTable) As DataTable
        Table.Rows(0)("Name") = "ConfigFileName"
        Table.Rows(0)("Value") = "LastSavedConfig.xml"

        Table.Rows(1)("Name") = "SaveOnExit"
        Table.Rows(1)("Value") = "True"

        Table.Rows(2)("Name") = "CommPort"
        Table.Rows(2)("Value") = "1"

        ' Limit defaults are written as invariant text, so "-40" below reads back as -40 and
        ' "20.0" as 20.0.
        Table.Rows(3)("Name") = "LowSpeedLimit"
        Table.Rows(3)("Value") = "1"

        Table.Rows(4)("Name") = "HighSpeedLimit"
        Table.Rows(4)("Value") = "200"

        Table.Rows(5)("Name") = "LowDelayLimit"
        Table.Rows(5)("Value") = "0"

        Table.Rows(6)("Name") = "HighDelayLimit"
        Table.Rows(6)("Value") = "20.0"

        Table.Rows(7)("Name") = "LowPositionLimit"
        Table.Rows(7)("Value") = "-40"

        Table.Rows(8)("Name") = "HighPositionLimit"
        Table.Rows(8)("Value") = "140"

        Table.Rows(9)("Name") = "Servo1Name"
        Table.Rows(9)("Value") = "Door 1"

        Table.Rows(10)("Name") = "Servo2Name"
        Table.Rows(10)("Value") = "Door 2"

        Table.Rows(11)("Name") = "Servo3Name"
        Table.Rows(11)("Value") = "Door 3"

        Table.Rows(12)("Name") = "Servo4Name"
        Table.Rows(12)("Value") = "Door 4"

        Table.Rows(13)("Name") = "Servo5Name"
        Table.Rows(13)("Value") = "Door 5"

        Table.Rows(14)("Name") = "Servo6Name"
        Table.Rows(14)("Value") = "Door 6"

        Table.Rows(15)("Name") = "Servo7Name"
        ' Row 15 backs Servo7Name; its default is the only servo name not of the form "Door n".
        Table.Rows(15)("Value") = "Wheels"

        Return Table

    End Function

    ''' <summary>
    ''' Returns an empty string while the cell is DBNull.
    ''' </summary>
    Public Property ConfigFileName() As String
        Get
            Return ConfigTable.Rows(0)("Value").ToString
        End Get
        Set(ByVal value As String)
            ConfigTable.Rows(0)("Value") = value
        End Set
    End Property

    Public Property SaveOnExit() As Boolean
        Get
            ' Boolean.Parse ignores case and surrounding white space, so "True", "true" and "
            ' false " all read, while any other text throws FormatException. The setter always
            ' writes "True" or "False".
            Return Boolean.Parse(ConfigTable.Rows(1)("Value").ToString)
        End Get
        Set(ByVal value As Boolean)
            ConfigTable.Rows(1)("Value") = value.ToString
        End Set
    End Property

    ''' <summary>
    ''' Kept and returned as text, so the default comes back as "1" rather than a number.
    ''' </summary>
    Public Property CommPort() As String
        Get
            Return ConfigTable.Rows(2)("Value").ToString
        End Get
        Set(ByVal value As String)
            ConfigTable.Rows(2)("Value") = value
        End Set
    End Property

    ''' <summary>
    ''' Replacing the table swaps every setting at once; the new table is not checked, so its rows
    ''' must already follow the 0 to 15 layout.
    ''' </summary>
    Public Property ConfigTable() As DataTable
        Get
            Return mConfigTable
        End Get
        Set(ByVal value As DataTable)
            mConfigTable = value
        End Set
    End Property

    ''' <summary>
    ''' Limits are stored as text with a '.' for decimals, whatever the culture, as the defaults
    ''' are. Writing with "##0.#" keeps at most one decimal, so 12.34 is stored as "12.3" and 199.96
    ''' as "200".
    ''' </summary>
    Public Property LowSpeedLimit() As Decimal
        Get
            Return Decimal.Parse(ConfigTable.Rows(3)("Value").ToString, Globalization.CultureInfo.InvariantCulture)
        End Get
        Set(ByVal value As Decimal)
            ConfigTable.Rows(3)("Value") = value.ToString("##0.#", Globalization.CultureInfo.InvariantCulture)
        End Set
    End Property

    ''' <summary>
    ''' Same storage rule as LowSpeedLimit, for row 4; the default "200" reads as 200.
    ''' </summary>
    Public Property HighSpeedLimit() As Decimal
        Get
            Return Decimal.Parse(ConfigTable.Rows(4)("Value").ToString, Globalization.CultureInfo.InvariantCulture)
        End Get
        Set(ByVal value As Decimal)
            ConfigTable.Rows(4)("Value") = value.ToString("##0.#", Globalization.CultureInfo.InvariantCulture)
        End Set
    End Property

    ''' <summary>
    ''' Row 5; setting 2.26 writes "2.3", which then reads back as 2.3.
    ''' </summary>
    Public Property LowDelayLimit() As Decimal
        Get
            Return Decimal.Parse(ConfigTable.Rows(5)("Value").ToString, Globalization.CultureInfo.InvariantCulture)
        End Get
        Set(ByVal value As Decimal)
            ConfigTable.Rows(5)("Value") = value.ToString("##0.#", Globalization.CultureInfo.InvariantCulture)
        End Set
    End Property

    ''' <summary>
    ''' Reading the default "20.0" gives 20.0, but setting 20 writes "20", because "##0.#" drops an
    ''' empty decimal place.
    ''' </summary>
    Public Property HighDelayLimit() As Decimal
        Get
            Return Decimal.Parse(ConfigTable.Rows(6)("Value").ToString, Globalization.CultureInfo.InvariantCulture)
        End Get
        Set(ByVal value As Decimal)
            ConfigTable.Rows(6)("Value") = value.ToString("##0.#", Globalization.CultureInfo.InvariantCulture)
        End Set
    End Property
    ''' <summary>
    ''' Negative limits round-trip: -40 is written as "-40", with the sign placed before the digits.
    ''' </summary>
    Public Property LowPositionLimit() As Decimal
        Get
            Return Decimal.Parse(ConfigTable.Rows(7)("Value").ToString, Globalization.CultureInfo.InvariantCulture)
        End Get
        Set(ByVal value As Decimal)
            ConfigTable.Rows(7)("Value") = value.ToString("##0.#", Globalization.CultureInfo.InvariantCulture)
        End Set
    End Property

    ''' <summary>
    ''' Row 8; the default "140" reads as 140.
    ''' </summary>
    Public Property HighPositionLimit() As Decimal
        Get
            Return Decimal.Parse(ConfigTable.Rows(8)("Value").ToString, Globalization.CultureInfo.InvariantCulture)
        End Get
        Set(ByVal value As Decimal)
            ConfigTable.Rows(8)("Value") = value.ToString("##0.#", Globalization.CultureInfo.InvariantCulture)
        End Set
    End Property

    ''' <summary>
    ''' Servo names are free text in rows 9 to 15; any string, including an empty one, is stored
    ''' unchecked.
    ''' </summary>
    Public Property Servo1Name() As String
        Get
            Return ConfigTable.Rows(9)("Value").ToString
        End Get
        Set(ByVal value As String)
            ConfigTable.Rows(9)("Value") = value
        End Set
    End Property

    Public Property Servo2Name() As String
        Get
            Return ConfigTable.Rows(10)("Value").ToString
        End Get
        Set(ByVal value As String)
            ConfigTable.Rows(10)("Value") = value
        End Set
    End Property

    Public Property Servo3Name() As String
        Get
            Return ConfigTable.Rows(11)("Value").ToString
        End Get
        Set(ByVal value As String)
            ConfigTable.Rows(11)("Value") = value
        End Set
    End Property

    Public Property Servo4Name() As String
        Get
            Return ConfigTable.Rows(12)("Value").ToString
        End Get
        Set(ByVal value As String)
            ConfigTable.Rows(12)("Value") = value
        End Set
    End Property

    Public Property Servo5Name() As String
        Get
            Return ConfigTable.Rows(13)("Value").ToString
        End Get
        Set(ByVal value As String)
            ConfigTable.Rows(13)("Value") = value
        End Set
    End Property

    Public Property Servo6Name() As String
        Get
            Return ConfigTable.Rows(14)("Value").ToString
        End Get
        Set(ByVal value As String)
            ConfigTable.Rows(14)("Value") = value
        End Set
    End Property

    ''' <summary>
    ''' Row 15 is the last row, so this property fails unless the table has all 16 rows.
    ''' </summary>
    Public Property Servo7Name() As String
        Get
            Return ConfigTable.Rows(15)("Value").ToString
        End Get
        Set(ByVal value As String)
            ConfigTable.Rows(15)("Value") = value
        End Set
    End Property

End Class
