' Defines the state behind a Windows Forms window as one part of the partial CALNERIA class:
' private bookkeeping fields, plus the Friend WithEvents controls, timers, dialogs and helper
' objects the window uses. Every field here is an instance member, so methods in any part of the
' partial class read and write the same values on one form instance. Flags, counters, strings and
' buffers start at the language defaults (False, 0, Nothing) until code elsewhere in the class
' assigns them. Because controls and helpers are declared WithEvents, methods in any part can
' attach to their events with Handles clauses instead of AddHandler calls.
Partial Public Class CALNERIA
	Inherits System.Windows.Forms.Form

#Region "Private Dim's"
	''' <summary>
	''' Version compares component by component (major, minor, build, revision); the field is
	''' Nothing until assigned, so any use before then meets a null reference.
	''' </summary>
	Private mVersion As System.Version
	''' <summary>
	''' Graphics implements IDisposable, and the instance held here wraps an unmanaged drawing
	''' surface that stays held until Dispose is called on it.
	''' </summary>
	Private myGraphics As Graphics
	Private mAppConfig As CALNERIAAppConfig
    ''' <summary>
    ''' A 16-bit signed value, so it can hold -32768 through 32767; it starts at 0 before any
    ''' assignment.
    ''' </summary>
    Private mCommPort As Short
    ''' <summary>
    ''' Two independent Booleans, both starting False; no declaration links one to the other, so
    ''' each has to be set on its own.
    ''' </summary>
    Private mPortLL As Boolean
    Private mStbdLL As Boolean
    ''' <summary>
    ''' Each IsDirty field is a separate Boolean that starts False, so a new form begins with no
    ''' setting marked. The set is one set point, an open and a closed position for Door1 through
    ''' Door6, down and up positions for the wheels, then speed and delay for Door1 through Door7
    ''' plus the wheels; a new setting needs its own flag here.
    ''' </summary>
    Private mSetPointIsDirty As Boolean
    Private mDoor1OpenPositionIsDirty As Boolean
    Private mDoor1ClosedPositionIsDirty As Boolean
    Private mDoor2OpenPositionIsDirty As Boolean
    Private mDoor2ClosedPositionIsDirty As Boolean
    Private mDoor3OpenPositionIsDirty As Boolean
    Private mDoor3ClosedPositionIsDirty As Boolean
    Private mDoor4OpenPositionIsDirty As Boolean
    Private mDoor4ClosedPositionIsDirty As Boolean
    Private mDoor5OpenPositionIsDirty As Boolean
    Private mDoor5ClosedPositionIsDirty As Boolean
    Private mDoor6OpenPositionIsDirty As Boolean
    Private mDoor6ClosedPositionIsDirty As Boolean
    ''' <summary>
    ''' The wheels get a down and an up position flag, paralleling the open and closed pair each
    ''' door has above.
    ''' </summary>
    Private mWheelsDownPositionIsDirty As Boolean
    Private mWheelsUpPositionIsDirty As Boolean
    ''' <summary>
    ''' Speed flags run Door1 through Door7 plus the wheels, eight in all, whereas the position
    ''' flags above stop at Door6.
    ''' </summary>
    Private mDoor1SpeedIsDirty As Boolean
    Private mDoor2SpeedIsDirty As Boolean
    Private mDoor3SpeedIsDirty As Boolean
    Private mDoor4SpeedIsDirty As Boolean
    Private mDoor5SpeedIsDirty As Boolean
    Private mDoor6SpeedIsDirty As Boolean
    Private mDoor7SpeedIsDirty As Boolean
    Private mWheelsSpeedIsDirty As Boolean
    ''' <summary>
    ''' Delay flags match the speed flags one for one: Door1 through Door7 and the wheels, eight in
    ''' all.
    ''' </summary>
    Private mDoor1DelayIsDirty As Boolean
    Private mDoor2DelayIsDirty As Boolean
    Private mDoor3DelayIsDirty As Boolean
    Private mDoor4DelayIsDirty As Boolean
    Private mDoor5DelayIsDirty As Boolean
    Private mDoor6DelayIsDirty As Boolean
    Private mDoor7DelayIsDirty As Boolean
    Private mWheelsDelayIsDirty As Boolean
    ''' <summary>
    ''' The sent command is kept both as text and as bytes. Both are Nothing until assigned, so
    ''' reading mSentCmdArray.Length before then throws NullReferenceException, while VB's =
    ''' operator treats a Nothing string as equal to "".
    ''' </summary>
    Private mSentCmdString As String
    Private mSentCmdArray() As Byte
    Private mInitializing As Boolean
    Private CenterPosition As Short
    ''' <summary>
    ''' An Integer counter starting at 0, able to reach 2,147,483,647.
    ''' </summary>
    Private mConnectionCounter As Integer
    ''' <summary>
    ''' mConnected and mConnecting are separate flags, so all four True/False combinations can be
    ''' represented; a test for "connected or connecting" has to check both.
    ''' </summary>
    Private mConnected As Boolean
    Private mConnecting As Boolean
    ''' <summary>
    ''' Starts False. Menu_Options_SaveOnExit is a separate object, so its Checked state and this
    ''' field agree only if code copies one to the other.
    ''' </summary>
    Private mSaveOnExit As Boolean
    ''' <summary>
    ''' A DataSet holds in-memory tables and relations; the field is Nothing until a DataSet is
    ''' created or assigned.
    ''' </summary>
    Private mConfig As DataSet
    ''' <summary>
    ''' These path and file-name strings start as Nothing. VB's = and String.IsNullOrEmpty treat
    ''' that like "", but calling a method on one, or passing it to IO.Path.Combine, throws before
    ''' it is set.
    ''' </summary>
    Private mSystemConfigFileName As String
    Private mSystemHelpFileName As String
    Private mAppPath As String
    Private mConfigPath As String
    Private mUserPath As String
    Private mHelpPath As String
    ''' <summary>
    ''' Two separate Headlight references, one per side, each Nothing until an instance is assigned.
    ''' </summary>
    Private PortLandingLight As Headlight
    Private StbdLandingLight As Headlight
	''' <summary>
	''' Uses the CycleState type declared inside CALNERIAController, the same class mLGC is declared
	''' as, so renaming or moving that nested type breaks this declaration too.
	''' </summary>
	Private GearCycleStatus As CALNERIAController.CycleState
    ''' <summary>
    ''' A byte buffer that is Nothing until allocated, so its Length cannot be read before then.
    ''' </summary>
    Private ReadRequest() As Byte
    ''' <summary>
    ''' Starts at 0 and, like mDownloading below, keeps its value between method calls because it is
    ''' a field rather than a local.
    ''' </summary>
    Private DownloadIndex As Integer
    Private mDownloading As Boolean
    ''' <summary>
    ''' Seven saved speed strings: Door1 through Door6 and the wheels. As Strings, the same type as
    ''' TextBox.Text, a saved value can be compared with or written back into a text box without
    ''' parsing.
    ''' </summary>
    Private mOldDoor1Speed As String
    Private mOldDoor2Speed As String
    Private mOldDoor3Speed As String
    Private mOldDoor4Speed As String
    Private mOldDoor5Speed As String
    Private mOldDoor6Speed As String
    Private mOldWheelsSpeed As String
    ''' <summary>
    ''' Stored as Integer, the same type as ComboBox.SelectedIndex, which is -1 while no item is
    ''' selected.
    ''' </summary>
    Private mOldOperatingMode As Integer
    Private mActiveProjectName As String
    ''' <summary>
    ''' Point is a value type, so these three start at (0, 0) rather than Nothing, and assigning one
    ''' copies its X and Y.
    ''' </summary>
    Private mServoName1LineLocation As Point
    Private mServoName2LineLocation As Point
    Private mServoName3LineLocation As Point
    Private mInterruptDownload As Boolean
    ''' <summary>
    ''' A plain field; cbEnableInputReporting keeps its own Checked state, so the two agree only if
    ''' code copies one to the other.
    ''' </summary>
    Private mInputReportingIsEnabled As Boolean
    Private mUpdating As Boolean
#End Region

#Region " Windows Form Designer generated code "

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the assembly. WithEvents means that
    ''' assigning a new object to a field detaches Handles-clause handlers from the old object and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents lblSrv4 As System.Windows.Forms.Label
    Friend WithEvents txtDoor5Speed As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor6Speed As System.Windows.Forms.TextBox
    Friend WithEvents lblPcnt2 As System.Windows.Forms.Label
    Friend WithEvents txtDoor1Delay As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor5Delay As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor3Delay As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor2Delay As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor4Delay As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor6Delay As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblSrv3 As System.Windows.Forms.Label
    Friend WithEvents lblSrv2 As System.Windows.Forms.Label
    Friend WithEvents lblSrv1 As System.Windows.Forms.Label
    Friend WithEvents lblSrv5 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtServo7Name As System.Windows.Forms.TextBox
    Friend WithEvents txtServo6Name As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents txtServo5Name As System.Windows.Forms.TextBox
    Friend WithEvents txtServo4Name As System.Windows.Forms.TextBox
    Friend WithEvents txtServo3Name As System.Windows.Forms.TextBox
    Friend WithEvents lblRcvr As System.Windows.Forms.Label
    Friend WithEvents txtServo2Name As System.Windows.Forms.TextBox
    Friend WithEvents lblChannelNames As System.Windows.Forms.Label
    Friend WithEvents Menu_Help_About As System.Windows.Forms.MenuItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents lblSrv6 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lblDownCyclePrompt As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckBox raises CheckedChanged when Checked is set from code as well as by a click, so its
    ''' handler also runs during programmatic updates.
    ''' </summary>
    Friend WithEvents cbEnableInputReporting As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread through the message loop, so
    ''' handlers can touch controls directly, but a Tick waits while that thread is busy. It starts
    ''' disabled until Enabled is set or Start is called.
    ''' </summary>
    Friend WithEvents DownloadTimer As System.Windows.Forms.Timer
    Friend WithEvents Menu_LGC_Send As System.Windows.Forms.MenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtRvcr As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Menu_Help_Website As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFileSep As System.Windows.Forms.MenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' One of seven Windows Forms timers declared on this form. They all share the UI thread, so a
    ''' long Tick handler on one delays the others.
    ''' </summary>
    Friend WithEvents LGCCycleAckTimer As System.Windows.Forms.Timer
    Friend WithEvents lblWheelsDown As System.Windows.Forms.Label
    Friend WithEvents lblSrv7 As System.Windows.Forms.Label
    Friend WithEvents txtSetPoint As System.Windows.Forms.TextBox
    Friend WithEvents lblWheelsUp As System.Windows.Forms.Label
    Friend WithEvents lblDoor6Open As System.Windows.Forms.Label
    Friend WithEvents lblDoor6Closed As System.Windows.Forms.Label
    Friend WithEvents lblSetPoint As System.Windows.Forms.Label
    Friend WithEvents lblDoor5Closed As System.Windows.Forms.Label
    Friend WithEvents lblDoor5Open As System.Windows.Forms.Label
    Friend WithEvents lblDoor4Open As System.Windows.Forms.Label
    Friend WithEvents Menu_File_New As System.Windows.Forms.MenuItem
    Friend WithEvents lblDoor4Closed As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared WithEvents with the CALNERIAController type, so any event that class raises can be
    ''' handled by a method with a Handles mLGC.EventName clause.
    ''' </summary>
    Friend WithEvents mLGC As CALNERIAController
    ''' <summary>
    ''' A second form held in a field. Being WithEvents, its events can be handled in this class,
    ''' and the field keeps a reference to it for as long as it is assigned.
    ''' </summary>
    Friend WithEvents frmCommReport As CommReport
    Friend WithEvents lblDoor3Open As System.Windows.Forms.Label
    Friend WithEvents tbNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblDoor3Closed As System.Windows.Forms.Label
    Friend WithEvents lblDoor2Open As System.Windows.Forms.Label
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' WinForms unchecks the other RadioButtons in the same parent container when one is checked,
    ''' so rbGearUpIP and rbGearDownIP exclude each other only if they share a parent.
    ''' </summary>
    Friend WithEvents rbGearUpIP As System.Windows.Forms.RadioButton
    Friend WithEvents lblDoor2Closed As System.Windows.Forms.Label
    Friend WithEvents lblDoor1Open As System.Windows.Forms.Label
    Friend WithEvents lblDoor1Closed As System.Windows.Forms.Label
    Friend WithEvents rbGearDownIP As System.Windows.Forms.RadioButton
    Friend WithEvents LblEnter1 As System.Windows.Forms.Label
    Friend WithEvents LGCParamReadTimer As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LGCCommandAckTimer As System.Windows.Forms.Timer
    Friend WithEvents MessageTimer As System.Windows.Forms.Timer
    Friend WithEvents tmrLandingLights As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A single ToolTip component serves every control; each control's text is registered with
    ''' SetToolTip on this one instance.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents btnGearDown As System.Windows.Forms.Button
    Friend WithEvents btnGearUp As System.Windows.Forms.Button
    Friend WithEvents Menu_Options_SaveOnExit As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_CommPort_CheckForPorts As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_LGC_Restart As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' HelpProvider shows help for the focused control when F1 is pressed, using per-control
    ''' settings held by this one component.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Menu_Help_CALNERIA_Manager_Help As System.Windows.Forms.MenuItem
    Friend WithEvents tbUpLoad As System.Windows.Forms.ToolBarButton
    Friend WithEvents Menu_Options_PositionHighLimit As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Options_PositionLowLimit As System.Windows.Forms.MenuItem
    Friend WithEvents tbRestart As System.Windows.Forms.ToolBarButton
    Friend WithEvents Menu_Options_DelayHighLimit As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Options_SpeedHighLimit As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Options_CountsPerMillisecond As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_Options As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' TextBox.Text is always a String, so the numeric position, speed and delay boxes have to be
    ''' parsed by whatever reads them, and an empty box yields "".
    ''' </summary>
    Friend WithEvents txtWheelsDownPosition As System.Windows.Forms.TextBox
    Friend WithEvents tbDownLoad As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtWheelsUpPosition As System.Windows.Forms.TextBox
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents txtDoor6OpenPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor6ClosedPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor5OpenPosition As System.Windows.Forms.TextBox
    Friend WithEvents lblPcnt13 As System.Windows.Forms.Label
    Friend WithEvents txtDoor5ClosedPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor4OpenPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor4ClosedPosition As System.Windows.Forms.TextBox
    Friend WithEvents lblPcnt14 As System.Windows.Forms.Label
    Friend WithEvents txtDoor3OpenPosition As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The ToolBar class raises one ButtonClick event for all its buttons, so a single handler has
    ''' to tell tbNew, tbOpen, tbConnect and the rest apart through e.Button.
    ''' </summary>
    Friend WithEvents tbMain As System.Windows.Forms.ToolBar
    Friend WithEvents txtDoor3ClosedPosition As System.Windows.Forms.TextBox
    Friend WithEvents lblPcnt11 As System.Windows.Forms.Label
    Friend WithEvents txtDoor2OpenPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor2ClosedPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor1OpenPosition As System.Windows.Forms.TextBox
    Friend WithEvents lblPcnt12 As System.Windows.Forms.Label
    Friend WithEvents txtDoor1ClosedPosition As System.Windows.Forms.TextBox
    Friend WithEvents lblPositionSettingsBox As System.Windows.Forms.Label
    Friend WithEvents lblOperatingSettingsBox As System.Windows.Forms.Label
    Friend WithEvents lblPcnt9 As System.Windows.Forms.Label
    Friend WithEvents lblManualControlsBox As System.Windows.Forms.Label
    Friend WithEvents lblDoorSpeed As System.Windows.Forms.Label
    Friend WithEvents lblWheelsSpeed As System.Windows.Forms.Label
    Friend WithEvents lblPcnt10 As System.Windows.Forms.Label
    Friend WithEvents lblDoorDelay As System.Windows.Forms.Label
    Friend WithEvents lblPcnt7 As System.Windows.Forms.Label
    Friend WithEvents lblWheelsDelay As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolBar buttons pick their icons by index into an ImageList such as this one, so reordering
    ''' the images changes which icon each button shows.
    ''' </summary>
    Friend WithEvents ilTools As System.Windows.Forms.ImageList
    Friend WithEvents Menu_File_SaveAs As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' ShowDialog on either file dialog returns DialogResult.OK only when the user confirms, and
    ''' FileName is meaningful only in that case.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ConnectionTimer As System.Windows.Forms.Timer
    Friend WithEvents btnPortLL As System.Windows.Forms.Button
    Friend WithEvents btnStbdLL As System.Windows.Forms.Button
    Friend WithEvents pnlManual As System.Windows.Forms.Panel
    Friend WithEvents pnlOperation As System.Windows.Forms.Panel
    ''' <summary>
    ''' ComboBox.SelectedIndex is -1 while nothing is selected, so code that reads it has to handle
    ''' that value before using it as an index.
    ''' </summary>
    Friend WithEvents cbWheelsSwitch As System.Windows.Forms.ComboBox
    Friend WithEvents cbOperatingMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblPcnt8 As System.Windows.Forms.Label
    Friend WithEvents Menu_LGC_Read As System.Windows.Forms.MenuItem
    Friend WithEvents txtWheelsDelay As System.Windows.Forms.TextBox
    Friend WithEvents tbOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtWheelsSpeed As System.Windows.Forms.TextBox
    Friend WithEvents Menu_Help As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_CommPort As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_LGC As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_File_Exit As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_File_Save As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_File_Open As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_File As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_LGC_Disconnect As System.Windows.Forms.MenuItem
    Friend WithEvents lblPcnt5 As System.Windows.Forms.Label
    Friend WithEvents Menu_LGC_Connect As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Eight port entries, Comm1 through Comm8, each a separate MenuItem with its own Click event.
    ''' </summary>
    Friend WithEvents Menu_CommPort_Comm8 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_CommPort_Comm7 As System.Windows.Forms.MenuItem
    Friend WithEvents sep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Menu_CommPort_Comm6 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_CommPort_Comm5 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_CommPort_Comm4 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_CommPort_Comm3 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_CommPort_Comm2 As System.Windows.Forms.MenuItem
    Friend WithEvents Menu_CommPort_Comm1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' MainMenu and MenuItem are the older menu classes. Each MenuItem raises its own Click event,
    ''' and its Checked mark changes only when code sets it.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents pnlWheels As System.Windows.Forms.Panel
    Friend WithEvents lblPcnt6 As System.Windows.Forms.Label
    Friend WithEvents pnlDoor6 As System.Windows.Forms.Panel
    Friend WithEvents pnlDoor5 As System.Windows.Forms.Panel
    Friend WithEvents pnlDoor4 As System.Windows.Forms.Panel
    Friend WithEvents pnlDoor3 As System.Windows.Forms.Panel
    Friend WithEvents tbSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents pnlDoor2 As System.Windows.Forms.Panel
    Friend WithEvents pnlDoor1 As System.Windows.Forms.Panel
    Friend WithEvents pnlPositions As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each helper form is held in one field, so showing it again reuses the same object unless a
    ''' new one is assigned. When that happens, WithEvents moves the Handles-clause handlers to the
    ''' new object.
    ''' </summary>
    Friend WithEvents mMessageForm As MessageForm
    Friend WithEvents NewProjectForm As frmNewProject
    Friend WithEvents ParameterInput As frmParameter
    Friend WithEvents lblPcnt3 As System.Windows.Forms.Label
    Friend WithEvents sep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbConnect As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbDisconnect As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbUp As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbDown As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbHelp As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbEndOps As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep2a As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep3a As System.Windows.Forms.ToolBarButton
    Friend WithEvents sep4a As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblPcnt4 As System.Windows.Forms.Label
    Friend WithEvents txtServo1Name As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor1Speed As System.Windows.Forms.TextBox
    Friend WithEvents lblDoor1Speed As System.Windows.Forms.Label
    Friend WithEvents lblDoor2Speed As System.Windows.Forms.Label
    Friend WithEvents lblDoor4Speed As System.Windows.Forms.Label
    Friend WithEvents txtDoor3Speed As System.Windows.Forms.TextBox
    Friend WithEvents txtDoor2Speed As System.Windows.Forms.TextBox
    Friend WithEvents lblDoor3Speed As System.Windows.Forms.Label
    Friend WithEvents lblDoor5Speed As System.Windows.Forms.Label
    Friend WithEvents lblDoor6Speed As System.Windows.Forms.Label
    Friend WithEvents lblDoor6Delay As System.Windows.Forms.Label
    Friend WithEvents lblDoor1Delay As System.Windows.Forms.Label
    Friend WithEvents lblPcnt1 As System.Windows.Forms.Label
    Friend WithEvents lblDoor2Delay As System.Windows.Forms.Label
    Friend WithEvents lblDoor3Delay As System.Windows.Forms.Label
    Friend WithEvents lblDoor4Delay As System.Windows.Forms.Label
    Friend WithEvents lblDoor5Delay As System.Windows.Forms.Label
    Friend WithEvents txtDoor4Speed As System.Windows.Forms.TextBox
#End Region

End Class
