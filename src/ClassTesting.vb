' Mirrors a version object in a form: Load builds one from "1.2.345" and fills the text boxes,
' each part box writes its parsed integer back into that part, and the VersionChanged handler
' refreshes the full version box.
Option Strict On
Option Explicit On 

Public Class ClassTesting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because this field is WithEvents, reassigning it in Load moves the VersionChanged handler
    ''' onto the new instance.
    ''' </summary>
    Friend WithEvents CurrentVersion As New LGCversion
    ''' <summary>
    ''' Stays True until Load has filled the boxes, so the TextChanged handlers skip the writes Load
    ''' makes.
    ''' </summary>
    Dim mLoading As Boolean = True

    Private Sub ClassTesting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CurrentVersion = New LGCversion("1.2.345")
        txtVersion.Text = CurrentVersion.Version
        txtMajorVersion.Text = CurrentVersion.MajorVersion.ToString
        txtMinorVersion.Text = CurrentVersion.MinorVersion.ToString
        txtMinorRevision.Text = CurrentVersion.MinorRevision.ToString
        mLoading = False
    End Sub
    Private Sub CurrentVersion_Changed(ByVal Version As String) Handles CurrentVersion.VersionChanged
        txtVersion.Text = CurrentVersion.Version
    End Sub

    Private Sub txtMajorVersion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMajorVersion.TextChanged
        If mLoading Then Exit Sub
        Dim value As Integer
        ' Text that isn't an integer, such as "1a", leaves the major part unchanged.
        If Integer.TryParse(txtMajorVersion.Text, value) Then
            CurrentVersion.MajorVersion = value
        End If
    End Sub

    Private Sub txtMinorVersion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinorVersion.TextChanged
        If mLoading Then Exit Sub
        Dim value As Integer
        If Integer.TryParse(txtMinorVersion.Text, value) Then
            CurrentVersion.MinorVersion = value
        End If
    End Sub

    Private Sub txtMinorRevision_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinorRevision.TextChanged
        If mLoading Then Exit Sub
        Dim value As Integer
        If Integer.TryParse(txtMinorRevision.Text, value) Then
            CurrentVersion.MinorRevision = value
        End If
    End Sub

End Class
