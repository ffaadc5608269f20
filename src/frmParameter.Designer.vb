Partial Public Class frmParameter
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtEntry1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblOldValueLable As System.Windows.Forms.Label
    Friend WithEvents lblOldValue As System.Windows.Forms.Label
    Friend WithEvents lblEntryBox As System.Windows.Forms.Label
    Friend WithEvents lblEfm As System.Windows.Forms.Label
    Friend WithEvents lblEntryFormat As System.Windows.Forms.Label
    Friend WithEvents lblMaxValue As System.Windows.Forms.Label
    Friend WithEvents txtMaxValue As System.Windows.Forms.Label
    Friend WithEvents txtMinValue As System.Windows.Forms.Label
    Friend WithEvents lblMinValue As System.Windows.Forms.Label
    Friend WithEvents lblUnits As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmParameter))
        Me.lblEntryBox = New System.Windows.Forms.Label
        Me.lblOldValueLable = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblOldValue = New System.Windows.Forms.Label
        Me.txtEntry1 = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblEfm = New System.Windows.Forms.Label
        Me.lblEntryFormat = New System.Windows.Forms.Label
        Me.lblMaxValue = New System.Windows.Forms.Label
        Me.txtMaxValue = New System.Windows.Forms.Label
        Me.txtMinValue = New System.Windows.Forms.Label
        Me.lblMinValue = New System.Windows.Forms.Label
        Me.lblUnits = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblEntryBox
        '
        Me.lblEntryBox.Location = New System.Drawing.Point(40, 128)
        Me.lblEntryBox.Name = "lblEntryBox"
        Me.lblEntryBox.Size = New System.Drawing.Size(200, 16)
        Me.lblEntryBox.TabIndex = 0
        Me.lblEntryBox.Text = "Enter new value"
        Me.lblEntryBox.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblOldValueLable
        '
        Me.lblOldValueLable.Location = New System.Drawing.Point(64, 64)
        Me.lblOldValueLable.Name = "lblOldValueLable"
        Me.lblOldValueLable.Size = New System.Drawing.Size(72, 16)
        Me.lblOldValueLable.TabIndex = 1
        Me.lblOldValueLable.Text = "Old Value"
        Me.lblOldValueLable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(48, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 32)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(152, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'lblOldValue
        '
        Me.lblOldValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblOldValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOldValue.Location = New System.Drawing.Point(72, 80)
        Me.lblOldValue.Name = "lblOldValue"
        Me.lblOldValue.Size = New System.Drawing.Size(56, 24)
        Me.lblOldValue.TabIndex = 4
        Me.lblOldValue.Text = "Label2"
        Me.lblOldValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEntry1
        '
        Me.txtEntry1.Location = New System.Drawing.Point(112, 144)
        Me.txtEntry1.Name = "txtEntry1"
        Me.txtEntry1.Size = New System.Drawing.Size(56, 20)
        Me.txtEntry1.TabIndex = 5
        Me.txtEntry1.Text = ""
        Me.txtEntry1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(248, 40)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "Option Name"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEfm
        '
        Me.lblEfm.Location = New System.Drawing.Point(64, 168)
        Me.lblEfm.Name = "lblEfm"
        Me.lblEfm.Size = New System.Drawing.Size(80, 16)
        Me.lblEfm.TabIndex = 7
        Me.lblEfm.Text = "Entry Format "
        Me.lblEfm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEntryFormat
        '
        Me.lblEntryFormat.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntryFormat.Location = New System.Drawing.Point(152, 168)
        Me.lblEntryFormat.Name = "lblEntryFormat"
        Me.lblEntryFormat.Size = New System.Drawing.Size(48, 16)
        Me.lblEntryFormat.TabIndex = 8
        Me.lblEntryFormat.Text = "###.#"
        Me.lblEntryFormat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaxValue
        '
        Me.lblMaxValue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxValue.Location = New System.Drawing.Point(16, 192)
        Me.lblMaxValue.Name = "lblMaxValue"
        Me.lblMaxValue.Size = New System.Drawing.Size(120, 16)
        Me.lblMaxValue.TabIndex = 9
        Me.lblMaxValue.Text = "Maximum Entry Value"
        Me.lblMaxValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMaxValue
        '
        Me.txtMaxValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtMaxValue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMaxValue.Location = New System.Drawing.Point(144, 192)
        Me.txtMaxValue.Name = "txtMaxValue"
        Me.txtMaxValue.Size = New System.Drawing.Size(64, 16)
        Me.txtMaxValue.TabIndex = 10
        Me.txtMaxValue.Text = "Maximum"
        Me.txtMaxValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMinValue
        '
        Me.txtMinValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtMinValue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMinValue.Location = New System.Drawing.Point(144, 216)
        Me.txtMinValue.Name = "txtMinValue"
        Me.txtMinValue.Size = New System.Drawing.Size(64, 16)
        Me.txtMinValue.TabIndex = 12
        Me.txtMinValue.Text = "Minimum"
        Me.txtMinValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMinValue
        '
        Me.lblMinValue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMinValue.Location = New System.Drawing.Point(16, 216)
        Me.lblMinValue.Name = "lblMinValue"
        Me.lblMinValue.Size = New System.Drawing.Size(120, 16)
        Me.lblMinValue.TabIndex = 11
        Me.lblMinValue.Text = "Minimum Entry Value"
        Me.lblMinValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUnits
        '
        Me.lblUnits.Location = New System.Drawing.Point(136, 72)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.Size = New System.Drawing.Size(112, 40)
        Me.lblUnits.TabIndex = 13
        Me.lblUnits.Text = "Old Value"
        Me.lblUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmParameter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(272, 308)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUnits)
        Me.Controls.Add(Me.txtMinValue)
        Me.Controls.Add(Me.lblMinValue)
        Me.Controls.Add(Me.txtMaxValue)
        Me.Controls.Add(Me.lblMaxValue)
        Me.Controls.Add(Me.lblEntryFormat)
        Me.Controls.Add(Me.lblEfm)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtEntry1)
        Me.Controls.Add(Me.lblOldValue)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblOldValueLable)
        Me.Controls.Add(Me.lblEntryBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParameter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
