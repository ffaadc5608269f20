''' <summary>
''' A controller version, "major.minor.revision", kept as its three numbers. Changing a number
''' rebuilds the string and raises VersionChanged with it.
''' </summary>
Public Class LGCversion

    Public Event VersionChanged(ByVal Version As String)

    Private mMajorVersion As Integer
    Private mMinorVersion As Integer
    Private mMinorRevision As Integer

    ''' <summary>
    ''' Leaves all three numbers at 0, so Version reads "0.0.0" until a number is set.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' "1.2.345" gives 1, 2 and 345.
    ''' </summary>
    Public Sub New(ByVal Version As String)
        ' Fewer than three parts makes Numbers(2) throw, parts past the third are ignored, and a
        ' part that is not an integer makes Integer.Parse throw.
        Dim Numbers() As String = Version.Split("."c)
        mMajorVersion = Integer.Parse(Numbers(0))
        mMinorVersion = Integer.Parse(Numbers(1))
        mMinorRevision = Integer.Parse(Numbers(2))
    End Sub

    ''' <summary>
    ''' Built afresh on each read, so leading zeros are not kept: "1.02.3" parsed reads back as
    ''' "1.2.3".
    ''' </summary>
    Public ReadOnly Property Version() As String
        Get
            Return mMajorVersion.ToString & "." & mMinorVersion.ToString & "." & mMinorRevision.ToString
        End Get
    End Property

    Public Property MajorVersion() As Integer
        Get
            Return mMajorVersion
        End Get
        Set(ByVal Value As Integer)
            ' An unchanged value raises nothing; setting all three numbers raises up to three
            ' events, each with the string as it stands at that moment.
            If Value <> mMajorVersion Then
                mMajorVersion = Value
                ' The field is stored first, so the string passed already carries the new number.
                RaiseEvent VersionChanged(Version)
            End If
        End Set
    End Property

    Public Property MinorVersion() As Integer
        Get
            Return mMinorVersion
        End Get
        Set(ByVal Value As Integer)
            If Value <> mMinorVersion Then
                mMinorVersion = Value
                RaiseEvent VersionChanged(Version)
            End If
        End Set
    End Property

    Public Property MinorRevision() As Integer
        Get
            Return mMinorRevision
        End Get
        Set(ByVal Value As Integer)
            If Value <> mMinorRevision Then
                mMinorRevision = Value
                RaiseEvent VersionChanged(Version)
            End If
        End Set
    End Property

End Class
