Partial Class CommReport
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
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents clbPortList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clbInUse As System.Windows.Forms.CheckedListBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CommReport))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.clbPortList = New System.Windows.Forms.CheckedListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.clbInUse = New System.Windows.Forms.CheckedListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(104, 72)
        Me.lblTitle.TabIndex = 7
        Me.lblTitle.Text = "Available Comm Ports"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'clbPortList
        '
        Me.clbPortList.Items.AddRange(New Object() {"Comm 1", "Comm 2", "Comm 3", "Comm 4", "Comm 5", "Comm 6", "Comm 7", "Comm 8", "Comm 9", "Comm 10", "Comm 11", "Comm 12", "Comm 13", "Comm 14", "Comm 15", "Comm 16"})
        Me.clbPortList.Location = New System.Drawing.Point(32, 104)
        Me.clbPortList.Name = "clbPortList"
        Me.clbPortList.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.clbPortList.Size = New System.Drawing.Size(80, 244)
        Me.clbPortList.TabIndex = 8
        Me.clbPortList.ThreeDCheckBoxes = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(88, 368)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "OK"
        '
        'clbInUse
        '
        Me.clbInUse.CheckOnClick = True
        Me.clbInUse.Items.AddRange(New Object() {"Comm 1", "Comm 2", "Comm 3", "Comm 4", "Comm 5", "Comm 6", "Comm 7", "Comm 8", "Comm 9", "Comm 10", "Comm 11", "Comm 12", "Comm 13", "Comm 14", "Comm 15", "Comm 16"})
        Me.clbInUse.Location = New System.Drawing.Point(144, 104)
        Me.clbInUse.Name = "clbInUse"
        Me.clbInUse.Size = New System.Drawing.Size(80, 244)
        Me.clbInUse.TabIndex = 10
        Me.clbInUse.ThreeDCheckBoxes = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(136, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 88)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Comm Port In Use By LGC"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CommReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(256, 414)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.clbInUse)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.clbPortList)
        Me.Controls.Add(Me.lblTitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CommReport"
        Me.Text = "Comm Report"
        Me.ResumeLayout(False)

    End Sub

End Class
