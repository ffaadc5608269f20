''' <summary>
''' The about box: the program's version and the version the controller reported.
''' </summary>
Public Class Splash

    Private mVersion As System.Version
    Private mLGCVersion As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Property Version() As System.Version
        Get
            Return mVersion
        End Get
        Set(ByVal Value As System.Version)
            mVersion = Value
            lblVersion.Text = "Version " & Value.ToString
        End Set
    End Property

    ''' <summary>
    ''' "None" until the controller has been read.
    ''' </summary>
    Public Property LGCVersion() As String
        Get
            Return mLGCVersion
        End Get
        Set(ByVal Value As String)
            mLGCVersion = Value
            lblLGCVersion.Text = "Controller Version " & Value
        End Set
    End Property

End Class
