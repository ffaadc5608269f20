' Gives the CALNERIA form its supporting members: hover text for the gears, landing light and
' tests screens, two helpers that split a path into a base name and a directory, a copy of the
' on-screen settings into the config objects, and the form's public properties. CommPort ties
' three things together in one assignment: the serial port's number, the stored app setting that
' its Get reads back, and the tick on the Comm port menu. ActiveProjectName drives the file-name
' label. Each IsDirty property pairs a Boolean field with one entry box and keeps the box color in
' step with the flag: yellow for True and white for False, except that yellow is held back while
' mInitializing is set.
Imports System.IO

Partial Public Class CALNERIA
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Attaches hover text through the single ToolTip1 component to the entry boxes, combo boxes,
    ''' buttons and radio buttons of the three screens. Each SetToolTip call replaces any earlier
    ''' text for that control, so calling this method again only resets the same texts. vbCrLf
    ''' breaks each tip into the separate lines shown in the balloon.
    ''' </summary>
    Private Sub SetToolTips()
        ' Gears Screen
        ToolTip1.SetToolTip(txtDoor1OpenPosition, "Enter the new door 1 open position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor2OpenPosition, "Enter the new door 2 open position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor3OpenPosition, "Enter the new door 3 open position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor4OpenPosition, "Enter the new door 4 open position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor5OpenPosition, "Enter the new door 5 open position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor6OpenPosition, "Enter the new door 6 open position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ' The wheels-down box uses the same wording as the door open boxes, so it is grouped with
        ' them here. The wheels-up box is grouped with the closed boxes below.
        ToolTip1.SetToolTip(txtWheelsDownPosition, "Enter the new wheels down position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")

        ' Closed-position tips match the open-position tips word for word except for "closed", so
        ' a wording change has to be made in all fourteen position strings.
        ToolTip1.SetToolTip(txtDoor1ClosedPosition, "Enter the new door 1 closed position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor2ClosedPosition, "Enter the new door 2 closed position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor3ClosedPosition, "Enter the new door 3 closed position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor4ClosedPosition, "Enter the new door 4 closed position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor5ClosedPosition, "Enter the new door 5 closed position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor6ClosedPosition, "Enter the new door 6 closed position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtWheelsUpPosition, "Enter the new wheels up position here." & vbCrLf & "This value is in percent of servo position with one decimal place." & vbCrLf & "Values of less that 0.0% and more than 100.0% are allowed depending on limit options." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")

        ' Speed and delay tips split the Enter/double-click hint over two balloon lines. Unlike
        ' the position tips, they carry no note about limit options.
        ToolTip1.SetToolTip(txtDoor1Speed, "Enter the new door speed here." & vbCrLf & "This value is unitless." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor2Speed, "Enter the new door speed here." & vbCrLf & "This value is unitless." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor3Speed, "Enter the new door speed here." & vbCrLf & "This value is unitless." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor4Speed, "Enter the new door speed here." & vbCrLf & "This value is unitless." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor5Speed, "Enter the new door speed here." & vbCrLf & "This value is unitless." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor6Speed, "Enter the new door speed here." & vbCrLf & "This value is unitless." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtWheelsSpeed, "Enter the new wheels speed here." & vbCrLf & "This value is unitless." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")

        ' The delay tips give seconds with one decimal place as the unit, which sets them apart
        ' from the percent-based position and setpoint tips.
        ToolTip1.SetToolTip(txtDoor1Delay, "Enter the new after-door delay here." & vbCrLf & "This value is in seconds with one decimal place." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor2Delay, "Enter the new after-door delay here." & vbCrLf & "This value is in seconds with one decimal place." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor3Delay, "Enter the new after-door delay here." & vbCrLf & "This value is in seconds with one decimal place." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor4Delay, "Enter the new after-door delay here." & vbCrLf & "This value is in seconds with one decimal place." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor5Delay, "Enter the new after-door delay here." & vbCrLf & "This value is in seconds with one decimal place." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtDoor6Delay, "Enter the new after-door delay here." & vbCrLf & "This value is in seconds with one decimal place." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")
        ToolTip1.SetToolTip(txtWheelsDelay, "Enter the new after-wheels delay here." & vbCrLf & "This value is in seconds with one decimal place." & vbCrLf & "Press <Enter> or double-click on the entry box " & vbCrLf & "to send and store the new value in the Controller")

        ' The setpoint tip refers to the servo motion range rather than the servo position. It has
        ' no limit-option note.
        ToolTip1.SetToolTip(txtSetPoint, "Enter the new switching setpoint here." & vbCrLf & "This value is in percent of servo motion range." & vbCrLf & "Press <Enter> or double-click on the entry box to send and store the new value in the Controller")

        ' The combo box tips say that a new selection goes to the Controller at once, while the
        ' entry-box tips ask for Enter or a double-click first.
        ToolTip1.SetToolTip(cbOperatingMode, "Select the Controller operating mode here." & vbCrLf & "The new selection will be sent immediately to the Controller" & vbCrLf & " and will be stored there in permanent memory.")
        ToolTip1.SetToolTip(cbWheelsSwitch, "Enable or disable the wheels-up switch input here." & vbCrLf & "The new selection will be sent immediately to the Controller" & vbCrLf & " and will be stored there in permanent memory.")
        ' Landing Light Screen
        ToolTip1.SetToolTip(PortLandingLight, "Port Landing Light.")
        ToolTip1.SetToolTip(StbdLandingLight, "Starboard Landing Light.")
        ' The toggle buttons get their own tips, separate from the two indicator controls above
        ' them.
        ToolTip1.SetToolTip(btnPortLL, "Toggle the port landing light output.")
        ToolTip1.SetToolTip(btnStbdLL, "Toggle the starboard landing light output.")
        ' Tests Screen
        ToolTip1.SetToolTip(btnGearUp, "Initiate a gear-up cycle.")
        ToolTip1.SetToolTip(btnGearDown, "Initiate a gear-down cycle.")
        ToolTip1.SetToolTip(btnSettings, "End gear cycling operations." & vbCrLf & "Return to the manual settings mode.")
        ' The two radio buttons choose the power-on position, and their tips tell the user to
        ' leave the gear in that same state when powering off.
        ToolTip1.SetToolTip(rbGearUpIP, "Set power-on position to Gear-Up." & vbCrLf & "Be sure to leave the wheels up" & vbCrLf & "when turning the power off")
        ToolTip1.SetToolTip(rbGearDownIP, "Set power-on position to Gear-Down." & vbCrLf & "Be sure to leave the wheels down" & vbCrLf & "when turning the power off")
    End Sub

    ''' <summary>
    ''' Returns the file name with its directory and extension removed, by trimming the extension's
    ''' length off FileInfo.Name. For "C:\Projects\Plane.lgc", Name is "Plane.lgc" (9 chars) and
    ''' Extension is ".lgc" (4), so Substring(0, 5) gives "Plane". A name without an extension has
    ''' an empty Extension and comes back whole. Only the last dot counts, so "a.b.lgc" gives "a.b".
    ''' FileInfo throws for a null or empty path, and nothing here catches that.
    ''' </summary>
    Private Function FullToFileName(ByVal Name As String) As String
        ' Break apart the File Name
        Dim fi As FileInfo = New FileInfo(Name)
        Dim FileName As String = fi.Name
        Dim FileExt As String = fi.Extension
        Dim BaseName As String

        BaseName = FileName.Substring(0, FileName.Length - FileExt.Length)
        Return BaseName
    End Function
    ''' <summary>
    ''' Returns the directory part of the path, keeping its trailing separator, by cutting
    ''' FileInfo.Name out of the caller's own string instead of using FileInfo.DirectoryName. This
    ''' means a relative path stays relative: "Projects\Plane.lgc" gives "Projects\". For
    ''' "C:\Projects\Plane.lgc", the name "Plane.lgc" is found at index 12, and removing 9 chars
    ''' leaves "C:\Projects\".
    ''' </summary>
    Private Function FullToDirName(ByVal Name As String) As String
        ' Break apart the File Name
        Dim fi As FileInfo = New FileInfo(Name)
        Dim FileName As String = fi.Name
        Dim FileNamePos As Integer
        Dim FileNameLen As Integer
        ' DirName starts empty, so if the file name is not found in Name the caller gets an empty
        ' string rather than an exception.
        Dim DirName As String = ""

        FileNameLen = FileName.Length
        ' Remove below drops the last match of the file name, the one that ends the path, so the
        ' result is whatever comes before it.
        FileNamePos = Name.LastIndexOf(FileName)
        ' LastIndexOf returns -1 when there is no match, and the first test stops Remove from
        ' being given a negative start. VB's And evaluates both sides, but the second side is only
        ' an addition and a comparison, so evaluating it never throws.
        If FileNamePos >= 0 And FileNamePos + FileNameLen <= Name.Length Then
            DirName = Name.Remove(FileNamePos, FileNameLen)
        End If
        Return DirName
    End Function
#End Region


    ''' <summary>
    ''' Copies every gear field from the screen into LGC.Config as raw text, with no parsing or
    ''' range check, so blank or non-numeric entries are passed on exactly as typed. The method only
    ''' assigns properties and does no file I/O itself. The servo display names go to the separate
    ''' mAppConfig object instead of LGC.Config.
    ''' </summary>
    Private Sub WriteSettingsToConfig()
        ' copy values from the Display to the configuration file
        LGC.Config.Door1OpenPosition = txtDoor1OpenPosition.Text
        LGC.Config.Door1ClosedPosition = txtDoor1ClosedPosition.Text
        LGC.Config.Door2OpenPosition = txtDoor2OpenPosition.Text
        LGC.Config.Door2ClosedPosition = txtDoor2ClosedPosition.Text
        LGC.Config.Door3OpenPosition = txtDoor3OpenPosition.Text
        LGC.Config.Door3ClosedPosition = txtDoor3ClosedPosition.Text
        LGC.Config.Door4OpenPosition = txtDoor4OpenPosition.Text
        LGC.Config.Door4ClosedPosition = txtDoor4ClosedPosition.Text
        LGC.Config.Door5OpenPosition = txtDoor5OpenPosition.Text
        LGC.Config.Door5ClosedPosition = txtDoor5ClosedPosition.Text
        LGC.Config.Door6OpenPosition = txtDoor6OpenPosition.Text
        LGC.Config.Door6ClosedPosition = txtDoor6ClosedPosition.Text
        LGC.Config.WheelsDownPosition = txtWheelsDownPosition.Text
        LGC.Config.WheelsUpPosition = txtWheelsUpPosition.Text
        LGC.Config.Door1Speed = txtDoor1Speed.Text
        LGC.Config.Door2Speed = txtDoor2Speed.Text
        LGC.Config.Door3Speed = txtDoor3Speed.Text
        LGC.Config.Door4Speed = txtDoor4Speed.Text
        LGC.Config.Door5Speed = txtDoor5Speed.Text
        LGC.Config.Door6Speed = txtDoor6Speed.Text
        LGC.Config.WheelsSpeed = txtWheelsSpeed.Text
        LGC.Config.Door1Delay = txtDoor1Delay.Text
        LGC.Config.Door2Delay = txtDoor2Delay.Text
        LGC.Config.Door3Delay = txtDoor3Delay.Text
        LGC.Config.Door4Delay = txtDoor4Delay.Text
        LGC.Config.Door5Delay = txtDoor5Delay.Text
        LGC.Config.Door6Delay = txtDoor6Delay.Text
        LGC.Config.WheelsDelay = txtWheelsDelay.Text
        LGC.Config.SetPoint = txtSetPoint.Text
        ' Mode and WheelsSwitch are stored as the combo box index rather than the item text, so
        ' reordering the items changes the stored values. With nothing selected, SelectedIndex is
        ' -1 and the string "-1" is stored.
        LGC.Config.Mode = cbOperatingMode.SelectedIndex.ToString
        LGC.Config.WheelsSwitch = cbWheelsSwitch.SelectedIndex.ToString

        ' Servo Names
        mAppConfig.Servo1Name = txtServo1Name.Text
        mAppConfig.Servo2Name = txtServo2Name.Text
        mAppConfig.Servo3Name = txtServo3Name.Text
        mAppConfig.Servo4Name = txtServo4Name.Text
        mAppConfig.Servo5Name = txtServo5Name.Text
        mAppConfig.Servo6Name = txtServo6Name.Text
        mAppConfig.Servo7Name = txtServo7Name.Text

    End Sub


#Region " Form Properties "

    ''' <summary>
    ''' The port number is kept as text in the app settings' CommPort.
    ''' </summary>
    Public Property CommPort() As Integer
        Get
            ' Inside the Get, assigning to CommPort sets the property's return value. On a parse
            ' failure nothing is assigned, so after the message the Get returns 0. For example, a
            ' stored "3" returns 3, while "COM3", a blank value or Nothing shows the error and
            ' returns 0.
            Try
                CommPort = Integer.Parse(mAppConfig.CommPort)
            Catch ex As Exception
                ' The message box is modal and appears on every read of a bad setting, so each
                ' caller that reads CommPort while the value is corrupt shows it again.
                MsgBox("Configuration File is corrupt." & vbCrLf & _
                        "Value for CommPort is not in the correct format", _
                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Config File Error")
            End Try
        End Get
        Set(ByVal Value As Integer)
            ' Both branches assign the same port number, but an open port is closed first. Nothing
            ' in this setter reopens it, so changing the port while it is open leaves it closed.
            If Not SerialPort.IsOpen Then
                SerialPort.Port = Value
            Else
                SerialPort.Close()
                SerialPort.Port = Value
            End If

            ' Written back to the setting the Get reads, so a later Get returns this port number.
            mAppConfig.CommPort = Value.ToString

            ' UncheckCommPorts runs before any item is ticked, so only the chosen menu item is
            ' ticked at the end. A value outside 1 to 8 matches no Case, so no item is ticked
            ' here, yet the value is still given to the serial port and stored in the setting.
            UncheckCommPorts()
            Select Case Value
                Case 1
                    Menu_CommPort_Comm1.Checked = True
                Case 2
                    Menu_CommPort_Comm2.Checked = True
                Case 3
                    Menu_CommPort_Comm3.Checked = True
                Case 4
                    Menu_CommPort_Comm4.Checked = True
                Case 5
                    Menu_CommPort_Comm5.Checked = True
                Case 6
                    Menu_CommPort_Comm6.Checked = True
                Case 7
                    Menu_CommPort_Comm7.Checked = True
                Case 8
                    Menu_CommPort_Comm8.Checked = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Stores the name unchanged in mActiveProjectName and changes only the label text. The two
    ''' checks run in order: "LastSavedConfig" first gets the generic label from the Else branch and
    ''' then has it overwritten with the not-loaded message. "LastSavedLGCMConfig" is shown as
    ''' Default, and any other value is shown as typed.
    ''' </summary>
    Public Property ActiveProjectName() As String
        Get
            Return mActiveProjectName
        End Get
        Set(ByVal Value As String)
            mActiveProjectName = Value
            If Value = "LastSavedLGCMConfig" Then
                lblFileName.Text = "Active Project:      Default"
            Else
                lblFileName.Text = "Active Project:      " & Value
            End If
            If Value = "LastSavedConfig" Then
                lblFileName.Text = "No project has been loaded"
            End If
        End Set
    End Property

    ''' <summary>
    ''' A plain backing-field property; the setter does nothing besides storing the string.
    ''' </summary>
    Public Property SentCmdString() As String
        Get
            Return mSentCmdString
        End Get
        Set(ByVal Value As String)
            mSentCmdString = Value
        End Set
    End Property

    ''' <summary>
    ''' Arrays are reference types, so the Set keeps the caller's array itself, not a copy. Later
    ''' changes the caller makes to that array show up through the Get.
    ''' </summary>
    Public Property SentCmdArray() As Byte()
        Get
            Return mSentCmdArray
        End Get
        Set(ByVal value() As Byte)
            mSentCmdArray = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the flag and recolors the matching box: True paints it yellow unless mInitializing is
    ''' set, and False always paints it white. So a flag set True during initialization stays True
    ''' while its box stays white, and the box turns yellow only on a later True assignment made
    ''' after mInitializing is cleared.
    ''' </summary>
    Public Property SetPointIsDirty() As Boolean
        Get
            Return mSetPointIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mSetPointIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtSetPoint.BackColor = Color.Yellow
                End If
            Else
                ' Clearing skips the mInitializing check, so a reset during start-up still paints
                ' the box white.
                txtSetPoint.BackColor = Color.White
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as the setpoint flag. The field is written before the color changes, so a Get made
    ''' right after the Set returns the new value even if the color step throws.
    ''' </summary>
    Public Property Door1SpeedIsDirty() As Boolean
        Get
            Return mDoor1SpeedIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor1SpeedIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor1Speed.BackColor = Color.Yellow
                End If
            Else
                txtDoor1Speed.BackColor = Color.White
            End If
        End Set
    End Property

    ''' <summary>
    ''' The speed flags for doors 2 to 6 repeat the Door1 pattern with only the field and box names
    ''' changed. When copying this block for another channel, both names must be updated together,
    ''' or the flag and the color will track different boxes.
    ''' </summary>
    Public Property Door2SpeedIsDirty() As Boolean
        Get
            Return mDoor2SpeedIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor2SpeedIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor2Speed.BackColor = Color.Yellow
                End If
            Else
                txtDoor2Speed.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door3SpeedIsDirty() As Boolean
        Get
            Return mDoor3SpeedIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor3SpeedIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor3Speed.BackColor = Color.Yellow
                End If
            Else
                txtDoor3Speed.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door4SpeedIsDirty() As Boolean
        Get
            Return mDoor4SpeedIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor4SpeedIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor4Speed.BackColor = Color.Yellow
                End If
            Else
                txtDoor4Speed.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door5SpeedIsDirty() As Boolean
        Get
            Return mDoor5SpeedIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor5SpeedIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor5Speed.BackColor = Color.Yellow
                End If
            Else
                txtDoor5Speed.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door6SpeedIsDirty() As Boolean
        Get
            Return mDoor6SpeedIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor6SpeedIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor6Speed.BackColor = Color.Yellow
                End If
            Else
                txtDoor6Speed.BackColor = Color.White
            End If
        End Set
    End Property

    ''' <summary>
    ''' The wheels speed flag colors txtWheelsSpeed and is independent of the door flags; setting
    ''' one flag never recolors another box.
    ''' </summary>
    Public Property WheelsSpeedIsDirty() As Boolean
        Get
            Return mWheelsSpeedIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mWheelsSpeedIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtWheelsSpeed.BackColor = Color.Yellow
                End If
            Else
                txtWheelsSpeed.BackColor = Color.White
            End If
        End Set
    End Property

    ''' <summary>
    ''' The delay flags follow the same pattern for the after-door and after-wheels delay boxes.
    ''' Setting a delay flag True during initialization leaves its box white until the flag is set
    ''' True again.
    ''' </summary>
    Public Property Door1DelayIsDirty() As Boolean
        Get
            Return mDoor1DelayIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor1DelayIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor1Delay.BackColor = Color.Yellow
                End If
            Else
                txtDoor1Delay.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door2DelayIsDirty() As Boolean
        Get
            Return mDoor2DelayIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor2DelayIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor2Delay.BackColor = Color.Yellow
                End If
            Else
                txtDoor2Delay.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door3DelayIsDirty() As Boolean
        Get
            Return mDoor3DelayIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor3DelayIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor3Delay.BackColor = Color.Yellow
                End If
            Else
                txtDoor3Delay.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door4DelayIsDirty() As Boolean
        Get
            Return mDoor4DelayIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor4DelayIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor4Delay.BackColor = Color.Yellow
                End If
            Else
                txtDoor4Delay.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door5DelayIsDirty() As Boolean
        Get
            Return mDoor5DelayIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor5DelayIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor5Delay.BackColor = Color.Yellow
                End If
            Else
                txtDoor5Delay.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door6DelayIsDirty() As Boolean
        Get
            Return mDoor6DelayIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor6DelayIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor6Delay.BackColor = Color.Yellow
                End If
            Else
                txtDoor6Delay.BackColor = Color.White
            End If
        End Set
    End Property

    ''' <summary>
    ''' The wheels delay flag colors txtWheelsDelay by the same yellow/white rule.
    ''' </summary>
    Public Property WheelsDelayIsDirty() As Boolean
        Get
            Return mWheelsDelayIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mWheelsDelayIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtWheelsDelay.BackColor = Color.Yellow
                End If
            Else
                txtWheelsDelay.BackColor = Color.White
            End If
        End Set
    End Property

    ''' <summary>
    ''' The position flags come in open/closed pairs, one pair per door, and each flag is tied to
    ''' its own box. Marking an open position dirty leaves the matching closed box's color
    ''' untouched.
    ''' </summary>
    Public Property Door1OpenPositionIsDirty() As Boolean
        Get
            Return mDoor1OpenPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor1OpenPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor1OpenPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor1OpenPosition.BackColor = Color.White
            End If
        End Set
    End Property

    ''' <summary>
    ''' The closed-position flag for door 1 keeps its own field, separate from the open flag above,
    ''' so both can be dirty at once.
    ''' </summary>
    Public Property Door1ClosedPositionIsDirty() As Boolean
        Get
            Return mDoor1ClosedPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor1ClosedPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor1ClosedPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor1ClosedPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door2OpenPositionIsDirty() As Boolean
        Get
            Return mDoor2OpenPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor2OpenPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor2OpenPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor2OpenPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door2ClosedPositionIsDirty() As Boolean
        Get
            Return mDoor2ClosedPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor2ClosedPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor2ClosedPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor2ClosedPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door3OpenPositionIsDirty() As Boolean
        Get
            Return mDoor3OpenPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor3OpenPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor3OpenPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor3OpenPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door3ClosedPositionIsDirty() As Boolean
        Get
            Return mDoor3ClosedPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor3ClosedPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor3ClosedPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor3ClosedPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door4OpenPositionIsDirty() As Boolean
        Get
            Return mDoor4OpenPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor4OpenPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor4OpenPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor4OpenPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door4ClosedPositionIsDirty() As Boolean
        Get
            Return mDoor4ClosedPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor4ClosedPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor4ClosedPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor4ClosedPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door5OpenPositionIsDirty() As Boolean
        Get
            Return mDoor5OpenPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor5OpenPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor5OpenPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor5OpenPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door5ClosedPositionIsDirty() As Boolean
        Get
            Return mDoor5ClosedPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor5ClosedPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor5ClosedPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor5ClosedPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door6OpenPositionIsDirty() As Boolean
        Get
            Return mDoor6OpenPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor6OpenPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor6OpenPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor6OpenPosition.BackColor = Color.White
            End If
        End Set
    End Property

    Public Property Door6ClosedPositionIsDirty() As Boolean
        Get
            Return mDoor6ClosedPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mDoor6ClosedPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtDoor6ClosedPosition.BackColor = Color.Yellow
                End If
            Else
                txtDoor6ClosedPosition.BackColor = Color.White
            End If
        End Set
    End Property

    ''' <summary>
    ''' The wheels-down flag uses the same rule as the door positions and is tied to
    ''' txtWheelsDownPosition, the box whose tooltip is grouped with the door open positions.
    ''' </summary>
    Public Property WheelsDownPositionIsDirty() As Boolean
        Get
            Return mWheelsDownPositionIsDirty
        End Get
        Set(ByVal Value As Boolean)
            mWheelsDownPositionIsDirty = Value
            If Value = True Then
                If Not mInitializing Then
                    txtWheelsDownPosition.BackColor = Color.Yellow
                End If
            Else
                txtWheelsDownPosition.BackColor = Color.White
            End If
        End Set
    End Property
#End Region

End Class
