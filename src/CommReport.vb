''' <summary>
''' Lets the user pick one entry from a checked list and reports that pick as a port number. The
''' button hides the form and raises OKd with the form as sender.
''' </summary>
Public Class CommReport

    Public Event CommPortChanged(ByVal Port As Integer)
    Public Event OKd(ByVal Sender As Object)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
        RaiseEvent OKd(Me)
    End Sub

    Private Sub clbInUse_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbInUse.SelectedIndexChanged
        Dim I As Integer
        For I = 0 To clbInUse.Items.Count - 1
            clbInUse.SetItemChecked(I, False)
        Next
        clbInUse.SetItemChecked(clbInUse.SelectedIndex, True)
        clbInUse.Refresh()
        ' Items are reported 1-based, so selecting the third item raises port 3.
        RaiseEvent CommPortChanged(clbInUse.SelectedIndex + 1)
    End Sub

End Class
