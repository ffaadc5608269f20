Partial Class frmNewProject
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form Designer requires the following declaration.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents rbMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbMode4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbMode5 As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbMode As System.Windows.Forms.GroupBox
    Friend WithEvents rbMode7 As System.Windows.Forms.RadioButton
    Friend WithEvents rbMode6 As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNewProject))
        Me.gbMode = New System.Windows.Forms.GroupBox
        Me.rbMode7 = New System.Windows.Forms.RadioButton
        Me.rbMode6 = New System.Windows.Forms.RadioButton
        Me.rbMode4 = New System.Windows.Forms.RadioButton
        Me.rbMode3 = New System.Windows.Forms.RadioButton
        Me.rbMode2 = New System.Windows.Forms.RadioButton
        Me.rbMode1 = New System.Windows.Forms.RadioButton
        Me.rbMode5 = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbMode
        '
        Me.gbMode.Controls.Add(Me.rbMode7)
        Me.gbMode.Controls.Add(Me.rbMode6)
        Me.gbMode.Controls.Add(Me.rbMode4)
        Me.gbMode.Controls.Add(Me.rbMode3)
        Me.gbMode.Controls.Add(Me.rbMode2)
        Me.gbMode.Controls.Add(Me.rbMode1)
        Me.gbMode.Controls.Add(Me.rbMode5)
        Me.gbMode.Location = New System.Drawing.Point(24, 16)
        Me.gbMode.Name = "gbMode"
        Me.gbMode.Size = New System.Drawing.Size(296, 208)
        Me.gbMode.TabIndex = 0
        Me.gbMode.TabStop = False
        Me.gbMode.Text = "Select a project type"
        '
        'rbMode7
        '
        Me.rbMode7.Location = New System.Drawing.Point(24, 168)
        Me.rbMode7.Name = "rbMode7"
        Me.rbMode7.Size = New System.Drawing.Size(264, 24)
        Me.rbMode7.TabIndex = 6
        Me.rbMode7.Text = "Sequential Movement 1-7, 1-7"
        '
        'rbMode6
        '
        Me.rbMode6.Location = New System.Drawing.Point(24, 144)
        Me.rbMode6.Name = "rbMode6"
        Me.rbMode6.Size = New System.Drawing.Size(264, 24)
        Me.rbMode6.TabIndex = 5
        Me.rbMode6.Text = "Sequential Movement 1-7, 7-1"
        '
        'rbMode4
        '
        Me.rbMode4.Location = New System.Drawing.Point(24, 96)
        Me.rbMode4.Name = "rbMode4"
        Me.rbMode4.Size = New System.Drawing.Size(264, 24)
        Me.rbMode4.TabIndex = 3
        Me.rbMode4.Text = "Double Acting Doors, 3 Wheel Channels (P-51)"
        '
        'rbMode3
        '
        Me.rbMode3.Location = New System.Drawing.Point(24, 72)
        Me.rbMode3.Name = "rbMode3"
        Me.rbMode3.Size = New System.Drawing.Size(264, 24)
        Me.rbMode3.TabIndex = 2
        Me.rbMode3.Text = "Double Acting Doors, 1 Wheel Channel (P-51)"
        '
        'rbMode2
        '
        Me.rbMode2.Location = New System.Drawing.Point(24, 48)
        Me.rbMode2.Name = "rbMode2"
        Me.rbMode2.Size = New System.Drawing.Size(264, 24)
        Me.rbMode2.TabIndex = 1
        Me.rbMode2.Text = "Normal Doors, 3 Wheel Channels"
        '
        'rbMode1
        '
        Me.rbMode1.Location = New System.Drawing.Point(24, 24)
        Me.rbMode1.Name = "rbMode1"
        Me.rbMode1.Size = New System.Drawing.Size(264, 24)
        Me.rbMode1.TabIndex = 0
        Me.rbMode1.Text = "Normal Doors, 1 Wheel Channel"
        '
        'rbMode5
        '
        Me.rbMode5.Location = New System.Drawing.Point(24, 120)
        Me.rbMode5.Name = "rbMode5"
        Me.rbMode5.Size = New System.Drawing.Size(264, 24)
        Me.rbMode5.TabIndex = 4
        Me.rbMode5.Text = "All Channels Move Together"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(48, 240)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 32)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(208, 240)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'frmNewProject
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 292)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbMode)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewProject"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Project Information"
        Me.TopMost = True
        Me.gbMode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
