<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClassTesting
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents lblMinorRevisionInteger As System.Windows.Forms.Label
    Friend WithEvents lblMinorVersionInteger As System.Windows.Forms.Label
    Friend WithEvents lblMajorVersionInteger As System.Windows.Forms.Label
    Friend WithEvents txtVersion As System.Windows.Forms.Label
    Friend WithEvents txtMajorVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtMinorVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtMinorRevision As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Version = New System.Windows.Forms.Label
        Me.lblMinorRevisionInteger = New System.Windows.Forms.Label
        Me.lblMinorVersionInteger = New System.Windows.Forms.Label
        Me.lblMajorVersionInteger = New System.Windows.Forms.Label
        Me.txtMajorVersion = New System.Windows.Forms.TextBox
        Me.txtMinorVersion = New System.Windows.Forms.TextBox
        Me.txtMinorRevision = New System.Windows.Forms.TextBox
        Me.txtVersion = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Version
        '
        Me.Version.Location = New System.Drawing.Point(24, 8)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(152, 24)
        Me.Version.TabIndex = 1
        Me.Version.Text = "Version String"
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMinorRevisionInteger
        '
        Me.lblMinorRevisionInteger.Location = New System.Drawing.Point(32, 184)
        Me.lblMinorRevisionInteger.Name = "lblMinorRevisionInteger"
        Me.lblMinorRevisionInteger.Size = New System.Drawing.Size(136, 24)
        Me.lblMinorRevisionInteger.TabIndex = 11
        Me.lblMinorRevisionInteger.Text = "Minor Revision Integer"
        Me.lblMinorRevisionInteger.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMinorVersionInteger
        '
        Me.lblMinorVersionInteger.Location = New System.Drawing.Point(32, 128)
        Me.lblMinorVersionInteger.Name = "lblMinorVersionInteger"
        Me.lblMinorVersionInteger.Size = New System.Drawing.Size(136, 24)
        Me.lblMinorVersionInteger.TabIndex = 10
        Me.lblMinorVersionInteger.Text = "Minor Version Integer"
        Me.lblMinorVersionInteger.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMajorVersionInteger
        '
        Me.lblMajorVersionInteger.Location = New System.Drawing.Point(32, 72)
        Me.lblMajorVersionInteger.Name = "lblMajorVersionInteger"
        Me.lblMajorVersionInteger.Size = New System.Drawing.Size(136, 24)
        Me.lblMajorVersionInteger.TabIndex = 9
        Me.lblMajorVersionInteger.Text = "Major Version Integer"
        Me.lblMajorVersionInteger.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMajorVersion
        '
        Me.txtMajorVersion.Location = New System.Drawing.Point(48, 96)
        Me.txtMajorVersion.Name = "txtMajorVersion"
        Me.txtMajorVersion.Size = New System.Drawing.Size(104, 20)
        Me.txtMajorVersion.TabIndex = 16
        Me.txtMajorVersion.Text = "TextBox5"
        Me.txtMajorVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinorVersion
        '
        Me.txtMinorVersion.Location = New System.Drawing.Point(48, 152)
        Me.txtMinorVersion.Name = "txtMinorVersion"
        Me.txtMinorVersion.Size = New System.Drawing.Size(104, 20)
        Me.txtMinorVersion.TabIndex = 19
        Me.txtMinorVersion.Text = "TextBox6"
        Me.txtMinorVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinorRevision
        '
        Me.txtMinorRevision.Location = New System.Drawing.Point(48, 208)
        Me.txtMinorRevision.Name = "txtMinorRevision"
        Me.txtMinorRevision.Size = New System.Drawing.Size(104, 20)
        Me.txtMinorRevision.TabIndex = 20
        Me.txtMinorRevision.Text = "TextBox7"
        Me.txtMinorRevision.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVersion
        '
        Me.txtVersion.BackColor = System.Drawing.SystemColors.Window
        Me.txtVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtVersion.Location = New System.Drawing.Point(24, 32)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(152, 24)
        Me.txtVersion.TabIndex = 21
        Me.txtVersion.Text = "Version String"
        Me.txtVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ClassTesting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(200, 264)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.txtMinorRevision)
        Me.Controls.Add(Me.txtMinorVersion)
        Me.Controls.Add(Me.txtMajorVersion)
        Me.Controls.Add(Me.lblMinorRevisionInteger)
        Me.Controls.Add(Me.lblMinorVersionInteger)
        Me.Controls.Add(Me.lblMajorVersionInteger)
        Me.Controls.Add(Me.Version)
        Me.Name = "ClassTesting"
        Me.Text = "ClassTesting"
        Me.ResumeLayout(False)

    End Sub

End Class
