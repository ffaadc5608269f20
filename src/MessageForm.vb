''' <summary>
''' A short message with one button. The button only reports the form's Tag to the owner, which
''' decides whether the form closes.
''' </summary>
Public Class MessageForm

    Public Event OKd(ByVal Tag As String)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RaiseEvent OKd(CStr(Me.Tag))
    End Sub

End Class
