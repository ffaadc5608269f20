<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Holding
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnDoor1Save As System.Windows.Forms.Button
    Friend WithEvents btnDoor2Save As System.Windows.Forms.Button
    Friend WithEvents btnDoor3Save As System.Windows.Forms.Button
    Friend WithEvents btnDoor4Save As System.Windows.Forms.Button
    Friend WithEvents btnDoor5Save As System.Windows.Forms.Button
    Friend WithEvents btnDoor6Save As System.Windows.Forms.Button
    Friend WithEvents btnWheelsSave As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnDoor1Save = New System.Windows.Forms.Button
        Me.btnDoor2Save = New System.Windows.Forms.Button
        Me.btnDoor3Save = New System.Windows.Forms.Button
        Me.btnDoor4Save = New System.Windows.Forms.Button
        Me.btnDoor5Save = New System.Windows.Forms.Button
        Me.btnDoor6Save = New System.Windows.Forms.Button
        Me.btnWheelsSave = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnDoor1Save
        '
        Me.btnDoor1Save.Location = New System.Drawing.Point(114, 107)
        Me.btnDoor1Save.Name = "btnDoor1Save"
        Me.btnDoor1Save.Size = New System.Drawing.Size(64, 32)
        Me.btnDoor1Save.TabIndex = 144
        Me.btnDoor1Save.Text = "Store Positions"
        '
        'btnDoor2Save
        '
        Me.btnDoor2Save.Location = New System.Drawing.Point(114, 171)
        Me.btnDoor2Save.Name = "btnDoor2Save"
        Me.btnDoor2Save.Size = New System.Drawing.Size(64, 32)
        Me.btnDoor2Save.TabIndex = 145
        Me.btnDoor2Save.Text = "Store Positions"
        '
        'btnDoor3Save
        '
        Me.btnDoor3Save.Location = New System.Drawing.Point(114, 235)
        Me.btnDoor3Save.Name = "btnDoor3Save"
        Me.btnDoor3Save.Size = New System.Drawing.Size(64, 32)
        Me.btnDoor3Save.TabIndex = 146
        Me.btnDoor3Save.Text = "Store Positions"
        '
        'btnDoor4Save
        '
        Me.btnDoor4Save.Location = New System.Drawing.Point(114, 299)
        Me.btnDoor4Save.Name = "btnDoor4Save"
        Me.btnDoor4Save.Size = New System.Drawing.Size(64, 32)
        Me.btnDoor4Save.TabIndex = 147
        Me.btnDoor4Save.Text = "Store Positions"
        '
        'btnDoor5Save
        '
        Me.btnDoor5Save.Location = New System.Drawing.Point(114, 363)
        Me.btnDoor5Save.Name = "btnDoor5Save"
        Me.btnDoor5Save.Size = New System.Drawing.Size(64, 32)
        Me.btnDoor5Save.TabIndex = 148
        Me.btnDoor5Save.Text = "Store Positions"
        '
        'btnDoor6Save
        '
        Me.btnDoor6Save.Location = New System.Drawing.Point(114, 427)
        Me.btnDoor6Save.Name = "btnDoor6Save"
        Me.btnDoor6Save.Size = New System.Drawing.Size(64, 32)
        Me.btnDoor6Save.TabIndex = 149
        Me.btnDoor6Save.Text = "Store Positions"
        '
        'btnWheelsSave
        '
        Me.btnWheelsSave.Location = New System.Drawing.Point(114, 491)
        Me.btnWheelsSave.Name = "btnWheelsSave"
        Me.btnWheelsSave.Size = New System.Drawing.Size(64, 32)
        Me.btnWheelsSave.TabIndex = 150
        Me.btnWheelsSave.Text = "Store Positions"
        '
        'Holding
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 630)
        Me.Controls.Add(Me.btnDoor1Save)
        Me.Controls.Add(Me.btnDoor2Save)
        Me.Controls.Add(Me.btnDoor3Save)
        Me.Controls.Add(Me.btnDoor4Save)
        Me.Controls.Add(Me.btnDoor5Save)
        Me.Controls.Add(Me.btnDoor6Save)
        Me.Controls.Add(Me.btnWheelsSave)
        Me.Name = "Holding"
        Me.Text = "Holding"
        Me.ResumeLayout(False)

    End Sub

End Class
