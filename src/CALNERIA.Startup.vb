Imports System.Threading
Imports Main.Rs232

Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    Public Sub New()
        MyBase.New()

        ' Set before InitializeComponent, so that the designer's own Text assignments do not mark
        ' the boxes as edited.
        mInitializing = True

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mAppConfig = New CALNERIAAppConfig
        mVersion = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version
        mAppPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' The trailing separator matches what FullToDirName gives for a file in this folder.
        mConfigPath = System.IO.Path.Combine(mAppPath, "config") & System.IO.Path.DirectorySeparatorChar
        mSystemConfigFileName = "LastSavedConfig.xml"
        mUserPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' The help page stands beside the program.
        mHelpPath = mAppPath & System.IO.Path.DirectorySeparatorChar
        mSystemHelpFileName = "CALNERIAManagerHelp.html"

        ' Each landing light indicator stands left of its button.
        PortLandingLight = New Headlight
        PortLandingLight.Location = New Point(24, btnPortLL.Top - 4)
        StbdLandingLight = New Headlight
        StbdLandingLight.Location = New Point(24, btnStbdLL.Top - 4)
        pnlManual.Controls.Add(PortLandingLight)
        pnlManual.Controls.Add(StbdLandingLight)

        ' A three-line servo name stands where the designer put it; each line fewer puts it half a
        ' line lower, so the name stays centred in its 64-pixel panel.
        mServoName3LineLocation = New Point(32, 8)
        mServoName2LineLocation = New Point(32, 8 + txtServo1Name.Font.Height \ 2)
        mServoName1LineLocation = New Point(32, 8 + txtServo1Name.Font.Height)
    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment; without it the file dialogs and other
    ''' COM-based parts fail at run time.
    ''' </summary>
    <System.STAThread()> Public Shared Sub Main()
        ' Blocks until this form closes, which ends the message loop and the program.
        System.Windows.Forms.Application.Run(New CALNERIA)
    End Sub

    ''' <summary>
    ''' Dim at class level makes this Private, so unlike the Friend fields it is not reachable from
    ''' other classes in the assembly.
    ''' </summary>
    Dim WithEvents SerialPort As Rs232
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base teardown runs last, after the owned components are gone.
        MyBase.Dispose(disposing)
    End Sub
#End Region


End Class
