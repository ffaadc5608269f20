<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Headlight
    Inherits System.Windows.Forms.Label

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'Headlight
        '
        Me.BackColor = System.Drawing.Color.SkyBlue
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Size = New System.Drawing.Size(50, 39)

    End Sub

End Class
