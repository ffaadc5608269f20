''' <summary>
''' Offers a choice of seven numbered modes through radio buttons and hands the chosen number to
''' listeners through OKd or Canceled. Each button's CheckedChanged handler goes through SetMode, so
''' Mode holds the number of the last button checked, and both events carry that value.
''' </summary>
Public Class frmNewProject

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ' -- Events --
    Public Event OKd(ByVal Mode As Integer)
    Public Event Canceled(ByVal Mode As Integer)

    ''' <summary>
    ''' Starts at 1, so the events carry mode 1 if no button has been checked. It is public, so
    ''' callers can also preset it.
    ''' </summary>
    Public Mode As Integer = 1

    Private Sub frmNewProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent Canceled(Mode)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RaiseEvent OKd(Mode)
    End Sub

    Private Sub rbMode1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMode1.CheckedChanged
        ' CheckedChanged fires when a button is cleared as well as when it is checked. The Checked
        ' test stops the cleared button from overwriting Mode.
        If rbMode1.Checked Then Call SetMode(1)
    End Sub

    Private Sub rbMode2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMode2.CheckedChanged
        If rbMode2.Checked Then Call SetMode(2)
    End Sub

    Private Sub rbMode3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMode3.CheckedChanged
        If rbMode3.Checked Then Call SetMode(3)
    End Sub

    Private Sub rbMode4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMode4.CheckedChanged
        If rbMode4.Checked Then Call SetMode(4)
    End Sub

    Private Sub rbMode5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMode5.CheckedChanged
        If rbMode5.Checked Then Call SetMode(5)
    End Sub

    Private Sub rbMode6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMode6.CheckedChanged
        If rbMode6.Checked Then Call SetMode(6)
    End Sub

    Private Sub rbMode7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMode7.CheckedChanged
        If rbMode7.Checked Then Call SetMode(7)
    End Sub

    ''' <summary>
    ''' Single point where the radio handlers store the selection.
    ''' </summary>
    Private Sub SetMode(ByVal CheckedButton As Integer)
        Mode = CheckedButton
    End Sub
End Class
