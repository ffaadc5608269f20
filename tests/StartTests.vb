Imports System.Data

''' <summary>
''' Starts the form with no config file and checks the defaults it writes and shows, then edits that
''' file and checks that a second start reads it back.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartWritesDefaultConfigAndNextStartReadsIt()
        Harness.Run(Sub(h)
                        h.Start()
                        Assert.True(File.Exists(Harness.ConfigFile))
                        Dim Saved As New DataSet
                        ' The file is written with its schema, so reading with ReadSchema rebuilds
                        ' both tables by name.
                        Saved.ReadXml(Harness.ConfigFile, XmlReadMode.ReadSchema)
                        Assert.NotNull(Saved.Tables("AppSettings"))
                        Assert.NotNull(Saved.Tables("ControllerSettings"))

                        Assert.Equal("No project has been loaded", h.Form.lblFileName.Text)
                        Assert.Equal("50", h.Form.txtDoor1OpenPosition.Text)
                        Assert.Equal("25", h.Form.txtWheelsSpeed.Text)
                        Assert.Equal("2.5", h.Form.txtWheelsDelay.Text)
                        Assert.Equal(1, h.Form.cbOperatingMode.SelectedIndex)
                        Assert.Equal("Wh 2 Speed", h.Form.lblDoor5Speed.Text)
                        Assert.NotEqual(Color.Yellow, h.Form.txtSetPoint.BackColor)
                        Assert.True(h.Form.Menu_CommPort_Comm1.Checked)
                        ' Before a connection the setting boxes and the read menu are disabled and
                        ' only connecting is offered.
                        Assert.False(h.Form.txtDoor1OpenPosition.Enabled)
                        Assert.False(h.Form.Menu_LGC_Read.Enabled)
                        Assert.True(h.Form.Menu_LGC_Connect.Enabled)
                        Assert.Equal(2, h.Form.pnlManual.Controls.OfType(Of Headlight).Count)
                        h.Form.Close()

                        ' A second start reads the file back.
                        Saved.Tables("ControllerSettings").Rows(20)("Value") = "33"
                        ' Row 20 of the controller table holds the wheels speed, as the check on
                        ' txtWheelsSpeed after the restart shows.
                        Saved.WriteXml(Harness.ConfigFile, XmlWriteMode.WriteSchema)
                        h.Start()
                        Assert.Equal("33", h.Form.txtWheelsSpeed.Text)
                        ' Reading the edited file shows no message.
                        Assert.Empty(h.Messages)
                    End Sub)
    End Sub

End Class
