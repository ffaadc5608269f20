Imports System.Data

''' <summary>
''' The File, Options and Help menus, the servo names and the version form.
''' </summary>
Public Class ProjectTests

    ''' <summary>
    ''' Scratch folder under the system temp path, holding the recorder scripts, their records and
    ''' the project files these tests write.
    ''' </summary>
    Private Shared ReadOnly Scratch As String = Path.Combine(Path.GetTempPath, "lgc-tests")

    ''' <summary>
    ''' Writes an executable script that records its arguments in Record, and gives its path.
    ''' </summary>
    Private Shared Function Recorder(ByVal Name As String, ByVal Record As String) As String
        ' Writes a two-line shell script whose body is echo "$@" > Record, so each run overwrites
        ' Record with its arguments; for Recorder("browser", Record) the file then holds the
        ' address the program passed.
        Directory.CreateDirectory(Scratch)
        Dim Script As String = Path.Combine(Scratch, Name)
        File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$@"" > " & Record & vbLf)
        ' Waits for chmod to finish, so the script is executable before the test hands its path to
        ' the program.
        Process.Start("chmod", "+x " & Script).WaitForExit()
        ' Removes any earlier record, so the test's wait cannot be satisfied by a previous run.
        File.Delete(Record)
        Return Script
    End Function

    ''' <summary>
    ''' Runs against a connected form, so choices in the new-project dialog could reach the
    ''' controller.
    ''' </summary>
    <Fact>
    Public Sub NewProjectFillsTheModeDefaultsAndAsksOnceToDownload()
        Harness.RunConnected(Sub(h, Lgc)
                      h.Form.Menu_File_New.PerformClick()
                      Dim Dialog As frmNewProject = h.Shown(Of frmNewProject)()
                      ' The dialog offers seven modes, and the fourth radio button is expected to
                      ' select combo index 3, which is zero-based.
                      Assert.Equal(7, Dialog.gbMode.Controls.OfType(Of RadioButton).Count)
                      Dialog.rbMode4.Checked = True
                      ' No answers the download question, so the form is filled with the mode's
                      ' defaults without sending them.
                      h.Answers.Enqueue("No")
                      Dialog.btnOK.PerformClick()
                      Assert.Equal(3, h.Form.cbOperatingMode.SelectedIndex)
                      Assert.Equal("150", h.Form.txtDoor5Speed.Text)
                      Assert.Equal("2.0", h.Form.txtWheelsDelay.Text)
                      Assert.Equal("15", h.Form.txtDoor1Speed.Text)
                      Assert.False(Dialog.Visible)

                      ' A second use asks once, and after Cancel the form sends again.
                      h.Form.Menu_File_New.PerformClick()
                      ' The same dialog instance is reused. Two "Download:" messages in total show
                      ' one question per use, and a received list holding only the connect's "s"
                      ' and "=" shows that neither use sent anything.
                      h.Answers.Enqueue("Cancel")
                      Dialog.btnOK.PerformClick()
                      Assert.Equal(2, h.Messages.Where(Function(m) m.StartsWith("Download:")).Count)
                      Assert.Equal(New String() {"s", "="}, Lgc.Received.ToArray)
                      ' An Enter in a field still sends its command after the cancel; waiting for
                      ' the speed box to be re-enabled lets the send finish before the next step.
                      h.Enter(h.Form.txtDoor1Speed, "20")
                      Assert.True(h.WaitFor(Function() Lgc.Received.Contains("O 20")))
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1Speed.Enabled))

                      ' Yes goes on to the download's own warning.
                      h.Form.Menu_File_New.PerformClick()
                      ' Yes accepts the download, and the queued No then answers the Servo Motion
                      ' Warning that the download shows.
                      h.Answers.Enqueue("Yes")
                      h.Answers.Enqueue("No")
                      Dialog.btnOK.PerformClick()
                      Assert.True(h.Said("Servo Motion Warning"))
                      ' Cancel hides the dialog without asking anything.
                      h.Form.Menu_File_New.PerformClick()
                      Dialog.btnCancel.PerformClick()
                      Assert.False(Dialog.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub SavedProjectsOpenAgain()
        ' Glider and Jet are deleted first so nothing from a previous run is read back, and Broken
        ' is truncated XML that cannot load.
        Directory.CreateDirectory(Scratch)
        Dim Glider As String = Path.Combine(Scratch, "Glider.xml")
        Dim Jet As String = Path.Combine(Scratch, "Jet.xml")
        Dim Broken As String = Path.Combine(Scratch, "Broken.xml")
        File.Delete(Glider)
        File.Delete(Jet)
        File.WriteAllText(Broken, "<Config><AppSettings>")
        Harness.Run(Sub(h)
                        h.Start()
                        ' Cancelled dialogs save and open nothing.
                        h.Form.Menu_File_SaveAs.PerformClick()
                        h.Form.txtServo1Name.Text = "Nose"
                        h.Form.txtDoor1OpenPosition.Text = "60"
                        h.FileAnswers.Enqueue(Glider)
                        h.Form.Menu_File_SaveAs.PerformClick()
                        ' After saving, the label and the title use the file name without its
                        ' extension.
                        Assert.Equal("Active Project:      Glider", h.Form.lblFileName.Text)
                        Assert.Equal("Landing Gear Controller Manager  (Glider)", h.Form.Text)
                        Assert.Contains("Nose", File.ReadAllText(Glider))
                        ' The 70 goes only to Jet, so opening Glider below must bring back 60.
                        h.Form.txtDoor1OpenPosition.Text = "70"
                        h.FileAnswers.Enqueue(Jet)
                        h.Form.Menu_File_SaveAs.PerformClick()

                        h.FileAnswers.Enqueue(Glider)
                        h.Form.Menu_File_Open.PerformClick()
                        Assert.Equal("60", h.Form.txtDoor1OpenPosition.Text)
                        Assert.Equal("Active Project:      Glider", h.Form.lblFileName.Text)
                        ' The second Open has no file answer, so it is cancelled and the unsaved
                        ' 65 stays in place.
                        h.Form.txtDoor1OpenPosition.Text = "65"
                        h.Form.Menu_File_Open.PerformClick()
                        Assert.Equal("65", h.Form.txtDoor1OpenPosition.Text)
                        h.Form.txtServo2Name.Text = "Main"
                        ' Save writes to the active project, Glider, and the settings file records
                        ' its path, which the restart below uses to reopen it.
                        h.Form.Menu_File_Save.PerformClick()
                        Assert.Contains("Main", File.ReadAllText(Glider))
                        Assert.Contains("Glider.xml", File.ReadAllText(Harness.ConfigFile))
                        ' Closing and starting a new form shows that the last project loads by
                        ' itself, with no message box.
                        h.Form.Close()

                        h.Start()
                        Assert.Equal("Active Project:      Glider", h.Form.lblFileName.Text)
                        Assert.Equal("Nose", h.Form.txtServo1Name.Text)
                        Assert.Equal("Main", h.Form.txtServo2Name.Text)
                        Assert.Equal("65", h.Form.txtDoor1OpenPosition.Text)
                        Assert.Empty(h.Messages)

                        ' A file that is not a settings file leaves the project as it was.
                        h.FileAnswers.Enqueue(Broken)
                        h.Form.Menu_File_Open.PerformClick()
                        Assert.True(h.Said("Can't open config file"))
                        h.Form.txtSetPoint.Text = "40"
                        Assert.Equal(Color.Yellow, h.Form.txtSetPoint.BackColor)
                        h.Form.Menu_File_Save.PerformClick()
                        Assert.Contains("<Value>40</Value>", File.ReadAllText(Glider))
                    End Sub)
    End Sub

    ''' <summary>
    ''' Harness.Run deletes the settings folder first, so this starts from defaults; Exit then saves
    ''' 61, and the next form loads it with save on exit checked.
    ''' </summary>
    <Fact>
    Public Sub ClosingSavesOnlyWithSaveOnExit()
        Harness.Run(Sub(h)
                        h.Start()
                        h.Form.txtDoor1OpenPosition.Text = "61"
                        h.Form.Menu_File_Exit.PerformClick()
                        Assert.False(h.Form.Visible)
                        h.Start()
                        Assert.Equal("61", h.Form.txtDoor1OpenPosition.Text)
                        Assert.True(h.Form.Menu_Options_SaveOnExit.Checked)

                        ' Toggling the option writes it to the settings file at once, and the
                        ' second AppSettings row then holds False.
                        h.Form.Menu_Options_SaveOnExit.PerformClick()
                        Assert.False(h.Form.Menu_Options_SaveOnExit.Checked)
                        Dim Saved As New DataSet
                        Saved.ReadXml(Harness.ConfigFile, XmlReadMode.ReadSchema)
                        Assert.Equal("False", Saved.Tables("AppSettings").Rows(1)("Value"))
                        ' With the option off, the 62 is lost on close, and the form comes back
                        ' with 61 and the option unchecked.
                        h.Form.txtDoor1OpenPosition.Text = "62"
                        h.Form.Close()
                        h.Start()
                        Assert.Equal("61", h.Form.txtDoor1OpenPosition.Text)
                        Assert.False(h.Form.Menu_Options_SaveOnExit.Checked)
                        h.Form.Menu_Options_SaveOnExit.PerformClick()
                        Assert.True(h.Form.Menu_Options_SaveOnExit.Checked)
                    End Sub)
    End Sub

    ''' <summary>
    ''' One parameter dialog serves every option, and each use shows the old value and its limits.
    ''' </summary>
    <Fact>
    Public Sub OptionsStoreClampedValuesThatTheNextSendUses()
        Harness.RunConnected(Sub(h, Lgc)
                      Dim Dialog As frmParameter = h.Form.ParameterInput
                      h.Form.Menu_Options_CountsPerMillisecond.PerformClick()
                      Assert.True(Dialog.Visible)
                      Assert.Equal("1000", Dialog.lblOldValue.Text)
                      Assert.Equal("2000", Dialog.txtMaxValue.Text)
                      ' A decimal entry is refused as not a number, and the dialog stays open for
                      ' another try.
                      Dialog.txtEntry1.Text = "1200.5"
                      Dialog.btnOK.PerformClick()
                      Assert.True(h.Said("Invalid Entry: Can't convert the entry to a number"))
                      Assert.True(Dialog.Visible)
                      Dialog.txtEntry1.Text = "1200"
                      Dialog.btnOK.PerformClick()
                      Assert.False(Dialog.Visible)

                      h.Form.Menu_Options_PositionHighLimit.PerformClick()
                      Assert.Equal("140", Dialog.lblOldValue.Text)
                      Assert.Equal("% of full travel", Dialog.lblUnits.Text)
                      ' 300 is refused as too large; the send below then uses the settings stored
                      ' in this dialog.
                      Dialog.txtEntry1.Text = "300"
                      Dialog.btnOK.PerformClick()
                      Assert.True(h.Said("Entry value is too large"))
                      ' Waits for the A command that the entry produces, then for the form to
                      ' re-enable its controls after the send.
                      h.Enter(h.Form.txtDoor1OpenPosition, "180")
                      Assert.True(h.WaitFor(Function() Lgc.Received.Contains("A 3360")))
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1Speed.Enabled))

                      h.Form.Menu_Options_SpeedHighLimit.PerformClick()
                      Dialog.txtEntry1.Text = "50"
                      ' Cancel discards the typed 50, so the speed of 150 is still sent unchanged.
                      Dialog.btnCancel.PerformClick()
                      Assert.False(Dialog.Visible)
                      h.Enter(h.Form.txtDoor1Speed, "150")
                      Assert.True(h.WaitFor(Function() Lgc.Received.Contains("O 150")))
                      Assert.True(h.WaitFor(Function() h.Form.txtDoor1Speed.Enabled))
                  End Sub)
    End Sub

    <Fact>
    Public Sub OptionsRefuseNonNumbersOncePerUse()
        Harness.Run(Sub(h)
                        ' A comma for decimals and a dot for thousands.
                        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                        h.Start()
                        ' The loop shows that each refused entry brings exactly one message and
                        ' keeps the dialog open; the pump lets late message boxes arrive before
                        ' they are counted.
                        For i As Integer = 1 To 2
                            h.Form.Menu_Options_PositionLowLimit.PerformClick()
                            h.Form.ParameterInput.txtEntry1.Text = "abc"
                            h.Form.ParameterInput.btnOK.PerformClick()
                            Assert.True(h.Form.ParameterInput.Visible)
                        Next
                        h.Pump(300)
                        Assert.Equal(2, h.Messages.Count)
                        Assert.All(h.Messages, Sub(m) Assert.StartsWith("Invalid Entry: Can't convert the entry to a number", m))
                        ' The delay high limit starts at 20; after -1 is refused as too small, the
                        ' dialog shows 0 as the old value on its next use.
                        h.Form.Menu_Options_DelayHighLimit.PerformClick()
                        Assert.Equal("20", h.Form.ParameterInput.lblOldValue.Text)
                        h.Form.ParameterInput.txtEntry1.Text = "-1"
                        h.Form.ParameterInput.btnOK.PerformClick()
                        Assert.True(h.Said("Entry value is too small"))
                        h.Form.Menu_Options_DelayHighLimit.PerformClick()
                        Assert.Equal("0", h.Form.ParameterInput.lblOldValue.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub ServoNamesArePlacedByTheirLineCount()
        Harness.Run(Sub(h)
                        h.Start()
                        Dim Box As TextBox = h.Form.txtServo3Name
                        ' The box's vertical position depends on its line count, with x staying
                        ' 32; with a font height of 14, one line puts it at y 22, two lines at 15
                        ' (14 \ 2 is 7), and three lines at 8.
                        Dim Line As Integer = Box.Font.Height
                        Assert.Equal(New Point(32, 8 + Line), Box.Location)
                        Box.Text = "Nose" & vbCrLf & "Gear"
                        Assert.Equal(New Point(32, 8 + Line \ 2), Box.Location)
                        Box.Text = "Nose" & vbCrLf & "Gear" & vbCrLf & "Door"
                        Assert.Equal(New Point(32, 8), Box.Location)
                        Assert.Empty(h.Messages)
                        ' A fourth line brings the three-line limit message, which arrives through
                        ' the answerer, so the test pumps before checking for it.
                        Box.Text = "Nose" & vbCrLf & "Gear" & vbCrLf & "Door" & vbCrLf & "Left"
                        h.Pump(300)
                        Assert.True(h.Said("Servo Channel names can be a maximum of 3 lines"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensThePageBesideTheProgram()
        Dim Record As String = Path.Combine(Scratch, "help-viewer.txt")
        ' The program starts the viewer named in MONO_HELP_VIEWER, so pointing that variable at a
        ' recorder captures the page path; it is set before Run so the form sees it.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Recorder("help-viewer", Record))
        Harness.Run(Sub(h)
                        h.Start()
                        h.Form.Menu_Help_CALNERIA_Manager_Help.PerformClick()
                        Assert.True(h.WaitFor(Function() File.Exists(Record) AndAlso File.ReadAllText(Record).Trim <> ""))
                        Dim Page As String = File.ReadAllText(Record).Trim
                        ' The page must be the help file in the program folder, and that file must
                        ' exist and contain a section on connecting.
                        Assert.Equal(Path.Combine(Harness.ProgramFolder, "CALNERIAManagerHelp.html"), Page)
                        Assert.Contains("Connecting", File.ReadAllText(Page))
                    End Sub)
    End Sub

    <Fact>
    Public Sub WebsiteHandsTheAddressToTheBrowser()
        Dim Record As String = Path.Combine(Scratch, "browser.txt")
        ' BROWSER points at a recorder, so the address the program passes is captured instead of
        ' opening a browser; the form must still be visible afterwards.
        Environment.SetEnvironmentVariable("BROWSER", Recorder("browser", Record))
        Harness.Run(Sub(h)
                        h.Start()
                        h.Form.Menu_Help_Website.PerformClick()
                        Assert.True(h.WaitFor(Function() File.Exists(Record) AndAlso File.ReadAllText(Record).Trim <> ""))
                        Assert.Equal("http://www.minerex-automation.example/", File.ReadAllText(Record).Trim)
                        Assert.True(h.Form.Visible)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramAndControllerVersions()
        Harness.RunConnected(Sub(h, Lgc)
                      h.Form.Menu_Help_About.PerformClick()
                      Dim About As Splash = h.Shown(Of Splash)()
                      Assert.Equal(GetType(CALNERIA).Assembly.GetName.Version, About.Version)
                      Assert.Contains(About.Version.ToString, About.lblVersion.Text)
                      Assert.Equal("Controller Version 1.4.0", About.lblLGCVersion.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ClassTestingSplitsAndRebuildsTheVersion()
        Harness.Run(Sub(h)
                        ' ClassTesting runs without the main form: it starts from "1.2.345" split
                        ' into three boxes, rebuilds the version when a part changes, and ignores
                        ' a non-numeric part.
                        Dim Testing As New ClassTesting
                        Testing.Show()
                        Assert.Equal("1.2.345", Testing.txtVersion.Text)
                        Assert.Equal("1", Testing.txtMajorVersion.Text)
                        Assert.Equal("2", Testing.txtMinorVersion.Text)
                        Assert.Equal("345", Testing.txtMinorRevision.Text)
                        Testing.txtMinorRevision.Text = "400"
                        Assert.Equal("1.2.400", Testing.txtVersion.Text)
                        Testing.txtMajorVersion.Text = "x"
                        Assert.Equal("1.2.400", Testing.txtVersion.Text)
                    End Sub)
    End Sub

End Class
